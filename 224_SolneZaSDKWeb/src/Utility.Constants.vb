''' <summary>
''' Names, messages and script texts that <see cref="Utility"/> uses, read off their use there.
''' </summary>
Partial Public Class Utility

    ' Application settings (web.config appSettings), each "True" or "False".
    Private Const AjaxEnabled As String = "AjaxEnabled"
    Private Const AjaxCallBackEnabled As String = "AjaxCallBackEnabled"

    Private Const GetCurrentPageName_UnhandledType As String = "Utility methods only work in the website environment"
    Private Const ReplaceValues_S As String = "s"
    Private Const ReplaceValues_Key As String = "key"
    Private Const ReplaceValues_Script As String = "script"
    Private Const GetCookieValue_CookieName As String = "cookieName"
    Private Const SetCookieValue_CookieName As String = "cookieName"
    Private Const DeleteCookie_CookieName As String = "cookieName"
    Private Const AdminCenter_DemoRestricted As String = "This action is not available in demo mode."
    Private Const AdminCenter_Default_aspx As String = "~/Default.aspx"

    Private Const COMMON_QUESTION_MARK As String = "?"
    Private Const COMMON_SEMICOLON As String = ";"
    Private Const COMMON_TILDE_TILDE As String = "~"
    ' Wrapped around a query-string key in a format string, so "{{" gives the token "{key}".
    Private Const COMMON_SIGN_LEFT_CURLY_BRACE As String = "{{"
    Private Const COMMON_SIGN_RIGHT_CURLY_BRACE As String = "}}"
    Private Const SolneZa_ID As String = "SolneZa_"
    Private Const ScriptStartTag As String = JavascriptTagStart
    Private Const ScriptEndTagNl As String = JavascriptTagEnd & vbCrLf

    ' Site map: every page row, keyed by {PageId, ModuleId}.
    Private Const SiteMap_DataTable As String = "SELECT * FROM SitePages"
    Private Const SolneZa_TypeId As String = "PageId"
    Private Const SpeedPiece_Key As String = "ModuleId"

    ' Form field that RadAjax posts with the client id of the control that raised the request.
    Private Const ASP_NET_13 As String = "RadAJAXControlID"
    Private Const ASP_NET_07 As String = "Safari"
    Private Const ASP_NET_CoreFunctions As String = "/"
    Private Const APPLICATION_TRUST_LEVEL As String = "SolneZa.TrustLevel"

    ' ShowMessage: radalert(text, width, height, title, callback, image).
    Private Const MiscellaneousFunctions As String = "radalert('{1}', 330, 180, '{0}', null, '{2}');"
    Private Const COMMON_SCRIPT_JAVASCRIPT_SHOWMESSAGE_BK As String = ApplicationAddLoadScriptOnceFormat
    Private Const SolneZa_Showmessage As String = "SolneZa_ShowMessage"
    Private Const AppCenter_Helper_Icons_information_png As String = "~/App_Themes/MVC/Images/ControlPanel/Other/Information.png"

    Private Const Cache_Control As String = "Cache-Control"
    Private Const Cache_MaxAge0 As String = "max-age=0"
    Private Const Cache_NoCache As String = "no-cache"

    ' Redirect: pages that keep their own url, and the rewriting of WebForms urls for the MVC theme.
    Private Const COMMON_LOGIN_PAGE As String = "Login.aspx"
    Private Const COMMON_LOGOFF_PAGE As String = "Logout.aspx"
    Private Const COMMON_ERROR_PAGE As String = "ErrorHandler"
    Private Const PASSWORD_PAGE As String = "ResetPassword.aspx"
    Private Const COMMON_INSTALL_PAGE As String = "Install"
    Private Const LANGUAGE_PAGE As String = "Language.aspx"
    Private Const CP_PAPER_PAGE As String = "Paper.aspx"
    Private Const COMMON_SIGN_UP_PAGE As String = "SignUp.aspx"
    Private Const FORGOT_PASSWORD_PAGE As String = "ForgotPassword.aspx"
    Private Const LOGIN_FOR_THE_LOG_IN_PAGE As String = "Login"
    Private Const THEMESMVC As String = "~/Mvc/"
    Private Const COMMON_FORWARD_SLASH_THEMESV3 As String = "/ThemesV3"
    Private Const MASTERPAGE_BLANK_MASTER_PAGE As String = "Blank.master"
    Private Const SPEED_PIECE_EXPLICIT_PROFILE_PICTURE As String = "ProfilePicture"
    Private Const SSO_BASE_PATH As String = "~/SSO/"
    Private Const SSO_PATH_SEARCH As String = "SSO/"
    Private Const SSO_PATH_REPLACE As String = "SSO/"
    Private Const ASP_NET_QUESTION_RE_ASP As String = ".aspx?"
    Private Const ASP_NET_QUESTION_ASP_NET_RE As String = "?"
    Private Const ASP_NET_AMPERSAND_AMP As String = "&amp;"
    Private Const ASP_NET_AMPERSAND_RE_ASPX As String = "&"
    Private Const ASP_NET_EQUAL_EQ As String = "%3d"
    Private Const ASP_NET_EQUAL_RE_ASPX As String = "="
    Private Const ASP_NET_AT_AT As String = "%40"
    Private Const ASP_NET_AT_RE_PASSWORD_TBK As String = "@"
    Private Const ASP_NET_HASH_EMAIL_TBK As String = "%23"
    Private Const ASP_NET_HASH_RE_TBK As String = "#"
    Private Const APPCENTER_DEV_BLANK_WWW As String = "//"
    ' AJAX redirect responses: "{length}|pageRedirect||{url}|".
    Private Const COMMON_TILDE_TBK As String = "{0}|pageRedirect||{1}|"
    Private Const COMMON_SOLNEZA_RDT As String = "solnezaRedirect|"

    ' NoRedirect: pages never redirected to (log-in, log-off, error).
    Private Shared ReadOnly ASP_NET_31 As New RedirectPage(COMMON_LOGIN_PAGE)
    Private Shared ReadOnly ASP_NET_30 As New RedirectPage(COMMON_LOGOFF_PAGE)
    Private Shared ReadOnly ASP_NET_20 As New RedirectPage(COMMON_ERROR_PAGE)

    Private NotInheritable Class RedirectPage
        Public ReadOnly vbPredefined As String

        Public Sub New(ByVal name As String)
            vbPredefined = name
        End Sub
    End Class

End Class

''' <summary>
''' Keys of the per-request page variables (<see cref="Utility.PageLoadVariables"/>) and page
''' view-state variables.
''' </summary>
Friend NotInheritable Class PageVariables
    Public Const PageTitle As String = "PageTitle"
    Public Const PageExecuted As String = "PageExecuted"
    Public Const ParentPage As String = "ParentPage"
End Class

''' <summary>
''' Texts for escaping strings placed in JavaScript (<see cref="Utility.EscapeJavaScriptString"/>).
''' </summary>
Friend NotInheritable Class ConstantScripting
    Public Const Null As String = ControlChars.NullChar
    Public Const BackSlashChar As String = "\"
    Public Const Apostrophe As String = "'"
    Public Const Quote As String = """"
    Public Const BackSlashCharN As String = "\n"
    Public Const RNChar As String = ControlChars.Lf
    Public Const BackSlashCharNull As String = BackSlashChar & Null
    Public Const BackSlashApostrophe As String = BackSlashChar & Apostrophe
    Public Const BackSlashQuote As String = BackSlashChar & Quote
    Public Const BackSlashPlusBackSlash As String = BackSlashChar & BackSlashChar
    Public Const BackSlashPlusApostrophe As String = BackSlashApostrophe
    Public Const BackSlashPlusQuote As String = BackSlashQuote
End Class
