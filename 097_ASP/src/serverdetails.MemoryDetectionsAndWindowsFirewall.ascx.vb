' Builds the server-control tree for a settings view covering memory limits and memory-detection
' limits, plus the start of a firewall settings table. Each builder method creates one control
' and, where a matching field exists, stores it there. It then applies the control's skin, sets
' its ID and fixed properties, records trace data and returns the control. The page-view builder
' calls the literal and field builders in a fixed sequence and appends each result, so HTML
' fragments in the literals wrap labels, inputs and lists into table rows and cells. The firewall
' row is built as nested server controls instead: row, then its cell collection, then cells, then
' the checkbox.
Namespace ASP
Partial Class interface_base_usercontrols_serverdetails_ascx
    Inherits Web.Base.ServerDetails

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method when only user code is
    ''' debugged, as on every builder here. The literal closes the label's cell and opens the value
    ''' cell, so whatever the parent appends next lands inside that value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control105() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        ' The last trace flag is True for plain literal markup and False for server controls, a
        ' pattern that holds for every builder in this file.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28002, 86, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListMemoryLimitAdminTemplate() As SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
        ' The new instance goes into the class field before it is configured, so class code
        ' reaches the same list object that is placed in the tree.
        Me.DropDownListMemoryLimitAdminTemplate = __ctrl
        ' SkinID must be set before ApplyStyleSheetSkin, because that call looks up the style
        ' sheet theme skin by SkinID; properties assigned after it, such as ID and the data
        ' fields, override anything the skin set.
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListMemoryLimitAdminTemplate"
        ' When bound, each item takes its visible text from the Name member and its value from the
        ' UniqueKeyValue member of a record, so any source bound to this list must expose both
        ' members.
        __ctrl.DataTextField = "Name"
        __ctrl.DataValueField = "UniqueKeyValue"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28088, 183, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control106() As System.Web.UI.LiteralControl
        ' Closes the admin template row and emits a spacer row whose value cell holds a
        ' non-breaking space rather than nothing. It then leaves the name cell open for the
        ' max-detections label.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName""></td>" & vbCrLf & "                <td class=""FieldValue"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28271, 256, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelMaxMemoryDetections() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        Me.LabelMaxMemoryDetections = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        ' With view state off, any change to Text made in code is not carried across postbacks; it
        ' must be set again on every request, or the fixed text below shows.
        __ctrl.EnableViewState = False
        __ctrl.ID = "LabelMaxMemoryDetections"
        __ctrl.Text = "Max Memory Detections:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28527, 151, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control107() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28678, 86, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control108(ByVal __ctrl As Telerik.Web.UI.NumberFormatSettings)
        ' Works on the box's existing NumberFormat object passed in by the caller rather than
        ' creating one, and only turns on rounding of entered values.
        __ctrl.AllowRounding = True
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxMaxMemoryDetections() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox = New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxMaxMemoryDetections = __ctrl
        ' The skin is applied before the value and number format are set, so the values set below
        ' win over anything the skin sets.
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxMaxMemoryDetections"
        __ctrl.ToolTip = "The maximum number of allowed memory detections. Set to 0 to disable."
        ' The initial value is 3, held as a nullable double because the box's value may be empty;
        ' the tooltip above tells users that 0 turns the limit off.
        __ctrl.Value = New Nullable(Of Double)(3.0R)
        ' Called after ApplyStyleSheetSkin, so AllowRounding ends up True whatever the skin sets
        ' for the number format.
        Me.__BuildControl__control108(__ctrl.NumberFormat)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28764, 312, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control109() As System.Web.UI.LiteralControl
        ' Ends the row and opens the next one, leaving the name cell open with no trailing
        ' whitespace. The label and the following literal, which begins directly with </td>,
        ' therefore render on one line.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29076, 100, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelMaxMemoryDetectionsActions() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        Me.LabelMaxMemoryDetectionsActions = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelMaxMemoryDetectionsActions"
        ' ID is set before EnableViewState here, unlike the sibling labels; the two properties do
        ' not depend on each other, so the order changes nothing.
        __ctrl.EnableViewState = False
        __ctrl.Text = "Max Memory Detections Actions:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29176, 166, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control110() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29342, 68, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderMaxMemoryDetectionsActions() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim __ctrl As SolneZa.SDK.Web.UI.PlaceHolder = New SolneZa.SDK.Web.UI.PlaceHolder()
        ' Unlike the other server controls in this file, this placeholder gets no SkinID and no
        ' ApplyStyleSheetSkin call, so only the values set here configure it.
        Me.PlaceHolderMaxMemoryDetectionsActions = __ctrl
        __ctrl.ID = "PlaceHolderMaxMemoryDetectionsActions"
        __ctrl.FlagColumns = 4
        ' The tooltip ties this placeholder to the detection count reaching the maximum set in the
        ' numeric box above; no child controls are added to it in this method.
        __ctrl.ToolTip = "The actions to take when the number of memory detections reaches the maximum allowed."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29410, 242, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control111() As System.Web.UI.LiteralControl
        ' Same row break as before the actions label, here opening the name cell of the user mail
        ' template row.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29652, 122, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelMaxMemoryDetectionsUserTemplate() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        Me.LabelMaxMemoryDetectionsUserTemplate = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.EnableViewState = False
        __ctrl.ID = "LabelMaxMemoryDetectionsUserTemplate"
        __ctrl.Text = "User Mail Template:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29774, 160, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control112() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29934, 86, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListMaxMemoryDetectionsUserTemplate() As SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
        ' Stored in its field before configuration, like the memory-limit admin list, so class
        ' code can fill and read this same instance.
        Me.DropDownListMaxMemoryDetectionsUserTemplate = __ctrl
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListMaxMemoryDetectionsUserTemplate"
        __ctrl.DataTextField = "Name"
        ' Uses the same Name and UniqueKeyValue members as the other two template lists built in
        ' this file, so all three can be bound from records of the same shape.
        __ctrl.DataValueField = "UniqueKeyValue"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 30020, 190, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control113() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 30210, 122, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelMaxMemoryDetectionsAdminTemplate() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        Me.LabelMaxMemoryDetectionsAdminTemplate = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        ' View state is off as for the other labels, so this caption is restored from the fixed
        ' text on each request.
        __ctrl.EnableViewState = False
        __ctrl.ID = "LabelMaxMemoryDetectionsAdminTemplate"
        __ctrl.Text = "Admin Mail Template:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 30332, 162, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control114() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 30494, 86, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListMaxMemoryDetectionsAdminTemplate() As SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListMaxMemoryDetectionsAdminTemplate = __ctrl
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListMaxMemoryDetectionsAdminTemplate"
        __ctrl.DataTextField = "Name"
        ' The user and admin template lists differ only in ID and field, so a selection in one
        ' never affects the other.
        __ctrl.DataValueField = "UniqueKeyValue"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 30580, 191, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control115() As System.Web.UI.LiteralControl
        ' Closes the last row, adds a spacer row spanning both columns, and closes the table,
        ' ending all markup held by the page view.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 30771, 191, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadPageViewVirtualServerInformation() As Telerik.Web.UI.RadPageView
        Dim __ctrl As Telerik.Web.UI.RadPageView = New Telerik.Web.UI.RadPageView()
        ' Assigned to the field first, so class code reaches the page view as soon as it exists.
        Me.RadPageViewVirtualServerInformation = __ctrl
        __ctrl.SkinID = "RadPageView"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadPageViewVirtualServerInformation"
        Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control97()
        ' Children are appended through IParserAccessor.AddParsedSubObject, alternating literal
        ' markup with server controls. The literals carry the opening and closing tags of rows and
        ' cells, so reordering or dropping a call breaks the table nesting. For example, removing
        ' the __control105 literal would put the admin template list inside the name cell beside
        ' its label.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelVirtualServerCheckInterval()
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control98()
        __parser.AddParsedSubObject(__ctrl3)
        Dim __ctrl4 As SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxVirtualServerCheckInterval()
        __parser.AddParsedSubObject(__ctrl4)
        Dim __ctrl5 As System.Web.UI.LiteralControl = Me.__BuildControl__control100()
        __parser.AddParsedSubObject(__ctrl5)
        Dim __ctrl6 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelMemoryLimitActions()
        __parser.AddParsedSubObject(__ctrl6)
        Dim __ctrl7 As System.Web.UI.LiteralControl = Me.__BuildControl__control101()
        __parser.AddParsedSubObject(__ctrl7)
        ' The actions placeholder sits between two literals that open and close its value cell, so
        ' anything later added to it renders inside that cell.
        Dim __ctrl8 As SolneZa.SDK.Web.UI.PlaceHolder = Me.__BuildControlPlaceHolderMemoryLimitActions()
        __parser.AddParsedSubObject(__ctrl8)
        Dim __ctrl9 As System.Web.UI.LiteralControl = Me.__BuildControl__control102()
        __parser.AddParsedSubObject(__ctrl9)
        Dim __ctrl10 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelMemoryLimitUserTemplate()
        __parser.AddParsedSubObject(__ctrl10)
        Dim __ctrl11 As System.Web.UI.LiteralControl = Me.__BuildControl__control103()
        __parser.AddParsedSubObject(__ctrl11)
        Dim __ctrl12 As SolneZa.SDK.Web.UI.DropDownList = Me.__BuildControlDropDownListMemoryLimitUserTemplate()
        __parser.AddParsedSubObject(__ctrl12)
        Dim __ctrl13 As System.Web.UI.LiteralControl = Me.__BuildControl__control104()
        __parser.AddParsedSubObject(__ctrl13)
        Dim __ctrl14 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelMemoryLimitAdminTemplate()
        __parser.AddParsedSubObject(__ctrl14)
        Dim __ctrl15 As System.Web.UI.LiteralControl = Me.__BuildControl__control105()
        __parser.AddParsedSubObject(__ctrl15)
        Dim __ctrl16 As SolneZa.SDK.Web.UI.DropDownList = Me.__BuildControlDropDownListMemoryLimitAdminTemplate()
        __parser.AddParsedSubObject(__ctrl16)
        Dim __ctrl17 As System.Web.UI.LiteralControl = Me.__BuildControl__control106()
        __parser.AddParsedSubObject(__ctrl17)
        Dim __ctrl18 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelMaxMemoryDetections()
        __parser.AddParsedSubObject(__ctrl18)
        Dim __ctrl19 As System.Web.UI.LiteralControl = Me.__BuildControl__control107()
        __parser.AddParsedSubObject(__ctrl19)
        ' The max-detections box is followed directly by __control109; __control108 is never a
        ' child and only configures this box's number format.
        Dim __ctrl20 As SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxMaxMemoryDetections()
        __parser.AddParsedSubObject(__ctrl20)
        Dim __ctrl21 As System.Web.UI.LiteralControl = Me.__BuildControl__control109()
        __parser.AddParsedSubObject(__ctrl21)
        Dim __ctrl22 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelMaxMemoryDetectionsActions()
        __parser.AddParsedSubObject(__ctrl22)
        Dim __ctrl23 As System.Web.UI.LiteralControl = Me.__BuildControl__control110()
        __parser.AddParsedSubObject(__ctrl23)
        Dim __ctrl24 As SolneZa.SDK.Web.UI.PlaceHolder = Me.__BuildControlPlaceHolderMaxMemoryDetectionsActions()
        __parser.AddParsedSubObject(__ctrl24)
        Dim __ctrl25 As System.Web.UI.LiteralControl = Me.__BuildControl__control111()
        __parser.AddParsedSubObject(__ctrl25)
        Dim __ctrl26 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelMaxMemoryDetectionsUserTemplate()
        __parser.AddParsedSubObject(__ctrl26)
        Dim __ctrl27 As System.Web.UI.LiteralControl = Me.__BuildControl__control112()
        __parser.AddParsedSubObject(__ctrl27)
        Dim __ctrl28 As SolneZa.SDK.Web.UI.DropDownList = Me.__BuildControlDropDownListMaxMemoryDetectionsUserTemplate()
        __parser.AddParsedSubObject(__ctrl28)
        Dim __ctrl29 As System.Web.UI.LiteralControl = Me.__BuildControl__control113()
        __parser.AddParsedSubObject(__ctrl29)
        Dim __ctrl30 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelMaxMemoryDetectionsAdminTemplate()
        __parser.AddParsedSubObject(__ctrl30)
        Dim __ctrl31 As System.Web.UI.LiteralControl = Me.__BuildControl__control114()
        __parser.AddParsedSubObject(__ctrl31)
        Dim __ctrl32 As SolneZa.SDK.Web.UI.DropDownList = Me.__BuildControlDropDownListMaxMemoryDetectionsAdminTemplate()
        __parser.AddParsedSubObject(__ctrl32)
        ' This literal closes the table, so it must remain the last child; anything appended after
        ' it would render outside the table.
        Dim __ctrl33 As System.Web.UI.LiteralControl = Me.__BuildControl__control115()
        __parser.AddParsedSubObject(__ctrl33)
        ' Trace data for the page view is recorded only after all thirty-three children are
        ' appended.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25608, 5376, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control116() As System.Web.UI.LiteralControl
        ' Holds only a line break and indentation, so it renders as whitespace between
        ' neighbouring markup.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 30984, 6, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control117() As System.Web.UI.LiteralControl
        ' Opens a new table and writes its spacer row, but leaves the first data row to the
        ' server-built firewall row that follows.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "        <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 31080, 213, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control120() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 31375, 18, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control119() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        ' The cell is created as a td server element, and its class goes through
        ' IAttributeAccessor, so it renders as a plain class attribute.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        ' The name cell holds only whitespace, which leaves the firewall row with an empty label
        ' column.
        Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control120()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 31353, 45, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control122() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 31439, 22, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxWindowsFirewallSupport() As SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox = New SolneZa.SDK.Web.UI.CheckBox()
        ' Kept in a field so class code can read the checked state of this same instance after
        ' postback.
        Me.CheckBoxWindowsFirewallSupport = __ctrl
        ' As elsewhere, the skin is applied before ID, Text and ToolTip are set, so those three
        ' values override the skin's.
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxWindowsFirewallSupport"
        __ctrl.Text = "Enable support for Windows Firewall"
        __ctrl.ToolTip = "If enabled, required ports will be opened in Windows Firewall automatically."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 31461, 242, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control123() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 31703, 18, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control121() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        ' The value cell's children are appended in order: whitespace, then the checkbox, then
        ' whitespace, keeping the checkbox indented inside the cell.
        Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control122()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxWindowsFirewallSupport()
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control123()
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 31416, 310, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control118(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        ' Cells are added in column order, the empty name cell first and then the value cell with
        ' the checkbox; swapping the two calls would swap the columns.
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control119()
        __ctrl.Add(__ctrl1)
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control121()
        __ctrl.Add(__ctrl2)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRWindowsFirewall() As System.Web.UI.HtmlControls.HtmlTableRow
        ' As an HtmlTableRow the row renders its own tr tags, unlike the rows written as literal
        ' text. Keeping it in a field with an ID lets code address the whole firewall row, and
        ' setting its Visible to False drops both cells and the checkbox together.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRWindowsFirewall = __ctrl
        __ctrl.ID = "TRWindowsFirewall"
        ' Cells are filled through the row's own Cells collection rather than AddParsedSubObject,
        ' which is why __control118 takes the collection as an argument instead of returning a
        ' control.
        Me.__BuildControl__control118(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 31293, 452, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control124() As System.Web.UI.LiteralControl
        ' Starts a row with an empty name cell and leaves its value cell open, so the next control
        ' appended after this literal lands inside that value cell.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 31745, 144, True})
        Return __ctrl
    End Function

End Class
End Namespace
