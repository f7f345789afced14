' Builds and renders a repeating section of a dynamic form as an ASP.NET user control whose
' behaviour lives in the inherited RepeatSection base. FrameworkInitialize runs
' __BuildControlTree, which adds an "add new" table row and a Repeater as children and installs
' __Render__control1 to draw them. The Repeater's two templates build one table row per data item:
' a selection cell, a cell holding a nested form viewer and a hidden field, and move up, move down
' and delete link buttons. Each render delegate picks children by their index in the Controls
' collection, so its indices depend on the order the builders add them. Every builder and render
' step also calls the optional trace helpers, which do nothing when the tracing assembly cannot be
' loaded.
#Region " Using Statements "
Imports System.Globalization
Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
#End Region

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_dynamicforms_formviewer_repeatsection_ascx
    Inherits Global.Web.Base.RepeatSection

#Region " Private Variables "
    ''' <summary>
    ''' Shared across every instance in the application domain; the constructor sets it on the first
    ''' construction and nothing else reads it.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Resolved once, when the type initializes, from the optional tracing assembly; each of the
    ''' three fields stays Nothing when that assembly or method is missing, and the trace wrappers
    ''' below then do nothing.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")
    Private Shared __PageInspector_BeginRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
    Private Shared __PageInspector_EndRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")
#End Region

    ''' <summary>
    ''' Sets the virtual path before anything else runs, so that path resolution and theme lookups
    ''' for this instance refer to the .ascx markup file.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx"
        ' Only the first instance flips the flag; later instances skip this block.
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Typed view of the request's profile; CType throws InvalidCastException if Context.Profile is
    ''' not a DefaultProfile.
    ''' </summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returning False turns off automatic wiring of Page_* style handlers, so every event handler
    ''' in this control must be attached explicitly, as the builders below do with AddHandler.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Typed view of the HttpApplication; CType throws if the running application instance is not
    ''' global_asax.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    ''' <summary>
    ''' Creates the empty selection cell of the add-new row and stores it in the inherited
    ''' TDAddNewEnableSelection member, so base class code can reach it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTDAddNewEnableSelection() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Me.TDAddNewEnableSelection = cell
        cell.ID = "TDAddNewEnableSelection"
        ' Passes the new control and fixed position arguments to the optional SetTraceData helper;
        ' when no helper was found the call is skipped.
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 362, 53, False})
        Return cell
    End Function

    ''' <summary>
    ''' Looks up a static method by name on the tracing helper type; returns Nothing when the type
    ''' cannot be loaded or has no such public method.
    ''' </summary>
    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
        ' throwOnError is False, so a missing assembly yields Nothing instead of an exception; the
        ' second False keeps the lookup case-sensitive.
        Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' The three wrappers invoke the cached static method with Nothing as the target, and only when
    ''' it was resolved; the parameter array is passed through unchanged.
    ''' </summary>
    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    Private Sub __PageInspector_BeginRenderTracing(ByVal parameters As Object())
        If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
            __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    Private Sub __PageInspector_EndRenderTracing(ByVal parameters As Object())
        If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
            __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    ''' <summary>
    ''' Whitespace literal that sits before the add-new button inside its cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 460, 14, True})
        Return literal
    End Function

    ''' <summary>
    ''' Builds the add-new link button and stores it in the inherited LinkButtonAddNew member.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddNew() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim button As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonAddNew = button
        button.SkinID = "LinkButton"
        ' Applies the theme's stylesheet skin for the SkinID set just above, so SkinID must be
        ' assigned first; values set after this call, such as ID and Text, take precedence over
        ' the skin.
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "LinkButtonAddNew"
        ' The text holds a {0} placeholder; this file does not fill it in, and LinkButtonLoad,
        ' attached below, runs when the button loads.
        button.Text = "[ {0} ]"
        ' Removing the handler before adding it keeps LinkButtonLoad subscribed at most once on
        ' this button.
        RemoveHandler button.Load, AddressOf Me.LinkButtonLoad
        AddHandler button.Load, AddressOf Me.LinkButtonLoad
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 474, 143, False})
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 617, 10, True})
        Return literal
    End Function

    ''' <summary>
    ''' Builds the second cell of the add-new row: a two-column "FieldValue" cell whose children, in
    ''' order, are a literal, the add-new button and another literal.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        cell.ColSpan = 2
        Dim literalBefore As LiteralControl = Me.__BuildControl__control4()
        Dim addNewButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim literalAfter As LiteralControl
        ' AddParsedSubObject appends to the cell's children, so the call order here fixes the
        ' child order.
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        parser.AddParsedSubObject(literalBefore)
        addNewButton = Me.__BuildControlLinkButtonAddNew()
        parser.AddParsedSubObject(addNewButton)
        literalAfter = Me.__BuildControl__control5()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 425, 207, False})
        Return cell
    End Function

    ''' <summary>
    ''' Fills the add-new row's cells: index 0 is the selection cell and index 1 the button cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As HtmlTableCellCollection)
        Dim selectionCell As HtmlTableCell = Me.__BuildControlTDAddNewEnableSelection()
        __ctrl.Add(selectionCell)
        Dim addNewCell As HtmlTableCell = Me.__BuildControl__control3()
        __ctrl.Add(addNewCell)
    End Sub

    ''' <summary>
    ''' Builds the add-new row, stores it in the inherited TRAddNew member and fills its cells;
    ''' __Render__control1 later draws it as Controls(0).
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTRAddNew() As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        Me.TRAddNew = row
        row.ID = "TRAddNew"
        Me.__BuildControl__control2(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 319, 332, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 901, 22, True})
        Return literal
    End Function

    ''' <summary>
    ''' Checkbox for the selection cell of an item row; since each item is its own RepeaterItem
    ''' naming container, the ID CheckBoxSelected can repeat across items without clashing.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxSelected"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 923, 78, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1001, 18, True})
        Return literal
    End Function

    ''' <summary>
    ''' Builds the centered "TDSelected" cell for an item row, holding the checkbox between two
    ''' whitespace literals; it becomes child 0 of the item.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        ' Ties the cell to this user control as its TemplateControl, so resolution done by the
        ' cell goes through this control.
        cell.TemplateControl = Me
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        cell.ID = "TDSelected"
        Dim literalBefore As LiteralControl = Me.__BuildControl__control8()
        Dim selectedCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        parser.AddParsedSubObject(literalBefore)
        selectedCheckBox = Me.__BuildControl__control9()
        parser.AddParsedSubObject(selectedCheckBox)
        literalAfter = Me.__BuildControl__control10()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 849, 175, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1133, 22, True})
        Return literal
    End Function

    ''' <summary>
    ''' Creates the nested form viewer user control for an item row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As interface_base_usercontrols_dynamicforms_formviewer_ascx
        Dim formViewer As interface_base_usercontrols_dynamicforms_formviewer_ascx = New interface_base_usercontrols_dynamicforms_formviewer_ascx()
        ' Gives the nested user control this page before it joins the tree, so it can take part in
        ' the page lifecycle.
        formViewer.InitializeAsUserControl(Me.Page)
        ' The same ID, FormViewer1, is used in every item; each item is a separate naming
        ' container, so the IDs stay unique on the page.
        formViewer.ID = "FormViewer1"
        Return formViewer
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1205, 22, True})
        Return literal
    End Function

    ''' <summary>
    ''' Hidden field placed after the form viewer in the label cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As Global.SolneZa.SDK.Web.UI.HiddenField
        Dim hiddenField As Global.SolneZa.SDK.Web.UI.HiddenField = New Global.SolneZa.SDK.Web.UI.HiddenField()
        ' With Visible set to False the field writes nothing into the page output; it exists only
        ' on the server side.
        hiddenField.Visible = False
        hiddenField.ID = "HiddenFieldSource"
        Me.__PageInspector_SetTraceData(New Object() {hiddenField, Nothing, 1227, 80, False})
        Return hiddenField
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1307, 18, True})
        Return literal
    End Function

    ''' <summary>
    ''' Builds the two-column "TDLabel" cell of an item row; its children, in order, are a literal,
    ''' the form viewer, a literal, the hidden field and a literal. It becomes child 1 of the item.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        cell.TemplateControl = Me
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        cell.ColSpan = 2
        cell.ID = "TDLabel"
        Dim literalBeforeViewer As LiteralControl = Me.__BuildControl__control12()
        Dim formViewer As interface_base_usercontrols_dynamicforms_formviewer_ascx
        Dim literalBeforeHidden As LiteralControl
        Dim hiddenSource As Global.SolneZa.SDK.Web.UI.HiddenField
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        parser.AddParsedSubObject(literalBeforeViewer)
        formViewer = Me.__BuildControl__control13()
        parser.AddParsedSubObject(formViewer)
        literalBeforeHidden = Me.__BuildControl__control14()
        parser.AddParsedSubObject(literalBeforeHidden)
        hiddenSource = Me.__BuildControl__control15()
        parser.AddParsedSubObject(hiddenSource)
        literalAfter = Me.__BuildControl__control16()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 1071, 259, False})
        Return cell
    End Function

    ''' <summary>
    ''' Builds the move-up button for normal (non-alternating) items; unlike the alternating
    ''' template, its text is assigned only during data binding.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim button As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        button.TemplateControl = Me
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "LinkButtonMoveUp"
        ' Both move buttons share the MoveItem click handler; CommandName, "Up" here and "Down" on
        ' the other button, is what tells the two apart.
        button.CommandName = "Up"
        ' Without a DataBind call on the item, this handler never runs and the button keeps no
        ' text.
        AddHandler button.DataBinding, AddressOf Me.__DataBinding__control17
        RemoveHandler button.Click, AddressOf Me.MoveItem
        AddHandler button.Click, AddressOf Me.MoveItem
        RemoveHandler button.Load, AddressOf Me.LinkButtonLoad
        AddHandler button.Load, AddressOf Me.LinkButtonLoad
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 1386, 193, False})
        Return button
    End Function

    ''' <summary>
    ''' Runs when the move-up button is data-bound and copies the inherited Message_MoveUp value
    ''' into the button text.
    ''' </summary>
    Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim button As Global.SolneZa.SDK.Web.UI.LinkButton = CType(sender, Global.SolneZa.SDK.Web.UI.LinkButton)
        ' BindingContainer is the RepeaterItem that the template was instantiated in; the cast
        ' throws if the button sits in any other container, and the text is then never set.
        Container = CType(button.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Formats the value with the current request culture before using it as the label.
        button.Text = Convert.ToString(Message_MoveUp, CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim button As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        button.TemplateControl = Me
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "LinkButtonMoveDown"
        button.CommandName = "Down"
        AddHandler button.DataBinding, AddressOf Me.__DataBinding__control18
        RemoveHandler button.Click, AddressOf Me.MoveItem
        AddHandler button.Click, AddressOf Me.MoveItem
        RemoveHandler button.Load, AddressOf Me.LinkButtonLoad
        AddHandler button.Load, AddressOf Me.LinkButtonLoad
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 1606, 199, False})
        Return button
    End Function

    ''' <summary>
    ''' Same as the move-up binder, but takes its text from Message_MoveDown.
    ''' </summary>
    Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim button As Global.SolneZa.SDK.Web.UI.LinkButton = CType(sender, Global.SolneZa.SDK.Web.UI.LinkButton)
        Container = CType(button.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        button.Text = Convert.ToString(Message_MoveDown, CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the delete button for normal items, wired to DeleteItem; its text carries the same
    ''' {0} placeholder as the add-new button.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim button As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        button.TemplateControl = Me
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "LinkButtonDelete"
        button.Text = "[ {0} ]"
        RemoveHandler button.Click, AddressOf Me.DeleteItem
        AddHandler button.Click, AddressOf Me.DeleteItem
        RemoveHandler button.Load, AddressOf Me.LinkButtonLoad
        AddHandler button.Load, AddressOf Me.LinkButtonLoad
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 1832, 164, False})
        Return button
    End Function

    ''' <summary>
    ''' Runs once for each normal item, with the RepeaterItem as __ctrl, and adds five children in a
    ''' fixed order: index 0 the selection cell, 1 the label cell, 2 move up, 3 move down, 4 delete.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As Control)
        Dim selectedCell As HtmlTableCell = Me.__BuildControl__control7()
        Dim labelCell As HtmlTableCell
        Dim moveUpButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim moveDownButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim deleteButton As Global.SolneZa.SDK.Web.UI.LinkButton
        ' __Render__control6 addresses these children as Controls(0) to Controls(4); inserting or
        ' reordering a child here without changing those indices would render the wrong control.
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(selectedCell)
        labelCell = Me.__BuildControl__control11()
        parser.AddParsedSubObject(labelCell)
        moveUpButton = Me.__BuildControl__control17()
        parser.AddParsedSubObject(moveUpButton)
        moveDownButton = Me.__BuildControl__control18()
        parser.AddParsedSubObject(moveDownButton)
        deleteButton = Me.__BuildControl__control19()
        parser.AddParsedSubObject(deleteButton)
        ' Replaces the item's default child rendering with __Render__control6, which writes the
        ' row markup around the children.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control6))
    End Sub

    ''' <summary>
    ''' Writes one "DynamicFormRepeatSection" table row. For example, with EnableSelection False the
    ''' output holds the &lt;tr&gt;, the label cell (Controls(1)), then a "Top" cell with move up,
    ''' &lt;br/&gt;, move down, &lt;br/&gt;, delete, and the closing tags; the selection cell stays
    ''' in the tree but is not drawn.
    ''' </summary>
    Private Sub __Render__control6(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx", 731, 69, True})
        __w.Write(vbCrLf & "            <tr class=""DynamicFormRepeatSection"">" & vbCrLf & "                ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx", 800, 31, False})
        ' The trace span opened just before this test is closed on both paths: inside the branch
        ' before the checkbox cell is rendered, or after End If when the branch is skipped. The
        ' branch reopens a span at its end, and the End after End If closes that one too.
        If Me.EnableSelection Then
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(0).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx", 1024, 18, True})
            __w.Write(vbCrLf & "                ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx", 1042, 11, False})
        End If
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        ' The label cell is drawn whether or not selection is enabled.
        parameterContainer.Controls(1).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx", 1330, 56, True})
        __w.Write(vbCrLf & "                <td class=""Top"">" & vbCrLf & "                    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        ' Controls(2), (3) and (4) are the move-up, move-down and delete buttons, written into one
        ' cell and separated by <br/>.
        parameterContainer.Controls(2).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx", 1579, 27, True})
        __w.Write("<br/>" & vbCrLf & "                    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(3).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx", 1805, 27, True})
        __w.Write("<br/>" & vbCrLf & "                    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(4).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx", 1996, 52, True})
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2271, 22, True})
        Return literal
    End Function

    ''' <summary>
    ''' Checkbox for the alternating template; its ID matches the one in the normal template because
    ''' each item uses only one of the two templates.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxSelected"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 2293, 78, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2371, 18, True})
        Return literal
    End Function

    ''' <summary>
    ''' Alternating-item copy of the "TDSelected" cell, child 0 of an alternating item.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        cell.TemplateControl = Me
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        cell.ID = "TDSelected"
        Dim literalBefore As LiteralControl = Me.__BuildControl__control22()
        Dim selectedCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        parser.AddParsedSubObject(literalBefore)
        selectedCheckBox = Me.__BuildControl__control23()
        parser.AddParsedSubObject(selectedCheckBox)
        literalAfter = Me.__BuildControl__control24()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 2219, 175, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2503, 22, True})
        Return literal
    End Function

    ''' <summary>
    ''' Nested form viewer for alternating items, set up the same way as in the normal template.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As interface_base_usercontrols_dynamicforms_formviewer_ascx
        Dim formViewer As interface_base_usercontrols_dynamicforms_formviewer_ascx = New interface_base_usercontrols_dynamicforms_formviewer_ascx()
        formViewer.InitializeAsUserControl(Me.Page)
        formViewer.ID = "FormViewer1"
        Return formViewer
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2575, 22, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As Global.SolneZa.SDK.Web.UI.HiddenField
        Dim hiddenField As Global.SolneZa.SDK.Web.UI.HiddenField = New Global.SolneZa.SDK.Web.UI.HiddenField()
        hiddenField.Visible = False
        hiddenField.ID = "HiddenFieldSource"
        Me.__PageInspector_SetTraceData(New Object() {hiddenField, Nothing, 2597, 80, False})
        Return hiddenField
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2677, 18, True})
        Return literal
    End Function

    ''' <summary>
    ''' Alternating-item copy of the "TDLabel" cell, with the same child order as in the normal
    ''' template: literal, form viewer, literal, hidden field, literal.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        cell.TemplateControl = Me
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        cell.ColSpan = 2
        cell.ID = "TDLabel"
        Dim literalBeforeViewer As LiteralControl = Me.__BuildControl__control26()
        Dim formViewer As interface_base_usercontrols_dynamicforms_formviewer_ascx
        Dim literalBeforeHidden As LiteralControl
        Dim hiddenSource As Global.SolneZa.SDK.Web.UI.HiddenField
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        parser.AddParsedSubObject(literalBeforeViewer)
        formViewer = Me.__BuildControl__control27()
        parser.AddParsedSubObject(formViewer)
        literalBeforeHidden = Me.__BuildControl__control28()
        parser.AddParsedSubObject(literalBeforeHidden)
        hiddenSource = Me.__BuildControl__control29()
        parser.AddParsedSubObject(hiddenSource)
        literalAfter = Me.__BuildControl__control30()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 2441, 259, False})
        Return cell
    End Function

    ''' <summary>
    ''' Move-up button for alternating items; it has a fixed literal text and no DataBinding
    ''' handler, unlike its counterpart in the normal template.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim button As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        button.TemplateControl = Me
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "LinkButtonMoveUp"
        ' Set after ApplyStyleSheetSkin, so this text takes precedence over any text the skin
        ' supplies.
        button.Text = "[ Move Up ]"
        button.CommandName = "Up"
        RemoveHandler button.Click, AddressOf Me.MoveItem
        AddHandler button.Click, AddressOf Me.MoveItem
        RemoveHandler button.Load, AddressOf Me.LinkButtonLoad
        AddHandler button.Load, AddressOf Me.LinkButtonLoad
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 2756, 183, False})
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim button As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        button.TemplateControl = Me
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "LinkButtonMoveDown"
        button.Text = "[ Move Down ]"
        button.CommandName = "Down"
        RemoveHandler button.Click, AddressOf Me.MoveItem
        AddHandler button.Click, AddressOf Me.MoveItem
        RemoveHandler button.Load, AddressOf Me.LinkButtonLoad
        AddHandler button.Load, AddressOf Me.LinkButtonLoad
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 2966, 189, False})
        Return button
    End Function

    ''' <summary>
    ''' Delete button for alternating items, wired exactly like the one in the normal template.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim button As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        button.TemplateControl = Me
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "LinkButtonDelete"
        button.Text = "[ {0} ]"
        RemoveHandler button.Click, AddressOf Me.DeleteItem
        AddHandler button.Click, AddressOf Me.DeleteItem
        RemoveHandler button.Load, AddressOf Me.LinkButtonLoad
        AddHandler button.Load, AddressOf Me.LinkButtonLoad
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 3182, 164, False})
        Return button
    End Function

    ''' <summary>
    ''' Builds alternating items with the same five-child order as __BuildControl__control6, which
    ''' __Render__control20 relies on.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control20(ByVal __ctrl As Control)
        Dim selectedCell As HtmlTableCell = Me.__BuildControl__control21()
        Dim labelCell As HtmlTableCell
        Dim moveUpButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim moveDownButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim deleteButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(selectedCell)
        labelCell = Me.__BuildControl__control25()
        parser.AddParsedSubObject(labelCell)
        moveUpButton = Me.__BuildControl__control31()
        parser.AddParsedSubObject(moveUpButton)
        moveDownButton = Me.__BuildControl__control32()
        parser.AddParsedSubObject(moveDownButton)
        deleteButton = Me.__BuildControl__control33()
        parser.AddParsedSubObject(deleteButton)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control20))
    End Sub

    ''' <summary>
    ''' Same layout and index use as __Render__control6; the only markup difference is the row's CSS
    ''' class.
    ''' </summary>
    Private Sub __Render__control20(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx", 2098, 72, True})
        ' The "Alt" class is what sets alternating rows apart in the output.
        __w.Write(vbCrLf & "            <tr class=""DynamicFormRepeatSectionAlt"">" & vbCrLf & "                ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx", 2170, 31, False})
        If Me.EnableSelection Then
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(0).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx", 2394, 18, True})
            __w.Write(vbCrLf & "                ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx", 2412, 11, False})
        End If
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(1).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx", 2700, 56, True})
        __w.Write(vbCrLf & "                <td class=""Top"">" & vbCrLf & "                    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(2).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx", 2939, 27, True})
        __w.Write("<br/>" & vbCrLf & "                    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(3).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx", 3155, 27, True})
        __w.Write("<br/>" & vbCrLf & "                    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(4).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx", 3346, 52, True})
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
    End Sub

    ''' <summary>
    ''' Creates the Repeater, stores it in the inherited RepeaterControl member and attaches both
    ''' templates; the Repeater builds one row per data item when it is bound.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRepeaterControl() As Global.System.Web.UI.WebControls.Repeater
        Dim repeater As Global.System.Web.UI.WebControls.Repeater = New Global.System.Web.UI.WebControls.Repeater()
        Me.RepeaterControl = repeater
        ' The template builder calls __BuildControl__control6 once per normal item, passing that
        ' item as the container.
        repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control6))
        ' The Repeater uses this template for every second item. For example, three items render
        ' as classes DynamicFormRepeatSection, DynamicFormRepeatSectionAlt,
        ' DynamicFormRepeatSection.
        repeater.AlternatingItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control20))
        repeater.ID = "RepeaterControl"
        Me.__PageInspector_SetTraceData(New Object() {repeater, Nothing, 657, 2788, False})
        Return repeater
    End Function

    ''' <summary>
    ''' Adds the add-new row as child 0 and the Repeater as child 1 of this control, then installs
    ''' the top-level render delegate that depends on that order.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_dynamicforms_formviewer_repeatsection_ascx)
        Dim addNewRow As HtmlTableRow = Me.__BuildControlTRAddNew()
        Dim repeater As Global.System.Web.UI.WebControls.Repeater
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(addNewRow)
        repeater = Me.__BuildControlRepeaterControl()
        parser.AddParsedSubObject(repeater)
        ' From here on, this control's output comes only from __Render__control1, not from the
        ' default rendering of its children.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control1))
    End Sub

    ''' <summary>
    ''' Renders the add-new row followed by the Repeater, or nothing at all.
    ''' </summary>
    Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx", 242, 19, False})
        ' When CanDisplay is False, neither child is written, although both stay in the control
        ' tree and still go through the page lifecycle; the span opened before the test is closed
        ' by the End after End If.
        If Me.CanDisplay Then
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(0).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx", 651, 6, True})
            __w.Write(vbCrLf & "    ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(1).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx", 3445, 2, True})
            __w.Write(vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx", 3447, 32, False})
        End If
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
    End Sub

    ''' <summary>
    ''' The base initialization runs first, then the child tree is built, so the children exist
    ''' before later lifecycle stages such as Init and Load reach them.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub

End Class
End Namespace
