Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/ChangePassword.ascx (absent from the source),
    ''' built from its markup (006): the password tab (current, new and verified password) and the
    ''' two-step verification tab (switches, key, QR code, token), each under its tool bar.
    ''' </summary>
    Public Class interface_base_usercontrols_changepassword_ascx
        Inherits Global.Web.Base.ChangePassword1

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/ChangePassword.ascx"
        End Sub

        Private Shared Function NewLabel(id As String, text As String) As Global.SolneZa.SDK.Web.UI.Label
            Return New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = id, .Text = text, .EnableViewState = False}
        End Function

        Private Shared Function NewPassword(id As String, toolTip As String) As Global.SolneZa.SDK.Web.UI.TextBox
            Return New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = id, .ToolTip = toolTip, .TextMode = System.Web.UI.WebControls.TextBoxMode.Password}
        End Function

        Private Shared Function NewRequired(id As String, target As String, message As String) As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
            Return New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator() With {.ID = id, .Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic, .ControlToValidate = target, .ValidationGroup = "ChangePassword", .ErrorMessage = message, .SetFocusOnError = True}
        End Function

        Private Function NewToolBar(id As String) As interface_base_usercontrols_tabtoolbar_ascx
            Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
            toolBar.InitializeAsUserControl(Me.Page)
            toolBar.ID = id
            Return toolBar
        End Function

        ''' <summary>Adds the controls in order; a string is markup.</summary>
        Private Shared Sub Add(parent As Control, ParamArray children As Object())
            Dim parser As IParserAccessor = parent
            For Each child As Object In children
                If TypeOf child Is String Then
                    parser.AddParsedSubObject(New LiteralControl(CStr(child)))
                ElseIf child IsNot Nothing Then
                    parser.AddParsedSubObject(CType(child, Control))
                End If
            Next
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Const RowStart As String = "<tr><td class=""FieldName"">"
            Const ValueStart As String = "</td><td class=""FieldValue"">"
            Const RowEnd As String = "</td></tr>"
            Const Spacer As String = "<tr><td class=""SolneZa_VerticalSpacer"" colspan=""2""></td></tr>"
            Const TableStart As String = "<table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & Spacer

            PanelContainer = New Global.SolneZa.SDK.Web.UI.Panel() With {.SkinID = "Panel", .ID = "PanelContainer", .IsHeaderContainer = True}
            RadTabStripChangePasswordDetails = New Global.Telerik.Web.UI.RadTabStrip() With {.SkinID = "RadTabStrip", .ID = "RadTabStripChangePasswordDetails", .MultiPageID = "RadMultiPageChangePasswordDetails", .SelectedIndex = 0}
            TabChangePasswordInfo = New Global.Telerik.Web.UI.RadTab() With {.ID = "TabChangePasswordInfo", .Text = "Change Password", .PageViewID = "PageViewChangePasswordInformation"}
            TabTwoStep = New Global.Telerik.Web.UI.RadTab() With {.ID = "TabTwoStep", .Text = "Two-Step Verification", .PageViewID = "PageViewChangeTwoStepVerification"}
            RadTabStripChangePasswordDetails.Tabs.Add(TabChangePasswordInfo)
            RadTabStripChangePasswordDetails.Tabs.Add(TabTwoStep)
            RadMultiPageChangePasswordDetails = New Global.Telerik.Web.UI.RadMultiPage() With {.SkinID = "RadMultiPage", .ID = "RadMultiPageChangePasswordDetails", .SelectedIndex = 0}

            PageViewChangePasswordInformation = New Global.Telerik.Web.UI.RadPageView() With {.ID = "PageViewChangePasswordInformation", .SkinID = "RadPageView"}
            TabToolBar1 = NewToolBar("TabToolBar1")
            PanelChangePassword = New Global.SolneZa.SDK.Web.UI.Panel() With {.ID = "PanelChangePassword"}
            TextBoxCurrentPassword = NewPassword("TextBoxCurrentPassword", "Enter your current password.")
            RequiredFieldValidatorCurrentPassword = NewRequired("RequiredFieldValidatorCurrentPassword", "TextBoxCurrentPassword", "Your current password is required.")
            TextBoxNewPassword = NewPassword("TextBoxNewPassword", "Enter your new password.")
            RequiredFieldValidatorNewPassword = NewRequired("RequiredFieldValidatorNewPassword", "TextBoxNewPassword", "Your new password is required.")
            TextBoxVerifyPassword = NewPassword("TextBoxVerifyPassword", "Verify your new password.")
            RequiredFieldValidatorVerifyPassword = NewRequired("RequiredFieldValidatorVerifyPassword", "TextBoxVerifyPassword", "Verify your new password.")
            CompareValidatorVerifyPassword = New Global.SolneZa.SDK.Web.UI.CompareValidator() With {.ID = "CompareValidatorVerifyPassword", .Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic, .ControlToValidate = "TextBoxVerifyPassword",
                .ControlToCompare = "TextBoxNewPassword", .ValidationGroup = "ChangePassword", .ErrorMessage = "Both passwords should be identical.", .Operator = System.Web.UI.WebControls.ValidationCompareOperator.Equal, .SetFocusOnError = True}
            Add(PanelChangePassword, TableStart,
                RowStart, NewLabel("LabelCurrentPassword", "Current Password:"), ValueStart, TextBoxCurrentPassword, "<div class=""Validator"">", RequiredFieldValidatorCurrentPassword, "</div>" & RowEnd,
                RowStart, NewLabel("LabelNewPassword", "New Password:"), ValueStart, TextBoxNewPassword, "<div class=""Validator"">", RequiredFieldValidatorNewPassword, "</div>" & RowEnd,
                RowStart, NewLabel("LabelVerifyPassword", "Verify Password:"), ValueStart, TextBoxVerifyPassword, "<div class=""Validator"">", RequiredFieldValidatorVerifyPassword, CompareValidatorVerifyPassword, "</div>" & RowEnd,
                Spacer & "</table>")
            Add(PageViewChangePasswordInformation, TabToolBar1, PanelChangePassword)
            PageViewChangePasswordInformation.Selected = True

            PageViewChangeTwoStepVerification = New Global.Telerik.Web.UI.RadPageView() With {.ID = "PageViewChangeTwoStepVerification", .SkinID = "RadPageView"}
            TabToolBar2 = NewToolBar("TabToolBar2")
            PanelTwoStep = New Global.SolneZa.SDK.Web.UI.Panel() With {.ID = "PanelTwoStep"}
            CheckBoxEnableTwoStep = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.SkinID = "CheckBox", .ID = "CheckBoxEnableTwoStep", .Text = "Enable two-step verification", .AutoPostBack = True}
            PlaceHolderAuthenticationKey = New Global.SolneZa.SDK.Web.UI.PlaceHolder() With {.ID = "PlaceHolderAuthenticationKey"}
            CheckBoxEnableTwoStepFtp = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.SkinID = "CheckBox", .ID = "CheckBoxEnableTwoStepFtp", .Text = "Enable two-step verification for FTP connections"}
            CheckBoxTwoStepFtpSkipIfKnown = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.SkinID = "CheckBox", .ID = "CheckBoxTwoStepFtpSkipIfKnown", .Text = "Disable two-step for FTP if IP was used to log in to the control panel",
                .ToolTip = "Disables two-step verification for FTP if the IP matches the one used to log in to the control panel."}
            LabelKeyDisplay = New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelKeyDisplay", .Text = String.Empty}
            ImageBarcode = New Global.SolneZa.SDK.Web.UI.Image() With {.ID = "ImageBarcode"}
            TextBoxVerifyToken = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxVerifyToken", .ToolTip = "Enter the generated token to confirm that your authentication software is configured correctly."}
            Dim ftpHelp As Global.SolneZa.SDK.Web.UI.Label = NewLabel("LabelTwoStepFtpHelp", "To log in to the FTP server set the password in your FTP client to: <b>YourPassword#GeneratedToken</b>")
            ftpHelp.SkinID = String.Empty
            ftpHelp.HtmlEncode = False
            Dim keyHelp As Global.SolneZa.SDK.Web.UI.Label = NewLabel("LabelVerificationKeyHelp", "Use the verification key or scan the QR-Code with <b>Google Authenticator</b> or other OTP software/hardware.")
            keyHelp.SkinID = String.Empty
            keyHelp.HtmlEncode = False
            Add(PlaceHolderAuthenticationKey,
                RowStart, ValueStart, CheckBoxEnableTwoStepFtp, RowEnd,
                RowStart, ValueStart, CheckBoxTwoStepFtpSkipIfKnown, "<div class=""StaticValidator"">", ftpHelp, "</div>" & RowEnd,
                RowStart, NewLabel("LabelKey", "Verification Key:"), ValueStart, LabelKeyDisplay, RowEnd,
                RowStart, ValueStart, "<p style=""margin-top: 5px; margin-bottom: 5px;"">", ImageBarcode, "</p><div class=""StaticValidator"">", keyHelp, "</div>" & RowEnd,
                RowStart, NewLabel("LabelVerifyToken", "Generated Token:"), ValueStart, TextBoxVerifyToken, RowEnd)
            Add(PanelTwoStep, TableStart, RowStart, ValueStart, CheckBoxEnableTwoStep, RowEnd, PlaceHolderAuthenticationKey, "</table>")
            Add(PageViewChangeTwoStepVerification, TabToolBar2, PanelTwoStep)

            Add(RadMultiPageChangePasswordDetails, PageViewChangePasswordInformation, PageViewChangeTwoStepVerification)
            Add(PanelContainer, "<div>", RadTabStripChangePasswordDetails, "</div><div style=""display:block;"">", RadMultiPageChangePasswordDetails, "</div>")
            Add(Me, PanelContainer)
        End Sub

    End Class
End Namespace
