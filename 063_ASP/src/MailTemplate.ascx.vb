' Builds and renders the server-side control tree of a mail-template editing form: sender fields,
' To/CC/BCC address and role pickers, a variable picker, a required subject, and an HTML or
' plain-text body held in a two-item panel bar. FrameworkInitialize first points the control at
' its string resource, then calls __BuildControlTree. That method calls one builder per top-level
' child in markup order and installs __Render__control1, which writes those children by index
' between literal table markup. Builders and render methods also report each control and each text
' span to an optional tracing helper that is resolved by reflection when the type loads; if the
' helper cannot be found, every tracing call does nothing. The script block writes client
' functions whose names are prefixed with this control's ClientID, so several instances on one
' page keep separate focus state.
Namespace ASP

    ''' <summary>
    ''' Each builder below stores the control it creates into a member of the same name
    ''' (TextBoxSubject, RolesTo, PlaceHolderMessageTo and so on) so the rest of the class can reach
    ''' it. The editor and the plain-text box are built inside panel item templates and get no such
    ''' member, so code that needs them has to locate them in the instantiated template.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class interface_base_usercontrols_mailtemplate_ascx
        Inherits Global.Web.Base.MailTemplate

        ''' <summary>
        ''' Shared by every instance in the application domain. The constructor is the only place
        ''' that reads or sets it, so only the first construction enters the initialization block.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Shared string resource handed to SetStringResourcePointer in FrameworkInitialize.
        ''' WriteUTF8ResourceString in the script renderer reads byte slices from whatever this
        ''' points to.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Shared initializers run once when the type is first used, each calling
        ''' __PageInspector_LoadHelper with a method name. Every field is Nothing when the helper
        ''' type or method is absent, and the three instance wrappers then skip the call.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = interface_base_usercontrols_mailtemplate_ascx.__PageInspector_LoadHelper("SetTraceData")

        ''' <summary>
        ''' Resolved the same way as the field above. It is called before each span of rendered
        ''' output and must be matched by one EndRenderTracing call for the same writer.
        ''' </summary>
        Private Shared __PageInspector_BeginRenderTracingMethod As System.Reflection.MethodInfo = interface_base_usercontrols_mailtemplate_ascx.__PageInspector_LoadHelper("BeginRenderTracing")

        ''' <summary>
        ''' Closes the span opened by the most recent BeginRenderTracing. Both render methods pair
        ''' every Begin with exactly one End on each branch.
        ''' </summary>
        Private Shared __PageInspector_EndRenderTracingMethod As System.Reflection.MethodInfo = interface_base_usercontrols_mailtemplate_ascx.__PageInspector_LoadHelper("EndRenderTracing")

        ''' <summary>
        ''' The constructor sets the app-relative path used to resolve "~" URLs and relative paths
        ''' for this control. The control tree itself is not built here; that happens later in
        ''' FrameworkInitialize.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            ' The path gives this instance a location even when it is created in code rather than
            ' loaded from markup, so relative references inside it resolve against the
            ' UserControls folder.
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/MailTemplate.ascx"
            ' The string resource is set up once per application domain.
            If (interface_base_usercontrols_mailtemplate_ascx.__initialized = False) Then
                interface_base_usercontrols_mailtemplate_ascx.__stringResource = Nothing ' Mono reads this from a Win32 resource, which an SDK build lacks: the resource pieces write nothing
                interface_base_usercontrols_mailtemplate_ascx.__initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Casts the request's profile to DefaultProfile. If the configured profile is of another
        ''' type, the CType throws InvalidCastException when this property is read, not when the
        ''' control is built.
        ''' </summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False turns off automatic wiring of page events by method name (such as
        ''' Page_Load) for this control, so any handler in the class hierarchy must be attached
        ''' explicitly to run.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Casts the running HttpApplication to the application class declared in global.asax. It
        ''' throws InvalidCastException if the request is served by a different application type.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
            End Get
        End Property

        ''' <summary>
        ''' Creates the script block, stores it in RadScriptBlock1, and gives it a render delegate
        ''' instead of child controls. The script text is therefore produced fresh on every render
        ''' from current ClientID values rather than fixed at build time.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadScriptBlock1() As Telerik.Web.UI.RadScriptBlock
            Dim __ctrl As Telerik.Web.UI.RadScriptBlock
            __ctrl = New Telerik.Web.UI.RadScriptBlock()
            Me.RadScriptBlock1 = __ctrl
            __ctrl.ID = "RadScriptBlock1"
            ' With a render delegate set, the block's output comes from __RenderRadScriptBlock1.
            ' Any children added to the block would reach the page only if that method rendered
            ' them, and it does not.
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderRadScriptBlock1))
            ' The two numbers describe a span of the markup file: 314 + 2417 = 2731, which is
            ' exactly the start passed to the first BeginRenderTracing in __Render__control1. The
            ' tracing spans therefore line up end to end through the file.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 314, 2417, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Writes the inline client script piece by piece. Literal text alternates with ClientID
        ''' values so that the generated variable and function names are unique per control
        ''' instance, for example window.&lt;ClientID&gt;CurrentFocus.
        ''' </summary>
        Private Sub __RenderRadScriptBlock1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            ' The spans passed here are contiguous: 374 + 46 = 420, 420 + 16 = 436, 436 + 14 =
            ' 450, and so on. The flag is True for literal text and False for a written expression
            ' such as a ClientID.
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 374, 46, True})
            __w.Write(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "    window.")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 420, 16, False})
            ' Using ClientID as a name prefix means two MailTemplate controls on one page define
            ' differently named globals and functions, so their focus tracking does not overwrite
            ' each other.
            __w.Write(Me.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 436, 14, True})
            __w.Write("CurrentFocus=""")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 450, 31, False})
            ' The initial focus target is the subject textbox's client ID. Changing that textbox's
            ' ID or its naming container changes this value in the emitted script.
            __w.Write(Me.TextBoxSubject.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 481, 17, True})
            __w.Write(""";" & vbCrLf & "    function ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 498, 16, False})
            __w.Write(Me.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 514, 70, True})
            ' The emitted focus function stores sender.get_id() when the sender exposes that
            ' method, as client component objects do, and otherwise falls back to the plain
            ' element's id property.
            __w.Write("TextBoxFocus(sender){" & vbCrLf & "        if(sender.get_id){" & vbCrLf & "            window.")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 584, 16, False})
            __w.Write(Me.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 600, 71, True})
            __w.Write("CurrentFocus=sender.get_id();" & vbCrLf & "        }" & vbCrLf & "        else" & vbCrLf & "        window.")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 671, 16, False})
            __w.Write(Me.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 687, 51, True})
            __w.Write("CurrentFocus=sender.id;" & vbCrLf & "    }" & vbCrLf & "    " & vbCrLf & "    function ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 738, 16, False})
            __w.Write(Me.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 754, 1133, True})
            ' This slice and the one below read from the shared string resource by offset and
            ' length. The second slice starts where this one ends: 0 + 1133 = 1133.
            Me.WriteUTF8ResourceString(__w, 0, 1133, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 1887, 16, False})
            __w.Write(Me.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 1903, 605, True})
            ' Reads 605 bytes starting at offset 1133. The tracing span for the same text, 1903 +
            ' 605 = 2508, ends where the hidden field's ClientID span begins.
            Me.WriteUTF8ResourceString(__w, 1133, 605, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 2508, 44, False})
            ' The hidden language field's client ID is placed inside the closing statement of the
            ' script. Renaming that field or moving it to another naming container changes the
            ' emitted reference.
            __w.Write(Me.HiddenFieldCurrentLanguage.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 2552, 154, True})
            ' The closing text assigns a value named text and then calls args.set_cancel(true),
            ' which stops the client command that invoked this handler from running further.
            __w.Write(""").value=text;" & vbCrLf & "            " & vbCrLf & "            //Cancel the further execution of the command" & vbCrLf & "            args.set_cancel(true);" & vbCrLf & "        }" & vbCrLf & "    }" & vbCrLf & "</script>" & vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
        End Sub

        ''' <summary>
        ''' Looks up a public method on the tracing helper type by name. Passing False for both
        ''' throwOnError and ignoreCase makes Type.GetType return Nothing instead of throwing when
        ''' the assembly cannot be loaded, so a missing helper disables tracing silently.
        ''' </summary>
        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
            Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' GetMethod returns Nothing when no public method has that name, and the wrappers
                ' below treat that the same as a missing type.
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Calls the helper's static method with Nothing as the target. The parameters array must
        ''' match that method's signature; here it is always control, Nothing, start, length,
        ''' literal flag.
        ''' </summary>
        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        ''' <summary>
        ''' Same null guard as the other wrappers. The first parameter is the writer currently
        ''' rendering, followed by the markup path, start, length and literal flag.
        ''' </summary>
        Private Sub __PageInspector_BeginRenderTracing(ByVal parameters As Object())
            If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
                __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        ''' <summary>
        ''' Takes only the writer. It closes the span most recently opened for that writer, which is
        ''' why every BeginRenderTracing call in this class is followed by exactly one End call.
        ''' </summary>
        Private Sub __PageInspector_EndRenderTracing(ByVal parameters As Object())
            If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
                __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        ''' <summary>
        ''' Literal whitespace that sits before the title label inside the title cell. The literal
        ''' builders carry no IDs; they exist so that markup between server controls is reproduced
        ''' in order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2940, 10, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' The title label is created without Text. Because view state is off, whatever text code
        ''' assigns at runtime must be set again on every request, including postbacks.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelTemplateTitle() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelTemplateTitle = __ctrl
            ' SkinID has to be set before ApplyStyleSheetSkin, because the theme skin is chosen by
            ' that ID at the moment of the call. Properties assigned afterwards overwrite values
            ' taken from the skin.
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelTemplateTitle"
            __ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2950, 128, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3078, 6, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the single title cell. Its attributes are set through IAttributeAccessor, so they
        ''' are written to the td tag exactly as given rather than being interpreted as server
        ''' properties.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            ' Spans 4 columns, matching the rows below, which each have four cells: name, value,
            ' name, value.
            __ctrl.ColSpan = 4
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "padding: 10px;")
            ' Children go in as whitespace, label, whitespace. AddParsedSubObject appends them to
            ' the cell's controls in that order, which is the order they render.
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control4()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelTemplateTitle()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control5()
            __parser.AddParsedSubObject(__ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2884, 205, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Fills the row's cell collection with the one cell built by __BuildControl__control3.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control3()
            __ctrl.Add(__ctrl1)
        End Sub

        ''' <summary>
        ''' The title row starts hidden, so nothing of it, including the title label, is rendered
        ''' until some code sets TRTitle.Visible to True.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTRTitle() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow()
            Me.TRTitle = __ctrl
            __ctrl.Visible = False
            __ctrl.ID = "TRTitle"
            Me.__BuildControl__control2(__ctrl.Cells)
            ' 2830 + 266 = 3096, the start of the line break written right after this row in
            ' __Render__control1.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2830, 266, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Opens the first address row and its first name cell. The remaining literals in this
        ''' placeholder close and open the cells and rows around each server control.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3163, 56, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Label for the sender name. Its text contains doubled quotes, so it renders as "From"
        ''' Name: with literal quote marks.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelFromName() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelFromName = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelFromName"
            __ctrl.EnableViewState = False
            __ctrl.Text = """From"" Name:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3219, 157, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3376, 62, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Sender name box. According to its tooltip, a blank value means a default is used;
        ''' reading and applying the value happens in code not shown here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxFromName() As SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl As SolneZa.SDK.Web.UI.TextBox
            __ctrl = New SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxFromName = __ctrl
            __ctrl.SkinID = "TextBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "TextBoxFromName"
            __ctrl.ToolTip = "The name shown in the 'from' mail header. Leave blank to use the default value."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3438, 184, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Closes the sender name value cell and opens the third cell of the first row for the
        ''' sender email label.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3622, 61, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelFromEmail() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelFromEmail = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelFromEmail"
            __ctrl.EnableViewState = False
            __ctrl.Text = """From"" Email:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3683, 159, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3842, 62, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Sender email box. The validator below finds it through its ID TextBoxFromEmail, so
        ''' renaming the ID here breaks that validator's ControlToValidate link.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxFromEmail() As SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl As SolneZa.SDK.Web.UI.TextBox
            __ctrl = New SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxFromEmail = __ctrl
            __ctrl.SkinID = "TextBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "TextBoxFromEmail"
            __ctrl.ToolTip = "The email shown in the 'from' mail header. Leave blank to use the default value."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3904, 186, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Opens a div with class Validator that wraps the email validator. The matching closing
        ''' tag comes from __BuildControl__control11.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control10() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            <div class=""Validator"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4090, 37, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Validates the sender email format only. Like other non-required validators, it passes an
        ''' empty box, which fits the tooltip's "leave blank" rule.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRegularExpressionValidatorFromEmailValid() As SolneZa.SDK.Web.UI.RegularExpressionValidator
            Dim __ctrl As SolneZa.SDK.Web.UI.RegularExpressionValidator
            __ctrl = New SolneZa.SDK.Web.UI.RegularExpressionValidator()
            Me.RegularExpressionValidatorFromEmailValid = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RegularExpressionValidatorFromEmailValid"
            ' With Dynamic display, no space is reserved for the message while the value is valid;
            ' the message is inserted only when validation fails.
            __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
            __ctrl.ErrorMessage = "The e-mail address is not valid."
            __ctrl.ValidationExpression = "^[\w\.\-\+]+@[a-zA-Z0-9\-]+(\.[a-zA-Z0-9\-]{1,})*(\.[a-zA-Z]{2,10}){1,2}$"
            __ctrl.ControlToValidate = "TextBoxFromEmail"
            ' Only a postback or a Validate call that uses the MailTemplate group runs this check.
            ' Buttons without that group submit without testing the email.
            __ctrl.ValidationGroup = "MailTemplate"
            ' When validation fails, focus moves to the email box, so the user lands on the field
            ' to correct.
            __ctrl.SetFocusOnError = True
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4127, 355, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control11() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            ' Closes the validator div, the email cell and the first row, then opens the second
            ' row with the To name cell.
            __ctrl = New System.Web.UI.LiteralControl("</div>" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4482, 88, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Label for the To address list. View state is off, as for all labels here, so any runtime
        ''' change of its text lasts only for the current request.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelToEmails() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelToEmails = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelToEmails"
            __ctrl.EnableViewState = False
            __ctrl.Text = "To Emails:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4570, 145, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control12() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4715, 62, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Free-text list of To addresses. The tooltip says entries are separated by semicolons; no
        ''' validator checks this box, so malformed input reaches the code that reads it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxToEmails() As SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl As SolneZa.SDK.Web.UI.TextBox
            __ctrl = New SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxToEmails = __ctrl
            __ctrl.SkinID = "TextBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "TextBoxToEmails"
            __ctrl.ToolTip = "A list of emails separated by '<b>;</b>' where a copy of the message will be sent."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4777, 199, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Closes the To emails value cell and opens the To roles name cell in the same row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control13() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4976, 61, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelToRoles() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelToRoles = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelToRoles"
            __ctrl.EnableViewState = False
            __ctrl.Text = "To Roles:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5037, 143, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control14() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5180, 62, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Creates a role picker user control directly in code and stores it in RolesTo; the same
        ''' pattern repeats below for RolesCc and RolesBcc.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRolesTo() As interface_base_usercontrols_objectselection_roles_ascx
            Dim __ctrl As interface_base_usercontrols_objectselection_roles_ascx
            __ctrl = New interface_base_usercontrols_objectselection_roles_ascx()
            Me.RolesTo = __ctrl
            ' A user control created in code has to be attached to the page through
            ' InitializeAsUserControl so that its own initialization and control tree are built.
            ' Without this call it would render empty.
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "RolesTo"
            ' The semicolon separator matches the one the tooltip names for the address boxes, so
            ' role and address lists share the same delimiter.
            __ctrl.AutoCompleteSeparator = ";"
            ' Switching off automatic data binding leaves it to the hosting code to decide when
            ' the picker loads its role list.
            __ctrl.AutoDataBind = False
            __ctrl.ToolTip = "A list of roles separated by '<b>;</b>' where a copy of the message will be sent."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5242, 192, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' The opt-out checkbox starts hidden. Setting its Text and ToolTip anyway means code only
        ''' has to set Visible to True to show it fully labelled.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlCheckBoxToRolesDontSave() As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
            __ctrl = New SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxToRolesDontSave = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxToRolesDontSave"
            __ctrl.Text = "Don't save notification"
            __ctrl.ToolTip = "If checked, the email will not be saved as an email notification."
            __ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5434, 190, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Closes the second row and opens the CC row, using the same four-cell layout as the To
        ''' row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control15() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5624, 82, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelCcEmails() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelCcEmails = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelCcEmails"
            __ctrl.EnableViewState = False
            __ctrl.Text = "CC Emails:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5706, 145, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control16() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5851, 62, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' CC address list with the same semicolon convention and the same lack of validation as
        ''' the To box.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxCcEmails() As SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl As SolneZa.SDK.Web.UI.TextBox
            __ctrl = New SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxCcEmails = __ctrl
            __ctrl.SkinID = "TextBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "TextBoxCcEmails"
            __ctrl.ToolTip = "A list of emails separated by '<b>;</b>' where a copy of the message will be sent."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5913, 199, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control17() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6112, 61, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelCcRoles() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelCcRoles = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelCcRoles"
            __ctrl.EnableViewState = False
            __ctrl.Text = "CC Roles:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6173, 143, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control18() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6316, 62, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' CC role picker, set up exactly like RolesTo: initialized against the page, semicolon
        ''' separator, and no automatic data binding.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRolesCc() As interface_base_usercontrols_objectselection_roles_ascx
            Dim __ctrl As interface_base_usercontrols_objectselection_roles_ascx
            __ctrl = New interface_base_usercontrols_objectselection_roles_ascx()
            Me.RolesCc = __ctrl
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "RolesCc"
            __ctrl.AutoCompleteSeparator = ";"
            __ctrl.AutoDataBind = False
            __ctrl.ToolTip = "A list of roles separated by '<b>;</b>' where a copy of the message will be sent."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6378, 192, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Hidden opt-out checkbox for the CC roles, configured the same way as the one for To
        ''' roles.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlCheckBoxCcRolesDontSave() As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
            __ctrl = New SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxCcRolesDontSave = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxCcRolesDontSave"
            __ctrl.Text = "Don't save notification"
            __ctrl.ToolTip = "If checked, the email will not be saved as an email notification."
            __ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6570, 190, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Closes the CC row and opens the BCC row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control19() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6760, 82, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelBccEmails() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelBccEmails = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelBccEmails"
            __ctrl.EnableViewState = False
            __ctrl.Text = "BCC Emails:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6842, 147, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control20() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6989, 62, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' BCC address list. Its ToolTip text matches the To and CC boxes, so all three lists use
        ''' one format.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxBccEmails() As SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl As SolneZa.SDK.Web.UI.TextBox
            __ctrl = New SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxBccEmails = __ctrl
            __ctrl.SkinID = "TextBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "TextBoxBccEmails"
            __ctrl.ToolTip = "A list of emails separated by '<b>;</b>' where a copy of the message will be sent."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7051, 200, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control21() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7251, 61, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelBccRoles() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelBccRoles = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelBccRoles"
            __ctrl.EnableViewState = False
            __ctrl.Text = "BCC Roles:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7312, 145, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control22() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7457, 62, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' BCC role picker. It is the third and last instance of the role picker type in this form.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRolesBcc() As interface_base_usercontrols_objectselection_roles_ascx
            Dim __ctrl As interface_base_usercontrols_objectselection_roles_ascx
            __ctrl = New interface_base_usercontrols_objectselection_roles_ascx()
            Me.RolesBcc = __ctrl
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "RolesBcc"
            __ctrl.AutoCompleteSeparator = ";"
            __ctrl.AutoDataBind = False
            __ctrl.ToolTip = "A list of roles separated by '<b>;</b>' where a copy of the message will be sent."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7519, 193, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Hidden opt-out checkbox for BCC roles. It is the last control placed in the address
        ''' placeholder.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlCheckBoxBccRolesDontSave() As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
            __ctrl = New SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxBccRolesDontSave = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxBccRolesDontSave"
            __ctrl.Text = "Don't save notification"
            __ctrl.ToolTip = "If checked, the email will not be saved as an email notification."
            __ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7712, 191, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Closes the BCC row. After this, __Render__control1 continues directly with the variables
        ''' row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control23() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7903, 28, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Groups the sender row and the To, CC and BCC rows into one container. Hiding
        ''' PlaceHolderMessageTo removes all four rows at once while leaving the subject and body
        ''' rows.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlPlaceHolderMessageTo() As SolneZa.SDK.Web.UI.PlaceHolder
            Dim __ctrl As SolneZa.SDK.Web.UI.PlaceHolder
            __ctrl = New SolneZa.SDK.Web.UI.PlaceHolder()
            Me.PlaceHolderMessageTo = __ctrl
            __ctrl.ID = "PlaceHolderMessageTo"
            ' The 38 children are added in strict alternation of literal markup and controls.
            ' Adding or removing a control here means adjusting the neighbouring literals too, or
            ' the table cells stop lining up.
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control6()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelFromName()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control7()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxFromName()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As System.Web.UI.LiteralControl = Me.__BuildControl__control8()
            __parser.AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelFromEmail()
            __parser.AddParsedSubObject(__ctrl6)
            Dim __ctrl7 As System.Web.UI.LiteralControl = Me.__BuildControl__control9()
            __parser.AddParsedSubObject(__ctrl7)
            Dim __ctrl8 As SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxFromEmail()
            __parser.AddParsedSubObject(__ctrl8)
            Dim __ctrl9 As System.Web.UI.LiteralControl = Me.__BuildControl__control10()
            __parser.AddParsedSubObject(__ctrl9)
            Dim __ctrl10 As SolneZa.SDK.Web.UI.RegularExpressionValidator = Me.__BuildControlRegularExpressionValidatorFromEmailValid()
            __parser.AddParsedSubObject(__ctrl10)
            Dim __ctrl11 As System.Web.UI.LiteralControl = Me.__BuildControl__control11()
            __parser.AddParsedSubObject(__ctrl11)
            Dim __ctrl12 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelToEmails()
            __parser.AddParsedSubObject(__ctrl12)
            Dim __ctrl13 As System.Web.UI.LiteralControl = Me.__BuildControl__control12()
            __parser.AddParsedSubObject(__ctrl13)
            Dim __ctrl14 As SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxToEmails()
            __parser.AddParsedSubObject(__ctrl14)
            Dim __ctrl15 As System.Web.UI.LiteralControl = Me.__BuildControl__control13()
            __parser.AddParsedSubObject(__ctrl15)
            Dim __ctrl16 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelToRoles()
            __parser.AddParsedSubObject(__ctrl16)
            Dim __ctrl17 As System.Web.UI.LiteralControl = Me.__BuildControl__control14()
            __parser.AddParsedSubObject(__ctrl17)
            Dim __ctrl18 As interface_base_usercontrols_objectselection_roles_ascx = Me.__BuildControlRolesTo()
            __parser.AddParsedSubObject(__ctrl18)
            Dim __ctrl19 As SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxToRolesDontSave()
            __parser.AddParsedSubObject(__ctrl19)
            Dim __ctrl20 As System.Web.UI.LiteralControl = Me.__BuildControl__control15()
            __parser.AddParsedSubObject(__ctrl20)
            Dim __ctrl21 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelCcEmails()
            __parser.AddParsedSubObject(__ctrl21)
            Dim __ctrl22 As System.Web.UI.LiteralControl = Me.__BuildControl__control16()
            __parser.AddParsedSubObject(__ctrl22)
            Dim __ctrl23 As SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxCcEmails()
            __parser.AddParsedSubObject(__ctrl23)
            Dim __ctrl24 As System.Web.UI.LiteralControl = Me.__BuildControl__control17()
            __parser.AddParsedSubObject(__ctrl24)
            Dim __ctrl25 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelCcRoles()
            __parser.AddParsedSubObject(__ctrl25)
            Dim __ctrl26 As System.Web.UI.LiteralControl = Me.__BuildControl__control18()
            __parser.AddParsedSubObject(__ctrl26)
            Dim __ctrl27 As interface_base_usercontrols_objectselection_roles_ascx = Me.__BuildControlRolesCc()
            __parser.AddParsedSubObject(__ctrl27)
            Dim __ctrl28 As SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxCcRolesDontSave()
            __parser.AddParsedSubObject(__ctrl28)
            Dim __ctrl29 As System.Web.UI.LiteralControl = Me.__BuildControl__control19()
            __parser.AddParsedSubObject(__ctrl29)
            Dim __ctrl30 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelBccEmails()
            __parser.AddParsedSubObject(__ctrl30)
            Dim __ctrl31 As System.Web.UI.LiteralControl = Me.__BuildControl__control20()
            __parser.AddParsedSubObject(__ctrl31)
            Dim __ctrl32 As SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxBccEmails()
            __parser.AddParsedSubObject(__ctrl32)
            Dim __ctrl33 As System.Web.UI.LiteralControl = Me.__BuildControl__control21()
            __parser.AddParsedSubObject(__ctrl33)
            Dim __ctrl34 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelBccRoles()
            __parser.AddParsedSubObject(__ctrl34)
            Dim __ctrl35 As System.Web.UI.LiteralControl = Me.__BuildControl__control22()
            __parser.AddParsedSubObject(__ctrl35)
            Dim __ctrl36 As interface_base_usercontrols_objectselection_roles_ascx = Me.__BuildControlRolesBcc()
            __parser.AddParsedSubObject(__ctrl36)
            Dim __ctrl37 As SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxBccRolesDontSave()
            __parser.AddParsedSubObject(__ctrl37)
            Dim __ctrl38 As System.Web.UI.LiteralControl = Me.__BuildControl__control23()
            __parser.AddParsedSubObject(__ctrl38)
            ' 3098 + 4858 = 7956, which is where the next literal written by __Render__control1
            ' starts, so the placeholder covers exactly the address rows.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3098, 4858, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Label for the variable picker row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelInsertVariable() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelInsertVariable = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelInsertVariable"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Variables:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8012, 151, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Variable picker user control. Like the role pickers, it is initialized against the page
        ''' because it is created in code rather than parsed from markup.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlVariables1() As interface_base_usercontrols_objectselection_variables_ascx
            Dim __ctrl As interface_base_usercontrols_objectselection_variables_ascx
            __ctrl = New interface_base_usercontrols_objectselection_variables_ascx()
            Me.Variables1 = __ctrl
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "Variables1"
            __ctrl.ToolTip = "The variables available for this template."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8237, 101, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Fixed link text shown inside the insert hyperlink.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control24() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl("[ Insert ]")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8444, 10, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' The insert link gets no NavigateUrl in this builder, so whatever happens when it is
        ''' clicked has to be attached elsewhere, for example through client script.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlHyperLinkInsertTemplate() As SolneZa.SDK.Web.UI.HyperLink
            Dim __ctrl As SolneZa.SDK.Web.UI.HyperLink
            __ctrl = New SolneZa.SDK.Web.UI.HyperLink()
            Me.HyperLinkInsertTemplate = __ctrl
            __ctrl.SkinID = "HyperLinkCommand"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "HyperLinkInsertTemplate"
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control24()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8352, 125, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Label for the subject row, which __Render__control1 places in a FieldName cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelSubject() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelSubject = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelSubject"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Subject:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8561, 142, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Subject box. Its ClientID becomes the initial value of the script's CurrentFocus
        ''' variable, and the required validator below points to it by ID.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxSubject() As SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl As SolneZa.SDK.Web.UI.TextBox
            __ctrl = New SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxSubject = __ctrl
            __ctrl.SkinID = "TextBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "TextBoxSubject"
            __ctrl.ToolTip = "The template's subject. It can contain variables from the list above."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8777, 173, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Rejects an empty subject within the MailTemplate validation group, using the same
        ''' dynamic display and focus behaviour as the email validator.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRequiredFieldValidatorSubject() As SolneZa.SDK.Web.UI.RequiredFieldValidator
            Dim __ctrl As SolneZa.SDK.Web.UI.RequiredFieldValidator
            __ctrl = New SolneZa.SDK.Web.UI.RequiredFieldValidator()
            Me.RequiredFieldValidatorSubject = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RequiredFieldValidatorSubject"
            __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
            ' ControlToValidate refers to the ID TextBoxSubject; changing that ID without updating
            ' this value would break validation.
            __ctrl.ControlToValidate = "TextBoxSubject"
            __ctrl.ValidationGroup = "MailTemplate"
            __ctrl.ErrorMessage = "The template's subject is required."
            __ctrl.SetFocusOnError = True
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8987, 245, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Label for the body row. __Render__control1 puts it in a cell with the extra class Top.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelBody() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelBody = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelBody"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Body:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9324, 136, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Hidden field whose client ID the script writes near its end, where the emitted code
        ''' assigns a value named text before cancelling the command.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlHiddenFieldCurrentLanguage() As SolneZa.SDK.Web.UI.HiddenField
            Dim __ctrl As SolneZa.SDK.Web.UI.HiddenField
            __ctrl = New SolneZa.SDK.Web.UI.HiddenField()
            Me.HiddenFieldCurrentLanguage = __ctrl
            __ctrl.ID = "HiddenFieldCurrentLanguage"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9534, 73, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Whitespace literal inside the HTML panel template. TemplateControl is set to this
        ''' control so that the templated children resolve paths and resources as if they belonged
        ''' to it directly.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control30() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                                    ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10211, 38, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' All three dialog paths point to one folder, so images uploaded through the editor can
        ''' also be browsed and deleted there. The image editor is enabled, and edited copies get
        ''' the _edited suffix.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control32() As Telerik.Web.UI.ImageManagerDialogConfiguration
            Dim __ctrl As Telerik.Web.UI.ImageManagerDialogConfiguration
            __ctrl = New Telerik.Web.UI.ImageManagerDialogConfiguration()
            __ctrl.UploadPaths = New String() {"~/Uploads/MailTemplateFiles"}
            __ctrl.ViewPaths = New String() {"~/Uploads/MailTemplateFiles"}
            __ctrl.DeletePaths = New String() {"~/Uploads/MailTemplateFiles"}
            __ctrl.EnableImageEditor = True
            __ctrl.ImageEditorFileSuffix = "_edited"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Document dialog limited to the same upload folder as the image dialog, but without image
        ''' editing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control33() As Telerik.Web.UI.FileManagerDialogConfiguration
            Dim __ctrl As Telerik.Web.UI.FileManagerDialogConfiguration
            __ctrl = New Telerik.Web.UI.FileManagerDialogConfiguration()
            __ctrl.UploadPaths = New String() {"~/Uploads/MailTemplateFiles"}
            __ctrl.ViewPaths = New String() {"~/Uploads/MailTemplateFiles"}
            __ctrl.DeletePaths = New String() {"~/Uploads/MailTemplateFiles"}
            Return __ctrl
        End Function

        ''' <summary>
        ''' First of six language choices for the spell check dropdown. Value holds the short
        ''' language code and Name the display text.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control39() As Telerik.Web.UI.EditorDropDownItem
            Dim __ctrl As Telerik.Web.UI.EditorDropDownItem
            __ctrl = New Telerik.Web.UI.EditorDropDownItem()
            __ctrl.Name = "Deutsch"
            __ctrl.Value = "de"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control40() As Telerik.Web.UI.EditorDropDownItem
            Dim __ctrl As Telerik.Web.UI.EditorDropDownItem
            __ctrl = New Telerik.Web.UI.EditorDropDownItem()
            __ctrl.Name = "English"
            __ctrl.Value = "en"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control41() As Telerik.Web.UI.EditorDropDownItem
            Dim __ctrl As Telerik.Web.UI.EditorDropDownItem
            __ctrl = New Telerik.Web.UI.EditorDropDownItem()
            __ctrl.Name = "Español"
            __ctrl.Value = "es"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control42() As Telerik.Web.UI.EditorDropDownItem
            Dim __ctrl As Telerik.Web.UI.EditorDropDownItem
            __ctrl = New Telerik.Web.UI.EditorDropDownItem()
            __ctrl.Name = "Français"
            __ctrl.Value = "fr"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control43() As Telerik.Web.UI.EditorDropDownItem
            Dim __ctrl As Telerik.Web.UI.EditorDropDownItem
            __ctrl = New Telerik.Web.UI.EditorDropDownItem()
            __ctrl.Name = "Italiano"
            __ctrl.Value = "it"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control44() As Telerik.Web.UI.EditorDropDownItem
            Dim __ctrl As Telerik.Web.UI.EditorDropDownItem
            __ctrl = New Telerik.Web.UI.EditorDropDownItem()
            __ctrl.Name = "Português"
            __ctrl.Value = "pt"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Adds the six language items in the order they appear in the dropdown: de, en, es, fr,
        ''' it, pt.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control38(ByVal __ctrl As Telerik.Web.UI.EditorDropDownItemCollection)
            Dim __ctrl1 As Telerik.Web.UI.EditorDropDownItem = Me.__BuildControl__control39()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As Telerik.Web.UI.EditorDropDownItem = Me.__BuildControl__control40()
            __ctrl.Add(__ctrl2)
            Dim __ctrl3 As Telerik.Web.UI.EditorDropDownItem = Me.__BuildControl__control41()
            __ctrl.Add(__ctrl3)
            Dim __ctrl4 As Telerik.Web.UI.EditorDropDownItem = Me.__BuildControl__control42()
            __ctrl.Add(__ctrl4)
            Dim __ctrl5 As Telerik.Web.UI.EditorDropDownItem = Me.__BuildControl__control43()
            __ctrl.Add(__ctrl5)
            Dim __ctrl6 As Telerik.Web.UI.EditorDropDownItem = Me.__BuildControl__control44()
            __ctrl.Add(__ctrl6)
        End Sub

        ''' <summary>
        ''' Spell check language dropdown. It is built with Visible False, so its items exist but
        ''' the control does not appear on the toolbar.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control37() As Telerik.Web.UI.EditorDropDown
            Dim __ctrl As Telerik.Web.UI.EditorDropDown
            __ctrl = New Telerik.Web.UI.EditorDropDown()
            __ctrl.Name = "SpellCheckLanguage"
            __ctrl.Text = "Language"
            __ctrl.Visible = False
            Me.__BuildControl__control38(__ctrl.Items)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Spell checker tool, also hidden, so the first toolbar group in practice starts with
        ''' Bold.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control45() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "AjaxSpellCheck"
            __ctrl.Text = "Spell Checker"
            __ctrl.Visible = False
            Return __ctrl
        End Function

        ''' <summary>
        ''' Text style tools of the first group follow: Bold, Italic, Underline and StrikeThrough,
        ''' each identified only by its tool name.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control46() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "Bold"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control47() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "Italic"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control48() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "Underline"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control49() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "StrikeThrough"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Separators divide the first group into style, justification, indentation and list, and
        ''' colour sections.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control50() As Telerik.Web.UI.EditorSeparator
            Dim __ctrl As Telerik.Web.UI.EditorSeparator
            __ctrl = New Telerik.Web.UI.EditorSeparator()
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control51() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "JustifyLeft"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control52() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "JustifyCenter"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control53() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "JustifyRight"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control54() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "JustifyFull"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control55() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "JustifyNone"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control56() As Telerik.Web.UI.EditorSeparator
            Dim __ctrl As Telerik.Web.UI.EditorSeparator
            __ctrl = New Telerik.Web.UI.EditorSeparator()
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control57() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "Indent"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control58() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "Outdent"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control59() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "InsertOrderedList"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control60() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "InsertUnorderedList"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control61() As Telerik.Web.UI.EditorSeparator
            Dim __ctrl As Telerik.Web.UI.EditorSeparator
            __ctrl = New Telerik.Web.UI.EditorSeparator()
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control62() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "ForeColor"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control63() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "BackColor"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Fills the first tool group with 20 entries in display order: two hidden spell check
        ''' entries, four style tools, separator, five justify tools, separator, four indent and
        ''' list tools, separator, and two colour tools.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control36(ByVal __ctrl As Telerik.Web.UI.EditorToolBaseCollection)
            Dim __ctrl1 As Telerik.Web.UI.EditorDropDown = Me.__BuildControl__control37()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control45()
            __ctrl.Add(__ctrl2)
            Dim __ctrl3 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control46()
            __ctrl.Add(__ctrl3)
            Dim __ctrl4 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control47()
            __ctrl.Add(__ctrl4)
            Dim __ctrl5 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control48()
            __ctrl.Add(__ctrl5)
            Dim __ctrl6 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control49()
            __ctrl.Add(__ctrl6)
            Dim __ctrl7 As Telerik.Web.UI.EditorSeparator = Me.__BuildControl__control50()
            __ctrl.Add(__ctrl7)
            Dim __ctrl8 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control51()
            __ctrl.Add(__ctrl8)
            Dim __ctrl9 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control52()
            __ctrl.Add(__ctrl9)
            Dim __ctrl10 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control53()
            __ctrl.Add(__ctrl10)
            Dim __ctrl11 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control54()
            __ctrl.Add(__ctrl11)
            Dim __ctrl12 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control55()
            __ctrl.Add(__ctrl12)
            Dim __ctrl13 As Telerik.Web.UI.EditorSeparator = Me.__BuildControl__control56()
            __ctrl.Add(__ctrl13)
            Dim __ctrl14 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control57()
            __ctrl.Add(__ctrl14)
            Dim __ctrl15 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control58()
            __ctrl.Add(__ctrl15)
            Dim __ctrl16 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control59()
            __ctrl.Add(__ctrl16)
            Dim __ctrl17 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control60()
            __ctrl.Add(__ctrl17)
            Dim __ctrl18 As Telerik.Web.UI.EditorSeparator = Me.__BuildControl__control61()
            __ctrl.Add(__ctrl18)
            Dim __ctrl19 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control62()
            __ctrl.Add(__ctrl19)
            Dim __ctrl20 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control63()
            __ctrl.Add(__ctrl20)
        End Sub

        ''' <summary>
        ''' Wraps the 20 tools above into one toolbar group.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control35() As Telerik.Web.UI.EditorToolGroup
            Dim __ctrl As Telerik.Web.UI.EditorToolGroup
            __ctrl = New Telerik.Web.UI.EditorToolGroup()
            Me.__BuildControl__control36(__ctrl.Tools)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Undo and Redo form the second toolbar group on their own.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control66() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "Undo"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control67() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "Redo"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control65(ByVal __ctrl As Telerik.Web.UI.EditorToolBaseCollection)
            Dim __ctrl1 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control66()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control67()
            __ctrl.Add(__ctrl2)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control64() As Telerik.Web.UI.EditorToolGroup
            Dim __ctrl As Telerik.Web.UI.EditorToolGroup
            __ctrl = New Telerik.Web.UI.EditorToolGroup()
            Me.__BuildControl__control65(__ctrl.Tools)
            Return __ctrl
        End Function

        ''' <summary>
        ''' The third group holds the block format, font name and font size selectors.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control70() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "FormatBlock"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control71() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "FontName"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control72() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "FontSize"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control69(ByVal __ctrl As Telerik.Web.UI.EditorToolBaseCollection)
            Dim __ctrl1 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control70()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control71()
            __ctrl.Add(__ctrl2)
            Dim __ctrl3 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control72()
            __ctrl.Add(__ctrl3)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control68() As Telerik.Web.UI.EditorToolGroup
            Dim __ctrl As Telerik.Web.UI.EditorToolGroup
            __ctrl = New Telerik.Web.UI.EditorToolGroup()
            Me.__BuildControl__control69(__ctrl.Tools)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Start of the fourth group: table and rule insertion, the image and document managers
        ''' configured above, and link tools.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control75() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "InsertTable"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control76() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "InsertHorizontalRule"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control77() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "ImageManager"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control78() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "DocumentManager"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control79() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "LinkManager"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control80() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "Unlink"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control81() As Telerik.Web.UI.EditorSeparator
            Dim __ctrl As Telerik.Web.UI.EditorSeparator
            __ctrl = New Telerik.Web.UI.EditorSeparator()
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control82() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "Cut"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control83() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "Copy"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control84() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "Paste"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control85() As Telerik.Web.UI.EditorTool
            Dim __ctrl As Telerik.Web.UI.EditorTool
            __ctrl = New Telerik.Web.UI.EditorTool()
            __ctrl.Name = "PasteFromWord"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Adds 11 entries: six insert and link tools, one separator, and four clipboard tools
        ''' ending with PasteFromWord.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control74(ByVal __ctrl As Telerik.Web.UI.EditorToolBaseCollection)
            Dim __ctrl1 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control75()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control76()
            __ctrl.Add(__ctrl2)
            Dim __ctrl3 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control77()
            __ctrl.Add(__ctrl3)
            Dim __ctrl4 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control78()
            __ctrl.Add(__ctrl4)
            Dim __ctrl5 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control79()
            __ctrl.Add(__ctrl5)
            Dim __ctrl6 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control80()
            __ctrl.Add(__ctrl6)
            Dim __ctrl7 As Telerik.Web.UI.EditorSeparator = Me.__BuildControl__control81()
            __ctrl.Add(__ctrl7)
            Dim __ctrl8 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control82()
            __ctrl.Add(__ctrl8)
            Dim __ctrl9 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control83()
            __ctrl.Add(__ctrl9)
            Dim __ctrl10 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control84()
            __ctrl.Add(__ctrl10)
            Dim __ctrl11 As Telerik.Web.UI.EditorTool = Me.__BuildControl__control85()
            __ctrl.Add(__ctrl11)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control73() As Telerik.Web.UI.EditorToolGroup
            Dim __ctrl As Telerik.Web.UI.EditorToolGroup
            __ctrl = New Telerik.Web.UI.EditorToolGroup()
            Me.__BuildControl__control74(__ctrl.Tools)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Adds the four toolbar groups in the order they are shown: formatting, undo and redo,
        ''' fonts, insert and clipboard.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control34(ByVal __ctrl As Telerik.Web.UI.EditorToolGroupCollection)
            Dim __ctrl1 As Telerik.Web.UI.EditorToolGroup = Me.__BuildControl__control35()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As Telerik.Web.UI.EditorToolGroup = Me.__BuildControl__control64()
            __ctrl.Add(__ctrl2)
            Dim __ctrl3 As Telerik.Web.UI.EditorToolGroup = Me.__BuildControl__control68()
            __ctrl.Add(__ctrl3)
            Dim __ctrl4 As Telerik.Web.UI.EditorToolGroup = Me.__BuildControl__control73()
            __ctrl.Add(__ctrl4)
        End Sub

        ''' <summary>
        ''' HTML body editor built inside the HTML panel item template. No member is assigned, so
        ''' the editor can only be reached by searching the instantiated template for the ID
        ''' RadEditorHtmlBody.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control31() As Telerik.Web.UI.RadEditor
            Dim __ctrl As Telerik.Web.UI.RadEditor
            __ctrl = New Telerik.Web.UI.RadEditor()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadEditorHtmlBody"
            ' The editor is 100 percent wide and 250 px high, inside a panel bar that is 600 px
            ' wide and 315 px high.
            __ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
            __ctrl.Height = New System.Web.UI.WebControls.Unit(250.0R, System.Web.UI.WebControls.UnitType.Pixel)
            __ctrl.ContentAreaCssFile = "~/Interface/Base/Styles/EditorContentArea.css"
            ' Resizing is turned off, so the editor keeps its 250 px height within the fixed 315
            ' px panel bar.
            __ctrl.EnableResize = False
            ' The dialog configurations are assigned before the toolbar is filled; the
            ' ImageManager and DocumentManager tools in group four open these dialogs.
            Dim __ctrl1 As Telerik.Web.UI.ImageManagerDialogConfiguration = Me.__BuildControl__control32()
            __ctrl.ImageManager = __ctrl1
            Dim __ctrl2 As Telerik.Web.UI.FileManagerDialogConfiguration = Me.__BuildControl__control33()
            __ctrl.DocumentManager = __ctrl2
            Me.__BuildControl__control34(__ctrl.Tools)
            ' 10249 + 6089 = 16338, the start of the whitespace literal that follows the editor
            ' inside the template.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10249, 6089, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control86() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16338, 34, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Template method for the HTML item. It receives the container the template is
        ''' instantiated into and appends whitespace, the editor and whitespace, so the editor is
        ''' the middle child.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control29(ByVal __ctrl As System.Web.UI.Control)
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control30()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As Telerik.Web.UI.RadEditor = Me.__BuildControl__control31()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control86()
            __parser.AddParsedSubObject(__ctrl3)
        End Sub

        ''' <summary>
        ''' Inner panel item that hosts the HTML editor template. Its border is removed so the
        ''' editor sits flush inside the outer item.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control28() As Telerik.Web.UI.RadPanelItem
            Dim __ctrl As Telerik.Web.UI.RadPanelItem
            __ctrl = New Telerik.Web.UI.RadPanelItem()
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            ' The template is wrapped in a CompiledTemplateBuilder, so __BuildControl__control29
            ' runs each time the item instantiates its template and creates a fresh editor.
            __ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control29))
            __ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.None
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10122, 6318, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Puts the single inner item under the HTML Format item.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control27(ByVal __ctrl As Telerik.Web.UI.RadPanelItemCollection)
            Dim __ctrl1 As Telerik.Web.UI.RadPanelItem = Me.__BuildControl__control28()
            __ctrl.Add(__ctrl1)
        End Sub

        ''' <summary>
        ''' Top-level panel item titled HTML Format. Its tooltip states that leaving this template
        ''' blank sends plain text only, and that filling both lets the mail client choose.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control26() As Telerik.Web.UI.RadPanelItem
            Dim __ctrl As Telerik.Web.UI.RadPanelItem
            __ctrl = New Telerik.Web.UI.RadPanelItem()
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.None
            __ctrl.Text = "HTML Format"
            ' Only this item starts expanded; the Plain Text Format item starts collapsed.
            __ctrl.Expanded = True
            __ctrl.ToolTip = "Leave the HTML template blank to always send the email message in plain text. Enter both templates if you want the email client to determine which format to use."
            Me.__BuildControl__control27(__ctrl.Items)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9811, 6708, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control91() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                                    ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16925, 38, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Plain text body box inside the second template. Like the editor, it gets no member, so
        ''' code must locate it by the ID TextBoxTextBody.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control92() As SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl As SolneZa.SDK.Web.UI.TextBox
            __ctrl = New SolneZa.SDK.Web.UI.TextBox()
            __ctrl.TemplateControl = Me
            __ctrl.SkinID = "TextArea"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "TextBoxTextBody"
            ' Multi-line mode renders a textarea. It is fixed at 500 by 250 px, the same height as
            ' the HTML editor.
            __ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            __ctrl.Width = New System.Web.UI.WebControls.Unit(500.0R, System.Web.UI.WebControls.UnitType.Pixel)
            __ctrl.Height = New System.Web.UI.WebControls.Unit(250.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16963, 184, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control93() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17147, 34, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Template method for the plain text item. It appends whitespace, the text box and
        ''' whitespace, mirroring __BuildControl__control29.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control90(ByVal __ctrl As System.Web.UI.Control)
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control91()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.TextBox = Me.__BuildControl__control92()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control93()
            __parser.AddParsedSubObject(__ctrl3)
        End Sub

        ''' <summary>
        ''' Inner item for the plain text template, built the same way as the HTML one but with
        ''' __BuildControl__control90 as its template method.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control89() As Telerik.Web.UI.RadPanelItem
            Dim __ctrl As Telerik.Web.UI.RadPanelItem
            __ctrl = New Telerik.Web.UI.RadPanelItem()
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control90))
            __ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.None
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16836, 413, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control88(ByVal __ctrl As Telerik.Web.UI.RadPanelItemCollection)
            Dim __ctrl1 As Telerik.Web.UI.RadPanelItem = Me.__BuildControl__control89()
            __ctrl.Add(__ctrl1)
        End Sub

        ''' <summary>
        ''' Top-level Plain Text Format item. It is not marked Expanded, and its tooltip gives the
        ''' mirror rule: a blank text template means HTML only.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control87() As Telerik.Web.UI.RadPanelItem
            Dim __ctrl As Telerik.Web.UI.RadPanelItem
            __ctrl = New Telerik.Web.UI.RadPanelItem()
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.None
            __ctrl.Text = "Plain Text Format"
            __ctrl.ToolTip = "Leave the text template blank to always send the email message in HTML. Enter both templates if you want the email client to determine which format to use."
            Me.__BuildControl__control88(__ctrl.Items)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16541, 787, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Adds the two top-level items, HTML first and plain text second, which is their display
        ''' order in the panel bar.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control25(ByVal __ctrl As Telerik.Web.UI.RadPanelItemCollection)
            Dim __ctrl1 As Telerik.Web.UI.RadPanelItem = Me.__BuildControl__control26()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As Telerik.Web.UI.RadPanelItem = Me.__BuildControl__control87()
            __ctrl.Add(__ctrl2)
        End Sub

        ''' <summary>
        ''' Two-item panel bar holding the body templates. It is stored in RadPanelBarBodyTemplate
        ''' and is the last child of this control, at index 11.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadPanelBarBodyTemplate() As Telerik.Web.UI.RadPanelBar
            Dim __ctrl As Telerik.Web.UI.RadPanelBar
            __ctrl = New Telerik.Web.UI.RadPanelBar()
            Me.RadPanelBarBodyTemplate = __ctrl
            __ctrl.SkinID = "RadPanelBar"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadPanelBarBodyTemplate"
            __ctrl.Width = New System.Web.UI.WebControls.Unit(600.0R, System.Web.UI.WebControls.UnitType.Pixel)
            __ctrl.Height = New System.Web.UI.WebControls.Unit(315.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ' FullExpandedItem makes the expanded item fill the bar's fixed 315 px height, so the
            ' two formats share that space instead of stacking.
            __ctrl.ExpandMode = Telerik.Web.UI.PanelBarExpandMode.FullExpandedItem
            Me.__BuildControl__control25(__ctrl.Items)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9621, 7769, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Adds the 12 top-level children in a fixed order. __Render__control1 renders them by
        ''' position, 0 for the script block up to 11 for the panel bar, so inserting, removing or
        ''' reordering a child here shifts every index there.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_mailtemplate_ascx)
            Dim __ctrl1 As Telerik.Web.UI.RadScriptBlock = Me.__BuildControlRadScriptBlock1()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlTRTitle()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As SolneZa.SDK.Web.UI.PlaceHolder = Me.__BuildControlPlaceHolderMessageTo()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelInsertVariable()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As interface_base_usercontrols_objectselection_variables_ascx = Me.__BuildControlVariables1()
            __parser.AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As SolneZa.SDK.Web.UI.HyperLink = Me.__BuildControlHyperLinkInsertTemplate()
            __parser.AddParsedSubObject(__ctrl6)
            Dim __ctrl7 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelSubject()
            __parser.AddParsedSubObject(__ctrl7)
            Dim __ctrl8 As SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxSubject()
            __parser.AddParsedSubObject(__ctrl8)
            Dim __ctrl9 As SolneZa.SDK.Web.UI.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidatorSubject()
            __parser.AddParsedSubObject(__ctrl9)
            Dim __ctrl10 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelBody()
            __parser.AddParsedSubObject(__ctrl10)
            Dim __ctrl11 As SolneZa.SDK.Web.UI.HiddenField = Me.__BuildControlHiddenFieldCurrentLanguage()
            __parser.AddParsedSubObject(__ctrl11)
            Dim __ctrl12 As Telerik.Web.UI.RadPanelBar = Me.__BuildControlRadPanelBarBodyTemplate()
            __parser.AddParsedSubObject(__ctrl12)
            ' Once the delegate is set, this control's own rendering comes from
            ' __Render__control1, which writes the table markup between children. Children added
            ' to Controls later are not rendered unless that method is changed.
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__Render__control1))
        End Sub

        ''' <summary>
        ''' Renders the 12 children by index and writes the table row markup between them. The
        ''' children are fetched by position, not by ID, so this method and __BuildControlTree must
        ''' stay in step.
        ''' </summary>
        Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            ' Index 0 is the script block, so its client functions are written before any of the
            ' form fields they refer to.
            parameterContainer.Controls(0).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 2731, 5, True})
            __w.Write("   " & vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 2736, 27, False})
            ' The opening table tag is written only in design mode. At run time the rows are
            ' written without a surrounding table, so the hosting markup has to supply one.
            If Me.DesignMode Then
                ' Inside the branch, the span opened for the DesignMode test is closed before the
                ' table text span begins, and a new span is opened that the End after End If
                ' closes. Both paths therefore end with balanced Begin and End calls.
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 2763, 54, True})
                __w.Write(vbCrLf & "<table cellpadding=""0"" cellspacing=""0"" border=""0"">" & vbCrLf)
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 2817, 11, False})
            End If
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            ' Index 1 is the title row and index 2 the address placeholder; both render nothing
            ' while hidden.
            parameterContainer.Controls(1).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 3096, 2, True})
            __w.Write(vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(2).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 7956, 56, True})
            __w.Write(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(3).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 8163, 74, True})
            ' The value cell spans 3 columns, so name cell plus value cell gives the 4 columns of
            ' the address rows: 1 + 3 = 4.
            __w.Write(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"" colspan=""3"">" & vbCrLf & "            ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(4).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 8338, 14, True})
            __w.Write(vbCrLf & "            ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            ' Index 5 is the insert link, written in the same cell as the variable picker at index
            ' 4.
            parameterContainer.Controls(5).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 8477, 84, True})
            __w.Write(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(6).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 8703, 74, True})
            __w.Write(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"" colspan=""3"">" & vbCrLf & "            ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(7).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 8950, 37, True})
            __w.Write(vbCrLf & "            <div class=""Validator"">")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            ' Index 8 is the subject validator, wrapped in the same Validator div that the sender
            ' email validator uses.
            parameterContainer.Controls(8).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 9232, 92, True})
            ' The body name cell has the extra class Top, because the body cell beside it is much
            ' taller than a single line.
            __w.Write("</div>" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName Top"">" & vbCrLf & "            ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(9).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 9460, 74, True})
            __w.Write(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"" colspan=""3"">" & vbCrLf & "            ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            ' Index 10 is the hidden language field, written just before the panel bar in the body
            ' value cell.
            parameterContainer.Controls(10).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 9607, 14, True})
            __w.Write(vbCrLf & "            ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(11).RenderControl(__w)
            ' 9621 + 7769 = 17390, so this closing markup starts right where the panel bar's
            ' traced span ends.
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 17390, 28, True})
            __w.Write(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 17418, 27, False})
            ' Closes the design-time table opened above; the same design mode test is used, so the
            ' opening and closing tags are either both written or both skipped.
            If Me.DesignMode Then
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 17445, 12, True})
                __w.Write(vbCrLf & "</table>" & vbCrLf)
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplate.ascx", 17457, 12, False})
            End If
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
        End Sub

        ''' <summary>
        ''' Runs early in the control life cycle. It builds the whole child tree, so the named
        ''' members are already set by the time later stages or other code read them.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The resource pointer is set before the tree is built and well before rendering,
            ' because __RenderRadScriptBlock1 reads slices of it through WriteUTF8ResourceString.
            Me.SetStringResourcePointer(interface_base_usercontrols_mailtemplate_ascx.__stringResource, 0)
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
