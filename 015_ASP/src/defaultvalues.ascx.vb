' Builds and renders a server settings form fragment: a host name label and text box, then three
' table rows for the welcome message, the RCon password and the private password, each with a
' label cell and an input cell. When the framework initializes the control, FrameworkInitialize
' calls __BuildControlTree, which calls one builder per control, stores each named control in its
' member, and appends the controls as children in a fixed order. Rendering goes through
' __Render__control1, which writes table markup around the first two children and addresses every
' child by index, so the build order and those indices must stay in step. Each builder and the
' render step also pass data to optional tracing helpers, which are looked up once by reflection
' and skipped when they are absent.
Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_usercontrols_gameserversettings_defaultvalues_ascx
        Inherits Global.Web.GameHosting.DefaultValues

        ''' <summary>
        ''' Shared by every instance of this control type, so it flips to True on the first
        ''' construction and stays True after that.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' These three fields are resolved once, when the type is initialized. If the helper type
        ''' cannot be loaded, each field is Nothing and every tracing call in this class does
        ''' nothing.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")
        Private Shared __PageInspector_BeginRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
        Private Shared __PageInspector_EndRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Gives the control its app-relative location, so paths that the control resolves
            ' relative to itself start from the control's own folder.
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/GameServerSettings/DefaultValues.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' DirectCast throws InvalidCastException if the current context's profile is not a
        ''' DefaultProfile. It returns Nothing without an error only when Context.Profile is
        ''' Nothing.
        ''' </summary>
        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return DirectCast(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False turns off the automatic binding of handlers by method name, such as
        ''' Page_Load, so lifecycle handlers must be wired up explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Fails with InvalidCastException if the running application object is not of type
        ''' global_asax.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                Return DirectCast(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelHostName() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            ' The member is assigned before the label is configured, so it refers to this same
            ' instance from the moment the label is built.
            LabelHostName = label
            label.SkinID = "Label"
            ' The skin is applied before ID and Text are set, so the values assigned explicitly
            ' below take precedence over any the skin supplies.
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelHostName"
            ' The caption is fixed text that is set again on every build, so it is not stored in
            ' view state. The text boxes keep view state so that user input survives a postback.
            label.EnableViewState = False
            label.Text = "Hostname:"
            ' Reports the control to the tracing helper; if that helper was not found, this does
            ' nothing.
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 216, 140, False})
            Return label
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
            ' Passing False for throwOnError makes Type.GetType return Nothing instead of throwing
            ' when the assembly or type is missing. This is what makes tracing optional.
            Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' GetMethod also returns Nothing if the helper type has no public method with this
                ' name, so the caller ends up in the same no-op state.
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' The helper is invoked as a static method (no target object), and the array
                ' elements become its arguments in order.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        Private Sub __PageInspector_BeginRenderTracing(ByVal parameters As Object())
            If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
                ' Begin and End calls are made in pairs around each piece of literal output in
                ' __Render__control1.
                __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        Private Sub __PageInspector_EndRenderTracing(ByVal parameters As Object())
            If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
                ' Takes only the writer, which closes the span that the matching Begin call
                ' opened.
                __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxHostName() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxHostName = textBox
            textBox.SkinID = "TextBox"
            ' Same skin-then-explicit-values ordering as the labels. The text box keeps its
            ' default view state, so a posted-back value persists.
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxHostName"
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 400, 94, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As LiteralControl
            ' A line break plus indentation, placed in the cell before its label, so the rendered
            ' cell keeps the markup's whitespace.
            Dim literal As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 581, 10, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelWelcomeMessage() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelWelcomeMessage = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelWelcomeMessage"
            label.EnableViewState = False
            label.Text = "Welcome Message:"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 591, 153, False})
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            ' This is the only name cell with the extra Top class; the RCon and private password
            ' name cells use plain FieldName.
            DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName Top")
            Dim literal As LiteralControl = __BuildControl__control4()
            Dim label As Global.SolneZa.SDK.Web.UI.Label
            ' Children are added through IParserAccessor, so the cell's contents are the
            ' whitespace literal first and then the label, in that order.
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            label = __BuildControlLabelWelcomeMessage()
            parser.AddParsedSubObject(label)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 555, 194, False})
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As LiteralControl
            ' Whitespace literal for the value cell, added ahead of the welcome message text box.
            Dim literal As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 778, 10, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxWelcomeMessage() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            ' Exposes the text box through TextBoxWelcomeMessage, so code that reads the entered
            ' message uses this instance.
            TextBoxWelcomeMessage = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxWelcomeMessage"
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 788, 100, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            ' Value cells use the FieldValue class, matching the class written by hand for the
            ' host name row in __Render__control1.
            DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim literal As LiteralControl = __BuildControl__control6()
            Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            textBox = __BuildControlTextBoxWelcomeMessage()
            parser.AddParsedSubObject(textBox)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 755, 138, False})
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As HtmlTableCellCollection)
            Dim nameCell As HtmlTableCell = __BuildControl__control3()
            __ctrl.Add(nameCell)
            Dim valueCell As HtmlTableCell = __BuildControl__control5()
            __ctrl.Add(valueCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTRWelcomeMessage() As HtmlTableRow
            Dim row As New HtmlTableRow()
            ' The whole row is stored in TRWelcomeMessage, which lets the row as a unit be
            ' reached, for example to show or hide it.
            TRWelcomeMessage = row
            row.ID = "TRWelcomeMessage"
            ' Cells are added through the row's Cells collection, so they become the row's
            ' children before the row is attached to the control.
            __BuildControl__control2(row.Cells)
            Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 508, 392, False})
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 969, 10, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelRConPassword() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            ' Assigned before configuration, like the other labels, so LabelRConPassword refers to
            ' this instance.
            LabelRConPassword = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelRConPassword"
            label.EnableViewState = False
            label.Text = "RCon Password:"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 979, 149, False})
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            ' Plain FieldName class, unlike the welcome message name cell, which also carries Top.
            DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim literal As LiteralControl = __BuildControl__control9()
            Dim label As Global.SolneZa.SDK.Web.UI.Label
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            label = __BuildControlLabelRConPassword()
            parser.AddParsedSubObject(label)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 947, 186, False})
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1162, 10, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxRconPassword() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxRconPassword = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxRconPassword"
            ' In Password mode, a TextBox renders its input masked and does not write its current
            ' value back into the page when it renders, so a posted value is not echoed to the
            ' browser.
            textBox.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 1172, 131, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            ' The value cell holds whitespace first, then the RCon password text box.
            DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim literal As LiteralControl = __BuildControl__control11()
            Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            textBox = __BuildControlTextBoxRconPassword()
            parser.AddParsedSubObject(textBox)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 1139, 169, False})
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As HtmlTableCellCollection)
            Dim nameCell As HtmlTableCell = __BuildControl__control8()
            __ctrl.Add(nameCell)
            Dim valueCell As HtmlTableCell = __BuildControl__control10()
            __ctrl.Add(valueCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTRRConPassword() As HtmlTableRow
            Dim row As New HtmlTableRow()
            ' Stored in TRRConPassword so that the whole RCon password row can be reached as one
            ' control.
            TRRConPassword = row
            row.ID = "TRRConPassword"
            __BuildControl__control7(row.Cells)
            Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 902, 413, False})
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1387, 10, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelPrivatePassword() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            ' Assigned before configuration, so LabelPrivatePassword refers to this instance.
            LabelPrivatePassword = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelPrivatePassword"
            label.EnableViewState = False
            label.Text = "Private Password:"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 1397, 155, False})
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim literal As LiteralControl = __BuildControl__control14()
            Dim label As Global.SolneZa.SDK.Web.UI.Label
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            label = __BuildControlLabelPrivatePassword()
            parser.AddParsedSubObject(label)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 1365, 192, False})
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1586, 10, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxPrivatePassword() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxPrivatePassword = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxPrivatePassword"
            ' Masked like the RCon password, so the private password is not rendered back to the
            ' browser either.
            textBox.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 1596, 121, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            ' Same FieldValue class as the other input cells.
            DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim literal As LiteralControl = __BuildControl__control16()
            Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            textBox = __BuildControlTextBoxPrivatePassword()
            parser.AddParsedSubObject(textBox)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 1563, 159, False})
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As HtmlTableCellCollection)
            Dim nameCell As HtmlTableCell = __BuildControl__control13()
            __ctrl.Add(nameCell)
            Dim valueCell As HtmlTableCell = __BuildControl__control15()
            __ctrl.Add(valueCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTRPrivatePassword() As HtmlTableRow
            Dim row As New HtmlTableRow()
            ' Stored in TRPrivatePassword, so that row can be reached as one control.
            TRPrivatePassword = row
            row.ID = "TRPrivatePassword"
            __BuildControl__control12(row.Cells)
            Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 1317, 412, False})
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_gameserversettings_defaultvalues_ascx)
            Dim hostNameLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelHostName()
            Dim hostNameTextBox As Global.SolneZa.SDK.Web.UI.TextBox
            Dim welcomeMessageRow, rconPasswordRow, privatePasswordRow As HtmlTableRow
            ' Each child is added through IParserAccessor right after it is built, so each builder
            ' call decides the next index.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(hostNameLabel)
            hostNameTextBox = __BuildControlTextBoxHostName()
            parser.AddParsedSubObject(hostNameTextBox)
            welcomeMessageRow = __BuildControlTRWelcomeMessage()
            parser.AddParsedSubObject(welcomeMessageRow)
            rconPasswordRow = __BuildControlTRRConPassword()
            parser.AddParsedSubObject(rconPasswordRow)
            privatePasswordRow = __BuildControlTRPrivatePassword()
            parser.AddParsedSubObject(privatePasswordRow)
            ' Once a render delegate is set, the control's children are written by
            ' __Render__control1 and not by the default loop over children. This is why that
            ' method must render every child itself.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control1))
        End Sub

        ''' <summary>
        ''' parameterContainer is the control whose children were built above. A missing child would
        ''' make an index such as Controls(4) throw ArgumentOutOfRangeException when the control
        ''' renders.
        ''' </summary>
        Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            ' Opens and at once closes a tracing span with no output between the two calls; the
            ' last pair in this method does the same.
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameServerSettings/DefaultValues.ascx", 130, 19, False})
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameServerSettings/DefaultValues.ascx", 172, 44, True})
            ' The host name pair has no HtmlTableRow of its own. This literal opens a row and a
            ' FieldName cell, so child 0, the label, lands inside that cell.
            __w.Write(vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">" & vbCrLf & "        ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            ' Child 0 is the host name label, written between the opening FieldName markup and the
            ' markup that closes it.
            parameterContainer.Controls(0).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameServerSettings/DefaultValues.ascx", 356, 44, True})
            ' Closes the name cell and opens the FieldValue cell for child 1, the host name text
            ' box.
            __w.Write("</td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(1).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameServerSettings/DefaultValues.ascx", 494, 14, True})
            ' Closes the host name row before the three HtmlTableRow children, which render their
            ' own tr and td tags.
            __w.Write("</td>" & vbCrLf & "</tr>" & vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            ' Child 2 is the welcome message row, followed by a bare line break.
            parameterContainer.Controls(2).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameServerSettings/DefaultValues.ascx", 900, 2, True})
            __w.Write(vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            ' Child 3 is the RCon password row.
            parameterContainer.Controls(3).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameServerSettings/DefaultValues.ascx", 1315, 2, True})
            __w.Write(vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            ' Child 4 is the private password row, the last child rendered; only a line break
            ' follows it.
            parameterContainer.Controls(4).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameServerSettings/DefaultValues.ascx", 1729, 2, True})
            __w.Write(vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameServerSettings/DefaultValues.ascx", 1731, 19, False})
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs first. Building the tree afterwards means the children
            ' are added to a control that has already been set up by the framework.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
