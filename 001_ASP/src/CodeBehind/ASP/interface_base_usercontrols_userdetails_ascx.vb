Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/UserDetails.ascx (absent from the source),
    ''' built from its markup (152): the tab strip and tool bar, the user information page (owner,
    ''' name, type, role, password, status, billing, API key, demo mode, last login, record
    ''' information) and the profile page (name, address, phones, e-mails, time zone).
    ''' </summary>
    Public Class interface_base_usercontrols_userdetails_ascx
        Inherits Global.Web.Base.UserDetails

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/UserDetails.ascx"
        End Sub

        Private Shared Function NewLabel(id As String, text As String) As Global.SolneZa.SDK.Web.UI.Label
            Return New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = id, .Text = text, .EnableViewState = text.Length = 0}
        End Function

        Private Shared Function NewTextBoxLabel(id As String, maxLength As Integer) As Global.SolneZa.SDK.Web.UI.TextBoxLabel
            Return New Global.SolneZa.SDK.Web.UI.TextBoxLabel() With {.ID = id, .LabelSkinID = "Label", .TextBoxSkinID = "TextBox", .MaxLength = maxLength}
        End Function

        Private Shared Function NewRequired(id As String, target As String, message As String) As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
            Return New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator() With {.ID = id, .Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic, .ControlToValidate = target, .ValidationGroup = "User", .ErrorMessage = message, .SetFocusOnError = True}
        End Function

        Private Shared Function NewEmailValidator(id As String, target As String) As Global.SolneZa.SDK.Web.UI.RegularExpressionValidator
            Return New Global.SolneZa.SDK.Web.UI.RegularExpressionValidator() With {.ID = id, .Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic, .ErrorMessage = "The e-mail address is not valid.",
                .ValidationExpression = "^[\w\.\-\+]+@[a-zA-Z0-9\-]+(\.[a-zA-Z0-9\-]{1,})*(\.[a-zA-Z]{2,10}){1,2}$", .ControlToValidate = target, .ValidationGroup = "User", .SetFocusOnError = True}
        End Function

        ''' <summary>A row of a name cell and a value cell; a validator goes into a Validator div.</summary>
        Private Shared Function NewRow(id As String, name As Control, ParamArray values As Control()) As HtmlTableRow
            Dim row As New HtmlTableRow()
            If id IsNot Nothing Then row.ID = id
            Dim nameCell As New HtmlTableCell()
            nameCell.Attributes("class") = "FieldName"
            If name IsNot Nothing Then nameCell.Controls.Add(name)
            Dim valueCell As New HtmlTableCell()
            valueCell.Attributes("class") = "FieldValue"
            For Each value As Control In values
                If TypeOf value Is System.Web.UI.WebControls.BaseValidator Then
                    valueCell.Controls.Add(New LiteralControl("<div class=""Validator"">"))
                    valueCell.Controls.Add(value)
                    valueCell.Controls.Add(New LiteralControl("</div>"))
                Else
                    valueCell.Controls.Add(value)
                End If
            Next
            row.Cells.Add(nameCell)
            row.Cells.Add(valueCell)
            Return row
        End Function

        Private Shared Function NewPanel(id As String, ParamArray children As Control()) As Global.SolneZa.SDK.Web.UI.Panel
            Dim panel As New Global.SolneZa.SDK.Web.UI.Panel() With {.ID = id}
            For Each child As Control In children
                CType(panel, IParserAccessor).AddParsedSubObject(child)
            Next
            Return panel
        End Function

        Private Shared Sub AddTable(view As Telerik.Web.UI.RadPageView, ParamArray rows As Control())
            Dim parser As IParserAccessor = view
            parser.AddParsedSubObject(New LiteralControl("<table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table""><tr><td class=""SolneZa_VerticalSpacer"" colspan=""2""></td></tr>"))
            For Each row As Control In rows
                parser.AddParsedSubObject(row)
            Next
            parser.AddParsedSubObject(New LiteralControl("<tr><td class=""SolneZa_VerticalSpacer"" colspan=""2""></td></tr></table>"))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.DynamicTabsType = "UserDetails"
            Me.DynamicTabsTabStrip = "RadTabStripUserDetails"
            RadAjaxManager1 = New Global.Telerik.Web.UI.RadAjaxManagerProxy() With {.ID = "RadAjaxManager1"}
            PanelContainer = New Global.SolneZa.SDK.Web.UI.Panel() With {.SkinID = "Panel", .ID = "PanelContainer", .IsHeaderContainer = True}
            RadTabStripUserDetails = New Global.Telerik.Web.UI.RadTabStrip() With {.SkinID = "RadTabStrip", .ID = "RadTabStripUserDetails", .MultiPageID = "RadMultiPageUserDetails", .SelectedIndex = 0}
            TabUserInfo = New Global.Telerik.Web.UI.RadTab() With {.ID = "TabUserInfo", .Text = "User Information", .PageViewID = "PageViewUserInformation"}
            TabProfile = New Global.Telerik.Web.UI.RadTab() With {.ID = "TabProfile", .Text = "Profile", .PageViewID = "PageViewProfile"}
            RadTabStripUserDetails.Tabs.Add(TabUserInfo)
            RadTabStripUserDetails.Tabs.Add(TabProfile)
            TabProfile.Selected = True
            Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
            TabToolBar1 = toolBar
            toolBar.InitializeAsUserControl(Me.Page)
            toolBar.ID = "TabToolBar1"
            RadMultiPageUserDetails = New Global.Telerik.Web.UI.RadMultiPage() With {.SkinID = "RadMultiPage", .ID = "RadMultiPageUserDetails", .SelectedIndex = 1}
            PageViewUserInformation = New Global.Telerik.Web.UI.RadPageView() With {.ID = "PageViewUserInformation", .SkinID = "RadPageView"}
            PageViewProfile = New Global.Telerik.Web.UI.RadPageView() With {.ID = "PageViewProfile", .SkinID = "RadPageView"}

            LabelOwnerIdDisplay = New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelOwnerIdDisplay", .SkinID = "Label", .Visible = False}
            HyperLinkOwnerIdDisplay = New Global.SolneZa.SDK.Web.UI.HyperLink() With {.ID = "HyperLinkOwnerIdDisplay", .SkinID = "HyperLink", .Visible = False, .ToolTip = "The id of this user's parent. The parent user has full control over its children."}
            PanelOwnerId = NewPanel("PanelOwnerId", LabelOwnerIdDisplay, HyperLinkOwnerIdDisplay)
            TextBoxLabelUserName = NewTextBoxLabel("TextBoxLabelUserName", 25)
            TextBoxLabelUserName.EnableTheming = False
            TextBoxLabelUserName.ToolTip = "The id used to identify the user.  Should consist of alfanumerical characters only."
            RequiredFieldValidatorUserName = NewRequired("RequiredFieldValidatorUserName", "TextBoxLabelUserName", String.Empty)
            DropDownListUserType = New Global.SolneZa.SDK.Web.UI.DropDownList() With {.ID = "DropDownListUserType", .SkinID = "DropDownList", .AutoPostBack = True, .EnumType = "SolneZa.SDK.Resources.Objects.UserType", .EnumAssembly = "SolneZa.SDK",
                .ToolTip = "Users can be administrators, sub administrators and users depending on the parent's permissions."}
            LabelUserTypeDisplay = New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelUserTypeDisplay", .SkinID = "Label", .Visible = False, .ToolTip = DropDownListUserType.ToolTip}
            PanelUserType = NewPanel("PanelUserType", DropDownListUserType, LabelUserTypeDisplay)
            DropDownListRole = New Global.SolneZa.SDK.Web.UI.DropDownList() With {.ID = "DropDownListRole", .SkinID = "DropDownList", .ToolTip = "The role determines what the user has access to. The roles shown depend on the user type selected."}
            RequiredFieldValidatorDropDownListRole = NewRequired("RequiredFieldValidatorDropDownListRole", "DropDownListRole", "The role is required.")
            TextBoxPassword = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxPassword", .SkinID = "TextBox", .TextMode = System.Web.UI.WebControls.TextBoxMode.Password, .MaxLength = 50,
                .ToolTip = "The password used to login in to the control panel and to the integrated FTP server."}
            RequiredFieldValidatorPassword = NewRequired("RequiredFieldValidatorPassword", "TextBoxPassword", String.Empty)
            DropDownListStatus = New Global.SolneZa.SDK.Web.UI.DropDownList() With {.ID = "DropDownListStatus", .SkinID = "DropDownList", .EnumType = "SolneZa.SDK.Resources.Objects.UserStatus", .EnumAssembly = "SolneZa.SDK",
                .ToolTip = "Suspended users can't log in to the control panel or integrated FTP server."}
            TextBoxBillingId = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxBillingId", .SkinID = "TextBox", .MaxLength = 200, .ToolTip = "The user's id in your billing software."}
            DropDownListBillingStatus = New Global.SolneZa.SDK.Web.UI.DropDownList() With {.ID = "DropDownListBillingStatus", .SkinID = "DropDownList", .EnumType = "SolneZa.SDK.Resources.Objects.BillingStatus", .EnumAssembly = "SolneZa.SDK",
                .ToolTip = "The user's status in your billing software."}
            TextBoxApiKey = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxApiKey", .SkinID = "TextBox", .ReadOnly = True, .TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine,
                .ToolTip = "Key used to login to the REST API. <b>Make a backup of your key. This is the only time it will be displayed.</b>"}
            TextBoxApiKey.Attributes("onfocus") = "this.select();"
            LinkButtonGenerate = New Global.SolneZa.SDK.Web.UI.LinkButton() With {.ID = "LinkButtonGenerate", .SkinID = "LinkButton", .Text = "[ Generate ]"}
            LinkButtonClear = New Global.SolneZa.SDK.Web.UI.LinkButton() With {.ID = "LinkButtonClear", .SkinID = "LinkButton", .Text = "[ Disable ]"}
            CheckBoxDemoMode = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxDemoMode", .SkinID = "CheckBox", .Text = "Demo mode", .ToolTip = "Enable demo mode for this user."}
            LabelLastLoginDisplay = New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelLastLoginDisplay", .SkinID = "Label", .Visible = False, .ToolTip = "The last time this user logged in to the control panel."}
            PanelLastLogin = NewPanel("PanelLastLogin", LabelLastLoginDisplay)
            Dim record As New interface_base_usercontrols_recordinformation_ascx()
            RecordInformation1 = record
            record.InitializeAsUserControl(Me.Page)
            record.ID = "RecordInformation1"

            TRParentUser = NewRow("TRParentUser", NewLabel("LabelOwnerId", "Parent User:"), PanelOwnerId)
            TRUserType = NewRow("TRUserType", NewLabel("LabelUserType", "User Type:"), PanelUserType)
            TRRole = NewRow("TRRole", NewLabel("LabelRole", "Role:"), DropDownListRole, RequiredFieldValidatorDropDownListRole)
            TRBillingId = NewRow("TRBillingId", NewLabel("LabelBillingId", "Billing Id:"), TextBoxBillingId)
            TRBillingStatus = NewRow("TRBillingStatus", NewLabel("LabelBillingStatus", "Billing Status:"), DropDownListBillingStatus)
            TRApiKey = NewRow("TRApiKey", NewLabel("LabelApiKey", "API Key:"), TextBoxApiKey, New LiteralControl(" "), LinkButtonGenerate, New LiteralControl(" "), LinkButtonClear)
            TRApiKey.Visible = False
            TRDemoMode = NewRow("TRDemoMode", Nothing, CheckBoxDemoMode)
            AddTable(PageViewUserInformation, TRParentUser,
                     NewRow(Nothing, NewLabel("LabelUserName", "User Name:"), TextBoxLabelUserName, RequiredFieldValidatorUserName),
                     TRUserType, TRRole,
                     NewRow(Nothing, NewLabel("LabelPassword", "Password:"), TextBoxPassword, RequiredFieldValidatorPassword),
                     NewRow(Nothing, NewLabel("LabelStatus", "Status:"), DropDownListStatus),
                     TRBillingId, TRBillingStatus, TRApiKey, TRDemoMode,
                     NewRow(Nothing, NewLabel("LabelLastLogin", "Last Login:"), PanelLastLogin),
                     record)
            PageViewUserInformation.Selected = True

            TextBoxFirstName = NewTextBoxLabel("TextBoxFirstName", 100)
            TextBoxLastName = NewTextBoxLabel("TextBoxLastName", 100)
            TextBoxAddress1 = NewTextBoxLabel("TextBoxAddress1", 255)
            TextBoxAddress2 = NewTextBoxLabel("TextBoxAddress2", 255)
            TextBoxAddress3 = NewTextBoxLabel("TextBoxAddress3", 255)
            TextBoxCity = NewTextBoxLabel("TextBoxCity", 50)
            TextBoxState = NewTextBoxLabel("TextBoxState", 50)
            DropDownListCountry = New Global.SolneZa.SDK.Web.UI.DropDownList() With {.ID = "DropDownListCountry", .SkinID = "DropDownList", .DataValueField = "country_id", .DataTextField = "display_name"}
            TextBoxZipCode = NewTextBoxLabel("TextBoxZipCode", 14)
            TextBoxHomePhone = NewTextBoxLabel("TextBoxHomePhone", 25)
            TextBoxMobilePhone = NewTextBoxLabel("TextBoxMobilePhone", 25)
            TextBoxPrimaryEmail = NewTextBoxLabel("TextBoxPrimaryEmail", 100)
            RegularExpressionValidatorEmail1Valid = NewEmailValidator("RegularExpressionValidatorEmail1Valid", "TextBoxPrimaryEmail")
            TextBoxSecondaryEmail = NewTextBoxLabel("TextBoxSecondaryEmail", 100)
            RegularExpressionValidatorEmail2Valid = NewEmailValidator("RegularExpressionValidatorEmail2Valid", "TextBoxSecondaryEmail")
            DropDownListTimeZone = New Global.SolneZa.SDK.Web.UI.DropDownList() With {.ID = "DropDownListTimeZone", .SkinID = "DropDownList", .DataTextField = "DisplayName", .DataValueField = "Id"}
            DropDownListTimeZone.Items.Add(New System.Web.UI.WebControls.ListItem())
            LabelLastLoginProfileDisplay = New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelLastLoginProfileDisplay", .SkinID = "Label", .ToolTip = "The last time you logged in to the control panel."}
            TRLastLoginProfile = NewRow("TRLastLoginProfile", NewLabel("LabelLastLoginProfile", "Last Login:"), LabelLastLoginProfileDisplay)
            TRLastLoginProfile.Visible = False
            AddTable(PageViewProfile,
                     NewRow(Nothing, NewLabel("LabelFirstName", "First Name:"), TextBoxFirstName),
                     NewRow(Nothing, NewLabel("LabelLastName", "Last Name:"), TextBoxLastName),
                     NewRow(Nothing, NewLabel("LabelAddress", "Address:"), TextBoxAddress1),
                     NewRow(Nothing, Nothing, TextBoxAddress2),
                     NewRow(Nothing, Nothing, TextBoxAddress3),
                     NewRow(Nothing, NewLabel("LabelCity", "City:"), TextBoxCity),
                     NewRow(Nothing, NewLabel("LabelState", "State:"), TextBoxState),
                     NewRow(Nothing, NewLabel("LabelCountry", "Country:"), DropDownListCountry),
                     NewRow(Nothing, NewLabel("LabelZipCode", "Zip Code:"), TextBoxZipCode),
                     NewRow(Nothing, NewLabel("LabelHomePhone", "Home Phone:"), TextBoxHomePhone),
                     NewRow(Nothing, NewLabel("LabelMobilePhone", "Mobile Phone:"), TextBoxMobilePhone),
                     NewRow(Nothing, NewLabel("LabelPrimaryEmail", "Primary Email:"), TextBoxPrimaryEmail, RegularExpressionValidatorEmail1Valid),
                     NewRow(Nothing, NewLabel("LabelSecondaryEmail", "Secondary Email:"), TextBoxSecondaryEmail, RegularExpressionValidatorEmail2Valid),
                     NewRow(Nothing, NewLabel("LabelTimeZone", "Time Zone:"), DropDownListTimeZone),
                     TRLastLoginProfile)

            Dim pages As IParserAccessor = RadMultiPageUserDetails
            pages.AddParsedSubObject(PageViewUserInformation)
            pages.AddParsedSubObject(PageViewProfile)
            Dim panel As IParserAccessor = PanelContainer
            panel.AddParsedSubObject(New LiteralControl("<div>"))
            panel.AddParsedSubObject(RadTabStripUserDetails)
            panel.AddParsedSubObject(toolBar)
            panel.AddParsedSubObject(New LiteralControl("</div>"))
            panel.AddParsedSubObject(RadMultiPageUserDetails)
            Dim parser As IParserAccessor = Me
            parser.AddParsedSubObject(RadAjaxManager1)
            parser.AddParsedSubObject(PanelContainer)
        End Sub

    End Class
End Namespace
