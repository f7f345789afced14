' Builds, in code, the fixed control tree of the mass-email form: a titled panel holding a tab
' toolbar, a message-type drop-down, sender name and address boxes with an address check, four
' option check boxes and two numeric send-rate boxes, all laid out in one HTML table.
' FrameworkInitialize starts the build through __BuildControlTree, which adds one panel produced
' by __BuildControlPanelContainer. That method calls each small builder in page order and appends
' the result, so call order is render order. Each builder stores its control in a member inherited
' from the base form class, so that class can reach it later. It also reports the control to an
' optional tracing helper, which does nothing when that helper cannot be loaded.
Namespace ASP

    ''' <summary>
    ''' Every control member assigned below (TabToolBar1, DropDownListEmailType, TextBoxFromEmail
    ''' and so on) has no declaration in this class, so it comes from the inherited MassEmail1.
    ''' Renaming a member there means renaming the matching assignment here.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class interface_base_usercontrols_massemail_ascx
        Inherits Global.Web.Base.MassEmail1

        ''' <summary>
        ''' Shared by all instances of the control. The constructor sets it to True on the first
        ''' construction and never resets it; nothing else in this class reads it.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Resolved once, when the class is first used, and then shared by every instance. When the
        ''' helper type cannot be found it stays Nothing, and each later trace call does nothing.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            ' ASP.NET resolves "~/"-relative URLs inside this control against this path. Keep it
            ' in step with the real location of the markup file if that file moves.
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/MassEmail.ascx"
            ' Only the first construction in the application domain takes this branch; every later
            ' instance sees True and skips it.
            If (__initialized = False) Then
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Casts the request's profile to the default profile type. If the site uses another
        ''' profile class, the cast fails at run time with InvalidCastException.
        ''' </summary>
        Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False stops ASP.NET from wiring handlers by name such as Page_Load. Any event
        ''' handler for this control has to be attached explicitly, with Handles or AddHandler.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Typed access to the running application object. It only succeeds while the application
        ''' class is global_asax, otherwise the cast throws.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
            ' The array is handed unchanged to the tracing helper. Its contents are not used
            ' anywhere else in this class, and the call is a no-op when the helper is absent.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 285, 13, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Looks up a public method on the tracing helper type by name. The result is Nothing when
        ''' the type or the method is missing, so callers must test for Nothing before invoking it.
        ''' </summary>
        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As Global.System.Reflection.MethodInfo
            Dim helperMethod As Global.System.Reflection.MethodInfo
            ' The two False arguments make Type.GetType return Nothing instead of throwing when
            ' the assembly cannot be loaded, and they keep the type-name match case-sensitive. A
            ' page therefore still renders on a machine without the helper.
            Dim helperType As Global.System.Type = Global.System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                helperMethod = helperType.GetMethod(helperName)
            Else
                helperMethod = Nothing
            End If
            Return helperMethod
        End Function

        ''' <summary>
        ''' Central gate for all trace calls in this class. The shared MethodInfo is invoked with no
        ''' target because it is static, and each builder's array is its argument list. An exception
        ''' thrown inside the helper would come back wrapped in TargetInvocationException.
        ''' </summary>
        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
            Dim __ctrl As interface_base_usercontrols_tabtoolbar_ascx
            __ctrl = New interface_base_usercontrols_tabtoolbar_ascx()
            Me.TabToolBar1 = __ctrl
            ' A user control created with New has not yet built its own children.
            ' InitializeAsUserControl, given the hosting page, runs that setup so the toolbar is
            ' complete before it is added to the tree.
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "TabToolBar1"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 298, 50, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf & "    <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 348, 285, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelEmailType() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
            __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelEmailType = __ctrl
            __ctrl.SkinID = "Label"
            ' SkinID must be set before ApplyStyleSheetSkin, since the skin is chosen by that ID.
            ' Properties set after this call, such as Text, take precedence over values from the
            ' skin. The other skinned builders below keep the same order.
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelEmailType"
            __ctrl.Text = "Type:"
            ' The caption is the same constant on every request, so there is nothing worth writing
            ' to view state.
            __ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 633, 124, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 757, 74, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control6() As Global.System.Web.UI.WebControls.ListItem
            Dim __ctrl As Global.System.Web.UI.WebControls.ListItem
            __ctrl = New Global.System.Web.UI.WebControls.ListItem()
            __ctrl.Value = ""
            __ctrl.Text = ""
            __ctrl.Selected = True
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control7() As Global.System.Web.UI.WebControls.ListItem
            Dim __ctrl As Global.System.Web.UI.WebControls.ListItem
            __ctrl = New Global.System.Web.UI.WebControls.ListItem()
            __ctrl.Value = "user"
            __ctrl.Text = "Users"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control8() As Global.System.Web.UI.WebControls.ListItem
            Dim __ctrl As Global.System.Web.UI.WebControls.ListItem
            __ctrl = New Global.System.Web.UI.WebControls.ListItem()
            __ctrl.Value = "service"
            __ctrl.Text = "Game/Voice Services"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control9() As Global.System.Web.UI.WebControls.ListItem
            Dim __ctrl As Global.System.Web.UI.WebControls.ListItem
            __ctrl = New Global.System.Web.UI.WebControls.ListItem()
            __ctrl.Value = "teamspeak"
            __ctrl.Text = "Teamspeak"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control5(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
            Dim __ctrl1 As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control6()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control7()
            __ctrl.Add(__ctrl2)
            Dim __ctrl3 As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control8()
            __ctrl.Add(__ctrl3)
            Dim __ctrl4 As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control9()
            __ctrl.Add(__ctrl4)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlDropDownListEmailType() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList
            __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListEmailType = __ctrl
            __ctrl.SkinID = "DropDownList"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "DropDownListEmailType"
            __ctrl.ToolTip = "Select the type of message to send."
            ' A change of selection posts the page back at once rather than waiting for a button.
            ' DropDownList defaults to CausesValidation False, so that postback does not run the
            ' "MailTemplate" address check.
            __ctrl.AutoPostBack = True
            Me.__BuildControl__control5(__ctrl.Items)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 831, 540, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control10() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1371, 44, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlPlaceHolderMailer() As Global.SolneZa.SDK.Web.UI.PlaceHolder
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.PlaceHolder
            __ctrl = New Global.SolneZa.SDK.Web.UI.PlaceHolder()
            Me.PlaceHolderMailer = __ctrl
            __ctrl.ID = "PlaceHolderMailer"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1415, 87, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control11() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1502, 68, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelFromName() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
            __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelFromName = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelFromName"
            __ctrl.EnableViewState = False
            __ctrl.Text = "From:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1570, 144, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control12() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1714, 74, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxFromName() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
            __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxFromName = __ctrl
            __ctrl.SkinID = "TextBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "TextBoxFromName"
            __ctrl.ToolTip = "The name shown in the 'from' mail header. Leave blank to use the default value."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1788, 184, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control13() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1972, 18, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxFromEmail() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
            __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxFromEmail = __ctrl
            __ctrl.SkinID = "TextBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "TextBoxFromEmail"
            __ctrl.ToolTip = "The email shown in the 'from' mail header. Leave blank to use the default value."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1990, 186, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control14() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                <div class=""Validator"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2176, 41, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRegularExpressionValidatorFromEmailValid() As Global.SolneZa.SDK.Web.UI.RegularExpressionValidator
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.RegularExpressionValidator
            __ctrl = New Global.SolneZa.SDK.Web.UI.RegularExpressionValidator()
            Me.RegularExpressionValidatorFromEmailValid = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RegularExpressionValidatorFromEmailValid"
            ' Dynamic display takes no layout space until the check fails, so the row does not
            ' grow while the address is valid or empty.
            __ctrl.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
            __ctrl.ErrorMessage = "The e-mail address is not valid."
            __ctrl.ValidationExpression = "^[\w\.\-]+@[a-zA-Z0-9\-\+]+(\.[a-zA-Z0-9\-]{1,})*(\.[a-zA-Z]{2,4}){1,2}$"
            ' Resolved by ID inside the same naming container, so renaming the text box's ID
            ' without changing this string breaks validation at run time.
            __ctrl.ControlToValidate = "TextBoxFromEmail"
            ' Runs only for postbacks or Page.Validate calls that use the "MailTemplate" group. A
            ' button without this group does not trigger the check.
            __ctrl.ValidationGroup = "MailTemplate"
            ' On failure in the browser, focus moves to the address box so the user can correct
            ' it.
            __ctrl.SetFocusOnError = True
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2217, 354, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control15() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl("</div>" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2571, 50, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlPlaceHolderMailTemplate() As Global.SolneZa.SDK.Web.UI.PlaceHolder
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.PlaceHolder
            __ctrl = New Global.SolneZa.SDK.Web.UI.PlaceHolder()
            Me.PlaceHolderMailTemplate = __ctrl
            __ctrl.ID = "PlaceHolderMailTemplate"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2621, 93, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control16() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2714, 124, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlCheckBoxOnePerUser() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
            __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxOnePerUser = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxOnePerUser"
            __ctrl.Text = "One message per user"
            __ctrl.ToolTip = "If checked, the user will only receive one email and notification even if he has more than one service that meets the specified criteria."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2838, 256, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control17() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3094, 158, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlCheckBoxSendSubUsers() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
            __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxSendSubUsers = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxSendSubUsers"
            __ctrl.Text = "Send copy to sub users"
            __ctrl.ToolTip = "If checked, a copy of the email is also sent to sub users."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3252, 181, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control18() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3433, 158, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlCheckBoxForceView() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
            __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxForceView = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxForceView"
            __ctrl.Text = "Force user to view the message"
            __ctrl.ToolTip = "If checked, the user must view the message before he can continue using the control panel."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3591, 218, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control19() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3809, 158, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlCheckBoxDisableEmail() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
            __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxDisableEmail = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxDisableEmail"
            __ctrl.Text = "Don't send emails"
            __ctrl.ToolTip = "If checked, the message will be added to the user's notifications in the control panel. The message will not be sent to the user's email account."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3967, 263, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control20() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4230, 102, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelSendDelay() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
            __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelSendDelay = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelSendDelay"
            __ctrl.Text = "Send:"
            __ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4332, 124, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control21() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4456, 74, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlNumericTextBoxMaxBlock() As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
            __ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
            Me.NumericTextBoxMaxBlock = __ctrl
            __ctrl.SkinID = "NumericTextBoxUInt"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "NumericTextBoxMaxBlock"
            ' Default 25, stored as a nullable Double. Code that reads Value may meet Nothing if
            ' the box is cleared, and needs a conversion to obtain a whole count.
            __ctrl.Value = New Global.System.Nullable(Of Double)(25.0R)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4530, 137, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control22() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
            ' Only whitespace, keeping a space between the number and "emails every".
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4667, 18, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelEmails() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
            __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelEmails = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelEmails"
            __ctrl.Text = "emails every"
            __ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4685, 128, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control23() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4813, 18, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlNumericTextBoxEmailBlockDelay() As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
            __ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
            Me.NumericTextBoxEmailBlockDelay = __ctrl
            __ctrl.SkinID = "NumericTextBoxUInt"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "NumericTextBoxEmailBlockDelay"
            ' Default 30. Together with the first box this reads as 25 emails every 30 seconds, so
            ' at most 50 in a minute at these values.
            __ctrl.Value = New Global.System.Nullable(Of Double)(30.0R)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4831, 144, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control24() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4975, 18, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelSeconds() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
            __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelSeconds = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelSeconds"
            __ctrl.Text = "seconds"
            __ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4993, 124, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control25() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "</div>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5117, 167, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Panel
            __ctrl = New Global.SolneZa.SDK.Web.UI.Panel()
            Me.PanelContainer = __ctrl
            __ctrl.SkinID = "Panel"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "PanelContainer"
            ' A property of the panel type used here; it is set before any child is added.
            __ctrl.IsHeaderContainer = True
            Dim __ctrl1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control2()
            ' AddParsedSubObject is the parser hook a control uses to accept children. Here it
            ' places each piece in the panel's child collection in call order.
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As interface_base_usercontrols_tabtoolbar_ascx = Me.__BuildControlTabToolBar1()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control3()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelEmailType()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control4()
            __parser.AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As Global.SolneZa.SDK.Web.UI.DropDownList = Me.__BuildControlDropDownListEmailType()
            __parser.AddParsedSubObject(__ctrl6)
            Dim __ctrl7 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control10()
            __parser.AddParsedSubObject(__ctrl7)
            Dim __ctrl8 As Global.SolneZa.SDK.Web.UI.PlaceHolder = Me.__BuildControlPlaceHolderMailer()
            __parser.AddParsedSubObject(__ctrl8)
            Dim __ctrl9 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control11()
            __parser.AddParsedSubObject(__ctrl9)
            Dim __ctrl10 As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelFromName()
            __parser.AddParsedSubObject(__ctrl10)
            Dim __ctrl11 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control12()
            __parser.AddParsedSubObject(__ctrl11)
            Dim __ctrl12 As Global.SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxFromName()
            __parser.AddParsedSubObject(__ctrl12)
            Dim __ctrl13 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control13()
            __parser.AddParsedSubObject(__ctrl13)
            Dim __ctrl14 As Global.SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxFromEmail()
            __parser.AddParsedSubObject(__ctrl14)
            Dim __ctrl15 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control14()
            __parser.AddParsedSubObject(__ctrl15)
            Dim __ctrl16 As Global.SolneZa.SDK.Web.UI.RegularExpressionValidator = Me.__BuildControlRegularExpressionValidatorFromEmailValid()
            __parser.AddParsedSubObject(__ctrl16)
            Dim __ctrl17 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control15()
            __parser.AddParsedSubObject(__ctrl17)
            Dim __ctrl18 As Global.SolneZa.SDK.Web.UI.PlaceHolder = Me.__BuildControlPlaceHolderMailTemplate()
            __parser.AddParsedSubObject(__ctrl18)
            Dim __ctrl19 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control16()
            __parser.AddParsedSubObject(__ctrl19)
            Dim __ctrl20 As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxOnePerUser()
            __parser.AddParsedSubObject(__ctrl20)
            Dim __ctrl21 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control17()
            __parser.AddParsedSubObject(__ctrl21)
            Dim __ctrl22 As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxSendSubUsers()
            __parser.AddParsedSubObject(__ctrl22)
            Dim __ctrl23 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control18()
            __parser.AddParsedSubObject(__ctrl23)
            Dim __ctrl24 As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxForceView()
            __parser.AddParsedSubObject(__ctrl24)
            Dim __ctrl25 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control19()
            __parser.AddParsedSubObject(__ctrl25)
            Dim __ctrl26 As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxDisableEmail()
            __parser.AddParsedSubObject(__ctrl26)
            Dim __ctrl27 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control20()
            __parser.AddParsedSubObject(__ctrl27)
            Dim __ctrl28 As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelSendDelay()
            __parser.AddParsedSubObject(__ctrl28)
            Dim __ctrl29 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control21()
            __parser.AddParsedSubObject(__ctrl29)
            Dim __ctrl30 As Global.SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxMaxBlock()
            __parser.AddParsedSubObject(__ctrl30)
            Dim __ctrl31 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control22()
            __parser.AddParsedSubObject(__ctrl31)
            Dim __ctrl32 As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelEmails()
            __parser.AddParsedSubObject(__ctrl32)
            Dim __ctrl33 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control23()
            __parser.AddParsedSubObject(__ctrl33)
            Dim __ctrl34 As Global.SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxEmailBlockDelay()
            __parser.AddParsedSubObject(__ctrl34)
            Dim __ctrl35 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control24()
            __parser.AddParsedSubObject(__ctrl35)
            Dim __ctrl36 As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelSeconds()
            __parser.AddParsedSubObject(__ctrl36)
            Dim __ctrl37 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control25()
            __parser.AddParsedSubObject(__ctrl37)
            ' Reports the panel only after all its children are attached.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 192, 5111, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_massemail_ascx)
            Dim __ctrl1 As Global.SolneZa.SDK.Web.UI.Panel = Me.__BuildControlPanelContainer()
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            ' The base call runs first so its framework setup is in place before the tree is
            ' attached.
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
        End Sub

    End Class

End Namespace
