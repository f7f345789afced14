' Builds the fixed layout of a form for downloading a game to a server: a game list, a server
' selector, a hidden block of Steam login fields and a closing note. FrameworkInitialize calls
' BuildControlTree, which adds literal HTML fragments and server controls to this control in
' markup order. Each Build function creates one control, stores it in its matching field, applies
' the page theme skin and sets its fixed properties. The literals open and close table rows and
' cells between the controls, so the order of AddParsedSubObject calls decides the rendered HTML.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_usercontrols_processsteamgamedownloader_ascx
        Inherits Global.Web.GameHosting.ProcessSteamGameDownloader

        ''' <summary>
        ''' Shared across all instances and set to True on the first construction; the constructor
        ''' is the only place here that reads it.
        ''' </summary>
        Private Shared initialized As Boolean

        Public Sub New()
            ' Ties each instance to its .ascx location, which ASP.NET uses as the control's
            ' virtual path when resolving app-relative URLs.
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ProcessSteamGameDownloader.ascx"
            If Not initialized Then
                initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Casts the request's profile to DefaultProfile, so it throws InvalidCastException if
        ''' another profile type is configured, and needs a live HttpContext.
        ''' </summary>
        Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False stops ASP.NET from wiring methods such as Page_Load by name, so
        ''' lifecycle handlers must be attached explicitly, for example with Handles.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Casts the running HttpApplication to the global_asax type and throws
        ''' InvalidCastException if the application object is of any other type.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
            End Get
        End Property

        Private Function BuildLiteralGameRowStart() As Global.System.Web.UI.LiteralControl
            ' Starts the game row and its label cell; no fragment emits a table element, so the
            ' rows form valid markup only inside a table placed around this control.
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">")
            Return literal
        End Function

        Private Function BuildControlLabelGame() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelGame = label
            label.SkinID = "Label"
            ' SkinID must already be set when ApplyStyleSheetSkin runs, because the theme skin is
            ' looked up by that ID.
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelGame"
            label.Text = "Game:"
            ' The text is set to the same value on every request, so keeping it in view state
            ' would only add to page size.
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildLiteralGameValueStart() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        ")
            Return literal
        End Function

        Private Function BuildControlDropDownListGame() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim dropDownList As New Global.SolneZa.SDK.Web.UI.DropDownList()
            DropDownListGame = dropDownList
            dropDownList.SkinID = "DropDownList"
            dropDownList.ApplyStyleSheetSkin(Me.Page)
            dropDownList.ID = "DropDownListGame"
            ' Posts the page back as soon as the selected game changes, instead of waiting for
            ' another submit.
            dropDownList.AutoPostBack = True
            ' Item text and value come from the NameWithOperatingSystem and GameId properties of
            ' each bound item; binding fails if the data source items lack them.
            dropDownList.DataTextField = "NameWithOperatingSystem"
            dropDownList.DataValueField = "GameId"
            Return dropDownList
        End Function

        Private Function BuildLiteralServerRowStart() As Global.System.Web.UI.LiteralControl
            ' Closes the game value cell and row, then opens the server row and its label cell.
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">")
            Return literal
        End Function

        Private Function BuildControlLabelServer() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelServer = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelServer"
            label.Text = "Server:"
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildLiteralServerValueStart() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        ")
            Return literal
        End Function

        Private Function BuildControlServers1() As interface_base_usercontrols_objectselection_servers_ascx
            Dim servers As New interface_base_usercontrols_objectselection_servers_ascx()
            Servers1 = servers
            ' The selector is created with New instead of LoadControl, so InitializeAsUserControl
            ' is needed to attach it to the page and let it build its own child controls.
            servers.InitializeAsUserControl(Me.Page)
            servers.ID = "Servers1"
            servers.AutoDataBind = False
            servers.ToolTip = "Select the server where the game will be downloaded."
            Return servers
        End Function

        Private Function BuildLiteralServerRowEnd() As Global.System.Web.UI.LiteralControl
            ' Closes the server row completely before the placeholder, so the Steam block can be
            ' shown or hidden without leaving a row half open.
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf)
            Return literal
        End Function

        Private Function BuildLiteralSteamUserRowStart() As Global.System.Web.UI.LiteralControl
            ' Opens a new row because the server row was already closed by the fragment before the
            ' placeholder.
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">" & vbCrLf & "        ")
            Return literal
        End Function

        Private Function BuildControlLabelSteamUser() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelSteamUser = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelSteamUser"
            label.EnableViewState = False
            label.Text = "Steam User:"
            Return label
        End Function

        Private Function BuildLiteralSteamUserValueStart() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        ")
            Return literal
        End Function

        Private Function BuildControlTextBoxSteamUser() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxSteamUser = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxSteamUser"
            textBox.ToolTip = "The account used to log in to Steam."
            Return textBox
        End Function

        Private Function BuildLiteralSteamPasswordRowStart() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">" & vbCrLf & "        ")
            Return literal
        End Function

        Private Function BuildControlLabelSteamPassword() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelSteamPassword = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelSteamPassword"
            label.EnableViewState = False
            label.Text = "Steam Password:"
            Return label
        End Function

        Private Function BuildLiteralSteamPasswordValueStart() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        ")
            Return literal
        End Function

        Private Function BuildControlTextBoxSteamPassword() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxSteamPassword = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxSteamPassword"
            ' Renders an HTML password input; ASP.NET does not write a password box's value back
            ' into the page, so the field comes back empty after each postback.
            textBox.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.Password
            textBox.ToolTip = "The password used to log in to Steam."
            Return textBox
        End Function

        Private Function BuildLiteralSteamGuardRowStart() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">" & vbCrLf & "        ")
            Return literal
        End Function

        Private Function BuildControlLabelSteamGuardCode() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelSteamGuardCode = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelSteamGuardCode"
            label.EnableViewState = False
            label.Text = "Steam Guard Code:"
            Return label
        End Function

        Private Function BuildLiteralSteamGuardValueStart() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        ")
            Return literal
        End Function

        Private Function BuildControlTextBoxSteamGuardCode() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxSteamGuardCode = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxSteamGuardCode"
            textBox.ToolTip = "The steam guard code (if required)."
            Return textBox
        End Function

        Private Function BuildLiteralSpace() As Global.System.Web.UI.LiteralControl
            ' Adds a space between the guard code box and the request link.
            Dim literal As New Global.System.Web.UI.LiteralControl("&nbsp;")
            Return literal
        End Function

        Private Function BuildControlLinkButtonRequestSteamGuardCode() As Global.SolneZa.SDK.Web.UI.LinkButton
            Dim linkButton As New Global.SolneZa.SDK.Web.UI.LinkButton()
            LinkButtonRequestSteamGuardCode = linkButton
            linkButton.SkinID = "LinkButton"
            linkButton.ApplyStyleSheetSkin(Me.Page)
            linkButton.ID = "LinkButtonRequestSteamGuardCode"
            linkButton.Text = "[ Request Code ]"
            ' Starts hidden, so the link renders only after other code sets Visible to True.
            linkButton.Visible = False
            linkButton.ToolTip = "If you have Steam Guard enabled, click this link and check your e-mail for your access code. (you only need to do this once per server)"
            linkButton.ConfirmMessage = "If steamcmd is not updated this may take a while."
            Return linkButton
        End Function

        Private Function BuildLiteralSteamGuardRowEnd() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf)
            Return literal
        End Function

        Private Function BuildControlPlaceHolderSteamLogin() As Global.SolneZa.SDK.Web.UI.PlaceHolder
            Dim placeHolder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
            PlaceHolderSteamLogin = placeHolder
            placeHolder.ID = "PlaceHolderSteamLogin"
            ' While Visible is False none of the placeholder's children render at all; its content
            ' starts with an opening row and ends with a closing row, so the table stays balanced
            ' either way.
            placeHolder.Visible = False
            ' Going through IParserAccessor adds the children the same way the page parser adds
            ' parsed markup, so they become the placeholder's child controls in this order.
            Dim parser As Global.System.Web.UI.IParserAccessor = placeHolder
            ' These fragments and controls form three rows, user, password and guard code, with
            ' the request link sharing the last value cell.
            parser.AddParsedSubObject(BuildLiteralSteamUserRowStart())
            parser.AddParsedSubObject(BuildControlLabelSteamUser())
            parser.AddParsedSubObject(BuildLiteralSteamUserValueStart())
            parser.AddParsedSubObject(BuildControlTextBoxSteamUser())
            parser.AddParsedSubObject(BuildLiteralSteamPasswordRowStart())
            parser.AddParsedSubObject(BuildControlLabelSteamPassword())
            parser.AddParsedSubObject(BuildLiteralSteamPasswordValueStart())
            parser.AddParsedSubObject(BuildControlTextBoxSteamPassword())
            parser.AddParsedSubObject(BuildLiteralSteamGuardRowStart())
            parser.AddParsedSubObject(BuildControlLabelSteamGuardCode())
            parser.AddParsedSubObject(BuildLiteralSteamGuardValueStart())
            parser.AddParsedSubObject(BuildControlTextBoxSteamGuardCode())
            parser.AddParsedSubObject(BuildLiteralSpace())
            parser.AddParsedSubObject(BuildControlLinkButtonRequestSteamGuardCode())
            parser.AddParsedSubObject(BuildLiteralSteamGuardRowEnd())
            Return placeHolder
        End Function

        Private Function BuildLiteralInformationRowStart() As Global.System.Web.UI.LiteralControl
            ' The cell spans both columns of the label and value rows above, so the note is
            ' centred across the whole form.
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "<tr>" & vbCrLf & "    <td colspan=""2"" align=""center"">" & vbCrLf & "        ")
            Return literal
        End Function

        Private Function BuildControlLabelInformation() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelInformation = label
            ' No SkinID is set here, so any skin applied is the theme's default one for this
            ' control type, and the CssClass set below comes from this code rather than from a
            ' named skin.
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelInformation"
            label.CssClass = "LabelOff"
            label.Text = "If the game files already exist they will be updated"
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildLiteralInformationRowEnd() As Global.System.Web.UI.LiteralControl
            ' Closes the last row without a trailing line break, so the control's output ends on
            ' the closing row tag.
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>")
            Return literal
        End Function

        ''' <summary>
        ''' Adds the top-level children in markup order: the game row, the server row, the Steam
        ''' placeholder and the information row; moving one call moves its HTML and can break row
        ''' nesting.
        ''' </summary>
        Private Sub BuildControlTree(ByVal control As interface_gamehosting_usercontrols_processsteamgamedownloader_ascx)
            Dim parser As Global.System.Web.UI.IParserAccessor = control
            parser.AddParsedSubObject(BuildLiteralGameRowStart())
            parser.AddParsedSubObject(BuildControlLabelGame())
            parser.AddParsedSubObject(BuildLiteralGameValueStart())
            parser.AddParsedSubObject(BuildControlDropDownListGame())
            parser.AddParsedSubObject(BuildLiteralServerRowStart())
            parser.AddParsedSubObject(BuildControlLabelServer())
            parser.AddParsedSubObject(BuildLiteralServerValueStart())
            parser.AddParsedSubObject(BuildControlServers1())
            parser.AddParsedSubObject(BuildLiteralServerRowEnd())
            parser.AddParsedSubObject(BuildControlPlaceHolderSteamLogin())
            parser.AddParsedSubObject(BuildLiteralInformationRowStart())
            parser.AddParsedSubObject(BuildControlLabelInformation())
            parser.AddParsedSubObject(BuildLiteralInformationRowEnd())
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            ' FrameworkInitialize runs before the Init events and before view state loads, so
            ' building the tree here makes every field and child control exist before any
            ' lifecycle code or postback data reaches it.
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
