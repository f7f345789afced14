Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/Login.ascx, built from its markup (060): the
    ''' login form of the Login master page.
    ''' </summary>
    Public Class interface_base_usercontrols_login_ascx
        Inherits Global.Web.Base.Login1

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/Login.ascx"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_login_ascx)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<script>" & vbCrLf & "    if (window.top && window.top.SolneZa && window.top.SolneZa.Ajax && window.top.SolneZa.Ajax.ShowUrlDialog) {" & vbCrLf & "        document.body.innerHTML = """";" & vbCrLf & "        window.top.location.href = """ & ResolveUrl(IIf(Request.Path.ToLower.StartsWith("/aspx/"), "~/../Login", "~/")) & """;" & vbCrLf & "    }" & vbCrLf & "</script>"))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & ""))
            parser.AddParsedSubObject(Me.__BuildControlPanelLogin())
        End Sub

        ''' <summary>The markup's AutoEventWireup="false": Page_Load runs through its Handles clause only.</summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelLoginTitle() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelLoginTitle = ctrl
            ctrl.SkinID = "TableHeaderLabel"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelLoginTitle"
            ctrl.Text = "Control Panel Login"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelUserId() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelUserId = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelUserId"
            ctrl.Text = "Username:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxUserId() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxUserId = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxUserId"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelPassword() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelPassword = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelPassword"
            ctrl.Text = "Password:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxPassword() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxPassword = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxPassword"
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelLanguage() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelLanguage = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelLanguage"
            ctrl.Text = "Language:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListLanguages() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListLanguages = ctrl
            ctrl.SkinID = "DropDownList"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "DropDownListLanguages"
            ctrl.DataValueField = "LanguageId"
            ctrl.DataTextField = "Name"
            ctrl.AutoPostBack = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelTheme() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelTheme = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelTheme"
            ctrl.Text = "Theme:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListTheme() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListTheme = ctrl
            ctrl.SkinID = "DropDownList"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "DropDownListTheme"
            ctrl.AutoPostBack = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxRememberMe() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxRememberMe = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxRememberMe"
            ctrl.Text = "Remember Me"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPlaceHolderBuiltInCaptchaImage() As Global.SolneZa.SDK.Web.UI.PlaceHolder
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
            Me.PlaceHolderBuiltInCaptchaImage = ctrl
            ctrl.ID = "PlaceHolderBuiltInCaptchaImage"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelBuiltInCaptchaCode() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelBuiltInCaptchaCode = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelBuiltInCaptchaCode"
            ctrl.Text = "Code:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxBuiltInCaptchaCode() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxBuiltInCaptchaCode = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxBuiltInCaptchaCode"
            ctrl.Attributes("autocomplete") = "off"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPlaceHolderBuiltInCaptcha() As Global.SolneZa.SDK.Web.UI.PlaceHolder
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
            Me.PlaceHolderBuiltInCaptcha = ctrl
            ctrl.ID = "PlaceHolderBuiltInCaptcha"
            ctrl.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName""></td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                "))
            parser.AddParsedSubObject(Me.__BuildControlPlaceHolderBuiltInCaptchaImage())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                "))
            parser.AddParsedSubObject(Me.__BuildControlLabelBuiltInCaptchaCode())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                "))
            parser.AddParsedSubObject(Me.__BuildControlTextBoxBuiltInCaptchaCode())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & ""))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPlaceHolderReCaptcha() As Global.SolneZa.SDK.Web.UI.PlaceHolder
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
            Me.PlaceHolderReCaptcha = ctrl
            ctrl.ID = "PlaceHolderReCaptcha"
            ctrl.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td colspan=""2"" class=""Centered"">" & vbCrLf & "                                <script src='https://www.google.com/recaptcha/api.js'></script>" & vbCrLf & "                                "))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<div id=""recaptcha"" class=""g-recaptcha"" style=""display:inline-block;"" data-sitekey=""""></div>"))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & ""))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlButtonLogin() As Global.SolneZa.SDK.Web.UI.Button
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Button()
            Me.ButtonLogin = ctrl
            ctrl.SkinID = "NormalButton"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "ButtonLogin"
            ctrl.DefaultButton = True
            ctrl.Text = "Login"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlMessage1() As Global.SolneZa.SDK.Web.UI.Message
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Message()
            Me.Message1 = ctrl
            ctrl.ID = "Message1"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                                "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelJavascriptRequired() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelJavascriptRequired = ctrl
            ctrl.ID = "LabelJavascriptRequired"
            ctrl.CssClass = "SolneZa_ErrorLabel"
            ctrl.Text = "JavaScript is disabled on your browser. Please, enable JavaScript and refresh this page."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHyperLinkPasswordRecovery() As Global.SolneZa.SDK.Web.UI.HyperLink
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.HyperLink()
            Me.HyperLinkPasswordRecovery = ctrl
            ctrl.SkinID = "HyperLinkCommand"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "HyperLinkPasswordRecovery"
            ctrl.NavigateUrl = "~/Interface/Base/PasswordRecovery.aspx"
            ctrl.Text = "[ Forgot your password? ]"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelLogin() As Global.SolneZa.SDK.Web.UI.Panel
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
            Me.PanelLogin = ctrl
            ctrl.ID = "PanelLogin"
            ctrl.CssClass = "SolneZa_LoginContainer"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "        <table border=""0"" width=""350"" cellpadding=""0"" cellspacing=""0"" align=""center"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""HeaderPanelLeft""></td>" & vbCrLf & "                <td class=""HeaderPanel"">"))
            parser.AddParsedSubObject(Me.__BuildControlLabelLoginTitle())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                <td class=""HeaderPanelRight""></td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""3"">" & vbCrLf & "                    <table border=""0"" cellpadding=""0"" width=""100%"" cellspacing=""0"" class=""Table LoginTable"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"" />" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"" />" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"" />" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                "))
            parser.AddParsedSubObject(Me.__BuildControlLabelUserId())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                "))
            parser.AddParsedSubObject(Me.__BuildControlTextBoxUserId())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"" />" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                "))
            parser.AddParsedSubObject(Me.__BuildControlLabelPassword())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                "))
            parser.AddParsedSubObject(Me.__BuildControlTextBoxPassword())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"" />" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                "))
            parser.AddParsedSubObject(Me.__BuildControlLabelLanguage())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                "))
            parser.AddParsedSubObject(Me.__BuildControlDropDownListLanguages())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr id=""TRAboveThemes"" runat=""server"">" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"" />" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr id=""TRThemes"" runat=""server"">" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                "))
            parser.AddParsedSubObject(Me.__BuildControlLabelTheme())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                "))
            parser.AddParsedSubObject(Me.__BuildControlDropDownListTheme())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"" />" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                "))
            parser.AddParsedSubObject(Me.__BuildControlCheckBoxRememberMe())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & ""))
            parser.AddParsedSubObject(Me.__BuildControlPlaceHolderBuiltInCaptcha())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & ""))
            parser.AddParsedSubObject(Me.__BuildControlPlaceHolderReCaptcha())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"" />" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td colspan=""2"" class=""Centered"">" & vbCrLf & "                                <div class=""has_js"">"))
            parser.AddParsedSubObject(Me.__BuildControlButtonLogin())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</div>" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"" />" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td colspan=""2"" class=""Centered"">" & vbCrLf & "                                "))
            parser.AddParsedSubObject(Me.__BuildControlMessage1())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                                <div class=""no_js"">"))
            parser.AddParsedSubObject(Me.__BuildControlLabelJavascriptRequired())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</div>" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"" />" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td colspan=""2"" class=""Centered"">" & vbCrLf & "                                "))
            parser.AddParsedSubObject(Me.__BuildControlHyperLinkPasswordRecovery())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"" />" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"" />" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"" />" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "" & vbCrLf & "        </table>" & vbCrLf & "    "))
            Return ctrl
        End Function
    End Class
End Namespace
