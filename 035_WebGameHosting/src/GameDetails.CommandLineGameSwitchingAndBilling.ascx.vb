' Builds the server controls and raw HTML fragments for one part of a game-details form, one
' object per private function. That part holds a disabled command-line box with a preview link, a
' game-switching checkbox with a hidden multi-select list of allowed games, billing id and billing
' status fields, and a record-information user control. Each control builder creates its object,
' stores it in the class field of the same name, applies skin and fixed properties, reports it
' through __PageInspector_SetTraceData and returns it. The two PlaceHolder builders call other
' builders and attach the results as children in a fixed order. That order matters because the
' literal fragments open and close table rows and cells around each control, and tags left open by
' one literal are closed by a later one.
Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    ''' <summary>
    ''' Creates the command-line override text box and stores it in TextBoxOverrideCommandLine
    ''' before setting any property, so other members of the class reach this same instance. Enabled
    ''' is False, so the box renders disabled; browsers do not submit a disabled input's value, so
    ''' users cannot change its Text through this box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxOverrideCommandLine() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxOverrideCommandLine = ctrl
        ' SkinID must be set before ApplyStyleSheetSkin, because that call picks the skin by
        ' SkinID. Properties assigned after the call override the skin's values, which is why ID,
        ' Enabled and the rest follow it here and in the other builders.
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxOverrideCommandLine"
        ctrl.Enabled = False
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        ' The five-slot array passed to __PageInspector_SetTraceData holds the new object in slot
        ' 0 and Nothing in slot 1, followed by two fixed integers and a Boolean. The Boolean is
        ' True in every LiteralControl builder in this class and False in every other builder.
        ' Every builder uses this same layout.
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 72736
        traceData(3) = 121
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns a literal made only of a line break and indentation, so it changes the page's
    ''' whitespace but adds no markup.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control585() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 72857
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Creates the preview link button for the command line and stores it in
    ''' LinkButtonPreviewCommandLine. Its Text is fixed to the bracketed label, and this builder
    ''' attaches no Click handler.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonPreviewCommandLine() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim result As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonPreviewCommandLine = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonPreviewCommandLine"
        ' AvailableInDemoMode is switched on here; no other builder in this class sets that
        ' property.
        ctrl.AvailableInDemoMode = True
        ctrl.Text = "[ Preview ]"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 72891
        traceData(3) = 162
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns a fragment that closes the current cell and row with &lt;/td&gt;&lt;/tr&gt; and
    ''' opens nothing, so it only yields valid markup after something that left a cell open.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control586() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 73053
        traceData(3) = 68
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns a fragment that opens a row, writes an empty FieldName cell and opens a FieldValue
    ''' cell, leaving that cell open for the next control. PlaceHolderTemp adds it as its first
    ''' child, ahead of the game-switching checkbox.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control587() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 73196
        traceData(3) = 204
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Creates the game-switching checkbox and stores it in CheckBoxEnableGameSwitching.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxEnableGameSwitching() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxEnableGameSwitching = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxEnableGameSwitching"
        ' AutoPostBack makes each toggle submit the form at once, so server code sees the change
        ' without another button press. This is the only control built in this class with
        ' AutoPostBack set.
        ctrl.AutoPostBack = True
        ctrl.Text = "Enable game switching"
        ctrl.ToolTip = "Allows you to switch to a different game. Remember to enable game switching in the game's feature permissions tab."
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 73400
        traceData(3) = 263
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Closes the checkbox's cell and row. The trailing indentation leaves the next child, the
    ''' allowed-games placeholder, to start its own row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control588() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 73663
        traceData(3) = 92
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Opens a row and a FieldName cell carrying the extra Top class and leaves that cell open for
    ''' the allowed-games label. It is the first child of PlaceHolderGameSwitchingAllowedGames.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control589() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""FieldName Top"">" & vbCrLf & "                                    ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 73852
        traceData(3) = 132
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Creates the fixed Allowed Games caption and stores it in LabelGameSwitchingAllowedGames.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelGameSwitchingAllowedGames() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelGameSwitchingAllowedGames = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelGameSwitchingAllowedGames"
        ctrl.Text = "Allowed Games:"
        ' With view state off, the label's Text is not carried between requests. The fixed text is
        ' reapplied because this builder runs each time, but any text set from code would have to
        ' be set again on every request.
        ctrl.EnableViewState = False
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 73984
        traceData(3) = 191
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Closes the label's cell and opens the FieldValue Top cell that holds the list box. The
    ''' fragment starts with &lt;/td&gt; and no line break, so the closing tag follows the label
    ''' with no whitespace between them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control590() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                                <td class=""FieldValue Top"">" & vbCrLf & "                                    ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 74175
        traceData(3) = 104
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Creates the multi-select list of games the user may switch to and stores it in
    ''' ListBoxGameSwitchingAllowedGames.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlListBoxGameSwitchingAllowedGames() As Global.SolneZa.SDK.Web.UI.ListBox
        Dim result As Global.SolneZa.SDK.Web.UI.ListBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.ListBox = New Global.SolneZa.SDK.Web.UI.ListBox()
        ListBoxGameSwitchingAllowedGames = ctrl
        ' No SkinID is set before this call, so only a default skin for the control type is
        ' applied, if the theme defines one.
        ctrl.ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "min-width:300px")
        ctrl.ID = "ListBoxGameSwitchingAllowedGames"
        ' When the list is data-bound, each item shows the source's Name field and carries its
        ' GameId as the value. For example, a source row with GameId 7 posts back 7, not the
        ' game's name, when selected.
        ctrl.DataTextField = "Name"
        ctrl.DataValueField = "GameId"
        ' Multiple selection lets several games be chosen, so code reading the choice must check
        ' each item's Selected flag; SelectedValue returns only the first selected item. Rows = 8
        ' shows eight items before the list scrolls.
        ctrl.SelectionMode = Global.System.Web.UI.WebControls.ListSelectionMode.Multiple
        ctrl.Rows = 8
        ctrl.ToolTip = "Select the games that the user can switch to."
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 74279
        traceData(3) = 375
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Closes the list box's cell and row, completing the row that control589 opened at the start
    ''' of this placeholder.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control591() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 74654
        traceData(3) = 100
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the container for the allowed-games row and stores it in
    ''' PlaceHolderGameSwitchingAllowedGames.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderGameSwitchingAllowedGames() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim result As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As Global.SolneZa.SDK.Web.UI.PlaceHolder = New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderGameSwitchingAllowedGames = ctrl
        ctrl.ID = "PlaceHolderGameSwitchingAllowedGames"
        ' With Visible False, neither the placeholder nor any of its children render until code
        ' sets it to True. The children are still created and added below, so the list box exists
        ' on the server while it is hidden.
        ctrl.Visible = False
        ' Children are appended through IParserAccessor in markup order, and that order is also
        ' the render order; the row-opening literal is therefore built first and added first.
        Dim rowStart As Global.System.Web.UI.LiteralControl = __BuildControl__control589()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim cellSeparator As Global.System.Web.UI.LiteralControl
        Dim listBox As Global.SolneZa.SDK.Web.UI.ListBox
        Dim rowEnd As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        ' Worked trace when visible: control589 writes <tr><td class=FieldName Top>, the label
        ' writes Allowed Games:, and control590 writes </td><td class=FieldValue Top>. The list
        ' box then renders and control591 writes </td></tr>. Moving any of these calls would leave
        ' cells or rows unbalanced.
        parser.AddParsedSubObject(rowStart)
        label = __BuildControlLabelGameSwitchingAllowedGames()
        parser.AddParsedSubObject(label)
        cellSeparator = __BuildControl__control590()
        parser.AddParsedSubObject(cellSeparator)
        listBox = __BuildControlListBoxGameSwitchingAllowedGames()
        parser.AddParsedSubObject(listBox)
        rowEnd = __BuildControl__control591()
        parser.AddParsedSubObject(rowEnd)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 73755
        traceData(3) = 1024
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the outer container for the checkbox row and the nested allowed-games placeholder,
    ''' and stores it in PlaceHolderTemp.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderTemp() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim result As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As Global.SolneZa.SDK.Web.UI.PlaceHolder = New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderTemp = ctrl
        ctrl.ID = "PlaceHolderTemp"
        ' It starts visible. Because the allowed-games placeholder is its child, hiding this
        ' container also hides that list, whatever the inner placeholder's own Visible value is.
        ctrl.Visible = True
        Dim rowStart As Global.System.Web.UI.LiteralControl = __BuildControl__control587()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim rowEnd As Global.System.Web.UI.LiteralControl
        Dim allowedGames As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        ' Children in order: control587 opens a row with an empty name cell, the checkbox fills
        ' the value cell, control588 closes the row, and the allowed-games placeholder adds its
        ' own complete row. As a result, the nested placeholder never sits inside an open cell.
        parser.AddParsedSubObject(rowStart)
        checkBox = __BuildControlCheckBoxEnableGameSwitching()
        parser.AddParsedSubObject(checkBox)
        rowEnd = __BuildControl__control588()
        parser.AddParsedSubObject(rowEnd)
        allowedGames = __BuildControlPlaceHolderGameSwitchingAllowedGames()
        parser.AddParsedSubObject(allowedGames)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 73121
        traceData(3) = 1685
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Opens a row and a FieldName cell for the billing id caption. Read in numeric order,
    ''' control592 through control596 balance: 592 opens a tr and a td, 593 closes and reopens the
    ''' td, 594 closes the td and tr and opens a new tr and td, 595 closes and reopens the td, and
    ''' 596 closes the td and tr.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control592() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 74806
        traceData(3) = 116
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Creates the Billing Id caption and stores it in LabelBillingId. Like the other labels here,
    ''' it has fixed text and no view state.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelBillingId() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelBillingId = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelBillingId"
        ctrl.Text = "Billing Id:"
        ctrl.EnableViewState = False
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 74922
        traceData(3) = 130
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Closes the caption cell and opens the FieldValue cell for the billing id text box. Its text
    ''' is identical to control595's.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control593() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 75052
        traceData(3) = 122
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Creates the billing id text box and stores it in TextBoxBillingId. Unlike the command-line
    ''' box, it is left enabled, so users can edit it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxBillingId() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxBillingId = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxBillingId"
        ' MaxLength caps the rendered input at 200 characters in the browser. This setting does
        ' not by itself trim a longer value posted by other means.
        ctrl.MaxLength = 200
        ctrl.ToolTip = "The service's id in your billing software."
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 75174
        traceData(3) = 164
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Ends the billing id row and opens the billing status row's FieldName cell in a single
    ''' fragment, so the two rows cannot be separated without splitting this literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control594() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 75338
        traceData(3) = 182
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Creates the Billing Status caption and stores it in LabelBillingStatus.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelBillingStatus() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelBillingStatus = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelBillingStatus"
        ctrl.Text = "Billing Status:"
        ctrl.EnableViewState = False
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 75520
        traceData(3) = 138
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Closes the caption cell and opens the FieldValue cell for the status drop-down, with the
    ''' same markup as control593.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control595() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 75658
        traceData(3) = 122
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Creates the billing status drop-down and stores it in DropDownListBillingStatus.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListBillingStatus() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim result As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As Global.SolneZa.SDK.Web.UI.DropDownList = New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListBillingStatus = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListBillingStatus"
        ' The enum is named by type and assembly strings, so the compiler does not check these
        ' names. Renaming or moving that enum would not be caught at compile time.
        ctrl.EnumType = "SolneZa.SDK.Resources.Objects.BillingStatus"
        ctrl.EnumAssembly = "SolneZa.SDK"
        ctrl.ToolTip = "The service's status in your billing software."
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 75780
        traceData(3) = 292
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Closes the billing status cell and row, leaving no cell or row open.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control596() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 76072
        traceData(3) = 92
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Creates the record-information user control with New and stores it in RecordInformation2,
    ''' whose type is Global.Web.Base.RecordInformation, through the cast. It is then given the ID
    ''' RecordInformation2.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRecordInformation2() As interface_base_usercontrols_recordinformation_ascx
        Dim result As interface_base_usercontrols_recordinformation_ascx
        Dim ctrl As interface_base_usercontrols_recordinformation_ascx = New interface_base_usercontrols_recordinformation_ascx()
        RecordInformation2 = CType(ctrl, Global.Web.Base.RecordInformation)
        ' InitializeAsUserControl ties the new instance to this control's page, a step a user
        ' control created with New does not get on its own. The call comes before the ID is set.
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "RecordInformation2"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 76164
        traceData(3) = 86
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Writes a spacer row spanning both columns and then closes the table, so it must be the last
    ''' fragment inside that table. None of the fragments in this class opens that table.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control597() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 76250
        traceData(3) = 221
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function
End Class
End Namespace
