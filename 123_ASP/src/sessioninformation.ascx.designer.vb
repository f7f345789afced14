Option Strict On
Option Explicit On

Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class interface_base_usercontrols_sessioninformation_ascx
    Inherits Global.Web.Base.SessionInformation

    Private Shared __initialized As Boolean

    Private Shared __PageInspector_SetTraceDataMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/SessionInformation.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile,Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''SupportAutoEvents property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return false
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected Shadows ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance,global_asax)
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 240, 6, True})
        Return __ctrl
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As Global.System.Reflection.MethodInfo
        Dim helperType As Global.System.Type = Global.System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        End If
        Return Nothing
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 408, 10, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            <div>" & vbCrLf & "                <div class=""RowSpacer""></div>" & vbCrLf & "                <div class=""Row"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 485, 123, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelLoggedInAs() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelLoggedInAs = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelLoggedInAs"
        __ctrl.Text = "Logged As:"
        __ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 608, 130, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <span class=""Value"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 738, 42, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelUserid() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelUserid = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelUserid"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 780, 85, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("</span>" & vbCrLf & "                </div>" & vbCrLf & "                <div class=""Row"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 865, 88, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelLoggedInFrom() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelLoggedInFrom = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.EnableViewState = False
        __ctrl.ID = "LabelLoggedInFrom"
        __ctrl.Text = "Logged From:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 953, 134, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <span class=""Value"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1087, 42, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelLoggedInFromIP() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelLoggedInFromIP = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelLoggedInFromIP"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1129, 93, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control8() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("</span>" & vbCrLf & "                </div>" & vbCrLf & "                <div class=""Row"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1222, 88, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelLastLogin() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelLastLogin = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.EnableViewState = False
        __ctrl.ID = "LabelLastLogin"
        __ctrl.Text = "Last Login:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1310, 130, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control9() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <span class=""Value"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1440, 42, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelLastLoginDate() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelLastLoginDate = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelLastLoginDate"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1482, 92, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control10() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("</span>" & vbCrLf & "                </div>" & vbCrLf & vbCrLf & "                <div class=""RowCentered"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1574, 98, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control11() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1762, 6, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlHyperLinkMyDetails() As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.HyperLink = New Global.SolneZa.SDK.Web.UI.HyperLink()
        Me.HyperLinkMyDetails = __ctrl
        __ctrl.SkinID = "HyperLinkCommand"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.EnableViewState = False
        __ctrl.ID = "HyperLinkMyDetails"
        __ctrl.NavigateUrl = "~/Interface/Base/EditMyDetails.aspx"
        __ctrl.Text = "[ My Profile ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1768, 206, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPlaceHolderEditOwnDetailsLink() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.PlaceHolder = New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderEditOwnDetailsLink = __ctrl
        __ctrl.ID = "PlaceHolderEditOwnDetailsLink"
        __ctrl.Visible = False
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control11())
        __parser.AddParsedSubObject(Me.__BuildControlHyperLinkMyDetails())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1672, 327, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2111, 6, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control13() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("[ Change Password ]")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2295, 19, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLinkButtonChangePassword() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonChangePassword = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.EnableViewState = False
        __ctrl.ID = "LinkButtonChangePassword"
        __ctrl.CommandName = "ChangePassword"
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control13())
        RemoveHandler __ctrl.Click, AddressOf Me.ProcessPasswordLinkCommand
        AddHandler __ctrl.Click, AddressOf Me.ProcessPasswordLinkCommand
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2117, 221, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control14() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2338, 6, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPlaceHolderChangePasswordLink() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.PlaceHolder = New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderChangePasswordLink = __ctrl
        __ctrl.ID = "PlaceHolderChangePasswordLink"
        __ctrl.Visible = False
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control12())
        __parser.AddParsedSubObject(Me.__BuildControlLinkButtonChangePassword())
        __parser.AddParsedSubObject(Me.__BuildControl__control14())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2021, 348, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control15() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div class=""RowSpacer""></div>" & vbCrLf & "            </div>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2369, 101, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPlaceHolderSessionInfo() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.PlaceHolder = New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderSessionInfo = __ctrl
        __ctrl.ID = "PlaceHolderSessionInfo"
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control4())
        __parser.AddParsedSubObject(Me.__BuildControlLabelLoggedInAs())
        __parser.AddParsedSubObject(Me.__BuildControl__control5())
        __parser.AddParsedSubObject(Me.__BuildControlLabelUserid())
        __parser.AddParsedSubObject(Me.__BuildControl__control6())
        __parser.AddParsedSubObject(Me.__BuildControlLabelLoggedInFrom())
        __parser.AddParsedSubObject(Me.__BuildControl__control7())
        __parser.AddParsedSubObject(Me.__BuildControlLabelLoggedInFromIP())
        __parser.AddParsedSubObject(Me.__BuildControl__control8())
        __parser.AddParsedSubObject(Me.__BuildControlLabelLastLogin())
        __parser.AddParsedSubObject(Me.__BuildControl__control9())
        __parser.AddParsedSubObject(Me.__BuildControlLabelLastLoginDate())
        __parser.AddParsedSubObject(Me.__BuildControl__control10())
        __parser.AddParsedSubObject(Me.__BuildControlPlaceHolderEditOwnDetailsLink())
        __parser.AddParsedSubObject(Me.__BuildControlPlaceHolderChangePasswordLink())
        __parser.AddParsedSubObject(Me.__BuildControl__control15())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 418, 2077, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control16() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2495, 10, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control17() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            <div>" & vbCrLf & "                <div class=""RowSpacer""></div>" & vbCrLf & "                <div class=""Row"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2591, 123, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelCurrentPassword() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCurrentPassword = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.EnableViewState = False
        __ctrl.ID = "LabelCurrentPassword"
        __ctrl.Text = "Current:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2714, 133, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control18() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <span>")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2847, 28, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxCurrentPassword() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCurrentPassword = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCurrentPassword"
        __ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.Password
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2875, 121, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control19() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("</span>" & vbCrLf & "                </div>" & vbCrLf & "                <div class=""Row"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2996, 88, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelNewPassword() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelNewPassword = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.EnableViewState = False
        __ctrl.ID = "LabelNewPassword"
        __ctrl.Text = "New:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3084, 125, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control20() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <span>")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3209, 28, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxNewPassword() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxNewPassword = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxNewPassword"
        __ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.Password
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3237, 117, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control21() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("</span>" & vbCrLf & "                </div>" & vbCrLf & "                <div class=""Row"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3354, 88, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelVerifyNewPassword() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelVerifyNewPassword = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.EnableViewState = False
        __ctrl.ID = "LabelVerifyNewPassword"
        __ctrl.Text = "Verify:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3442, 134, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control22() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <span>")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3576, 28, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxVerifyNewPassword() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxVerifyNewPassword = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxVerifyNewPassword"
        __ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.Password
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3604, 123, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control23() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("</span>" & vbCrLf & "                </div>" & vbCrLf & "                <div class=""RowSpacer""></div>" & vbCrLf & "                <div class=""RowCentered"">" & vbCrLf & "                    &nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3727, 149, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control24() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("[ Cancel ]")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4066, 10, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLinkButtonCancelChangePassword() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonCancelChangePassword = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.EnableViewState = False
        __ctrl.ID = "LinkButtonCancelChangePassword"
        __ctrl.CommandName = "CancelChangePassword"
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control24())
        RemoveHandler __ctrl.Click, AddressOf Me.ProcessPasswordLinkCommand
        AddHandler __ctrl.Click, AddressOf Me.ProcessPasswordLinkCommand
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3876, 224, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control25() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    &nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4100, 28, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control26() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("[ Apply ]")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4316, 9, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLinkButtonApplyPasswordChange() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonApplyPasswordChange = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.EnableViewState = False
        __ctrl.ID = "LinkButtonApplyPasswordChange"
        __ctrl.CommandName = "ApplyPasswordChange"
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control26())
        RemoveHandler __ctrl.Click, AddressOf Me.ProcessPasswordLinkCommand
        AddHandler __ctrl.Click, AddressOf Me.ProcessPasswordLinkCommand
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4128, 221, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control27() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("&nbsp;" & vbCrLf & "                </div>" & vbCrLf & "                <div class=""RowSpacer""></div>" & vbCrLf & "            </div>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4349, 107, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPlaceHolderChangePassword() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.PlaceHolder = New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderChangePassword = __ctrl
        __ctrl.ID = "PlaceHolderChangePassword"
        __ctrl.Visible = False
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control17())
        __parser.AddParsedSubObject(Me.__BuildControlLabelCurrentPassword())
        __parser.AddParsedSubObject(Me.__BuildControl__control18())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxCurrentPassword())
        __parser.AddParsedSubObject(Me.__BuildControl__control19())
        __parser.AddParsedSubObject(Me.__BuildControlLabelNewPassword())
        __parser.AddParsedSubObject(Me.__BuildControl__control20())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxNewPassword())
        __parser.AddParsedSubObject(Me.__BuildControl__control21())
        __parser.AddParsedSubObject(Me.__BuildControlLabelVerifyNewPassword())
        __parser.AddParsedSubObject(Me.__BuildControl__control22())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxVerifyNewPassword())
        __parser.AddParsedSubObject(Me.__BuildControl__control23())
        __parser.AddParsedSubObject(Me.__BuildControlLinkButtonCancelChangePassword())
        __parser.AddParsedSubObject(Me.__BuildControl__control25())
        __parser.AddParsedSubObject(Me.__BuildControlLinkButtonApplyPasswordChange())
        __parser.AddParsedSubObject(Me.__BuildControl__control27())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2505, 1976, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control28() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4481, 10, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control29() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            <div>" & vbCrLf & "                <div class=""RowSpacer""></div>" & vbCrLf & "                <div class=""RowCentered"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4570, 131, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlMessage1() As Global.SolneZa.SDK.Web.UI.Message
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Message = New Global.SolneZa.SDK.Web.UI.Message()
        Me.Message1 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "Message1"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4701, 51, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control30() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div class=""RowCentered"">" & vbCrLf & "                    &nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4752, 95, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control31() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("[ OK ]")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5028, 6, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLinkButtonPasswordChangedOK() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonPasswordChangedOK = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.EnableViewState = False
        __ctrl.ID = "LinkButtonPasswordChangedOK"
        __ctrl.CommandName = "ChangePassword"
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control31())
        RemoveHandler __ctrl.Click, AddressOf Me.ProcessPasswordLinkCommand
        AddHandler __ctrl.Click, AddressOf Me.ProcessPasswordLinkCommand
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4847, 211, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control32() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("[ OK ]")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5219, 6, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLinkButtonPasswordErrorOK() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonPasswordErrorOK = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonPasswordErrorOK"
        __ctrl.CommandName = "CancelChangePassword"
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control32())
        RemoveHandler __ctrl.Click, AddressOf Me.ProcessPasswordLinkCommand
        AddHandler __ctrl.Click, AddressOf Me.ProcessPasswordLinkCommand
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5058, 191, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control33() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("&nbsp;" & vbCrLf & "                </div>" & vbCrLf & "                <div class=""RowSpacer""></div>" & vbCrLf & "            </div>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5249, 107, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPlaceHolderMessage() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.PlaceHolder = New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderMessage = __ctrl
        __ctrl.ID = "PlaceHolderMessage"
        __ctrl.Visible = False
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control29())
        __parser.AddParsedSubObject(Me.__BuildControlMessage1())
        __parser.AddParsedSubObject(Me.__BuildControl__control30())
        __parser.AddParsedSubObject(Me.__BuildControlLinkButtonPasswordChangedOK())
        __parser.AddParsedSubObject(Me.__BuildControlLinkButtonPasswordErrorOK())
        __parser.AddParsedSubObject(Me.__BuildControl__control33())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4491, 890, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control34() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5381, 6, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlXmlHttpPanel1() As Global.SolneZa.SDK.Web.UI.XmlHttpPanel
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.XmlHttpPanel = New Global.SolneZa.SDK.Web.UI.XmlHttpPanel()
        Me.XmlHttpPanel1 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "XmlHttpPanel1"
        __ctrl.EnableClientScriptEvaluation = True
        __ctrl.OnClientResponseEnded = "SolneZa.LayoutManager.hidePageLoadingCover"
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control3())
        __parser.AddParsedSubObject(Me.__BuildControlPlaceHolderSessionInfo())
        __parser.AddParsedSubObject(Me.__BuildControl__control16())
        __parser.AddParsedSubObject(Me.__BuildControlPlaceHolderChangePassword())
        __parser.AddParsedSubObject(Me.__BuildControl__control28())
        __parser.AddParsedSubObject(Me.__BuildControlPlaceHolderMessage())
        __parser.AddParsedSubObject(Me.__BuildControl__control34())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 246, 5167, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control35() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5413, 2, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadAjaxPanelSessionInfo() As Global.Telerik.Web.UI.RadAjaxPanel
        Dim __ctrl As Global.Telerik.Web.UI.RadAjaxPanel = New Global.Telerik.Web.UI.RadAjaxPanel()
        Me.RadAjaxPanelSessionInfo = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadAjaxPanelSessionInfo"
        __ctrl.EnableAJAX = True
        __ctrl.CssClass = "SessionInfo"
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control2())
        __parser.AddParsedSubObject(Me.__BuildControlXmlHttpPanel1())
        __parser.AddParsedSubObject(Me.__BuildControl__control35())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 133, 5305, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control36() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf &
            "<script type=""text/javascript"">" & vbCrLf &
            "    Type.registerNamespace('SolneZa');" & vbCrLf &
            "    Type.registerNamespace('SolneZa.SessionInformation');" & vbCrLf &
            vbCrLf &
            "    SolneZa.SessionInformation.Password = function(XmlHttpPanel, TextBoxCurrentPassword, TextBoxNewPassword, TextBoxVerifyNewPassword, LinkButton) {" & vbCrLf &
            "        var _XmlHttpPanel = XmlHttpPanel;" & vbCrLf &
            "        var _TextBoxCurrentPassword = TextBoxCurrentPassword;" & vbCrLf &
            "        var _TextBoxNewPassword = TextBoxNewPassword;" & vbCrLf &
            "        var _TextBoxVerifyNewPassword = TextBoxVerifyNewPassword;" & vbCrLf &
            "        var _LinkButton = LinkButton;" & vbCrLf &
            vbCrLf &
            "        function Cancel() {" & vbCrLf &
            "            SolneZa.LayoutManager.showPageLoadingCover($get(_XmlHttpPanel));" & vbCrLf &
            "            $find(_XmlHttpPanel).set_value(""Cancel"");" & vbCrLf &
            "        }" & vbCrLf &
            vbCrLf &
            "        function Change() {" & vbCrLf &
            "            SolneZa.LayoutManager.showPageLoadingCover($get(_XmlHttpPanel));" & vbCrLf &
            "            $find(_XmlHttpPanel).set_value(""Change"");" & vbCrLf &
            "        }" & vbCrLf &
            vbCrLf &
            "        function Apply() {" & vbCrLf &
            "            if (!DisableOnSubmit($get(_LinkButton), null)) {" & vbCrLf &
            "                return;" & vbCrLf &
            "            }" & vbCrLf &
            "            var values = new Object();" & vbCrLf &
            "            values[""Action""] = ""Apply"";" & vbCrLf &
            "            if (typeof _Servers !== ""undefined"") values[""Servers""] = $find(_Servers).get_value();" & vbCrLf &
            "            values[""TextBoxCurrentPassword""] = $get(_TextBoxCurrentPassword).value;" & vbCrLf &
            "            values[""TextBoxNewPassword""] = $get(_TextBoxNewPassword).value;" & vbCrLf &
            "            values[""TextBoxVerifyNewPassword""] = $get(_TextBoxVerifyNewPassword).value;" & vbCrLf &
            vbCrLf &
            vbCrLf &
            "            var serialized = Sys.Serialization.JavaScriptSerializer.serialize(values);" & vbCrLf &
            "            SolneZa.LayoutManager.showPageLoadingCover($get(_XmlHttpPanel));" & vbCrLf &
            "            $find(_XmlHttpPanel).set_value(serialized);" & vbCrLf &
            "        }" & vbCrLf &
            vbCrLf &
            "        return {" & vbCrLf &
            "            Change: Change," & vbCrLf &
            "            Cancel: Cancel," & vbCrLf &
            "            Apply: Apply" & vbCrLf &
            "        }" & vbCrLf &
            "    };" & vbCrLf &
            "</script>")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5438, 1799, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_sessioninformation_ascx)
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControlRadAjaxPanelSessionInfo())
        __parser.AddParsedSubObject(Me.__BuildControl__control36())
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
