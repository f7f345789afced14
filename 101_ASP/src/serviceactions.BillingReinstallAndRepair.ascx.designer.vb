Option Strict On
Option Explicit On

Imports System.Web.UI.WebControls
Imports SolneZa.SDK.Web.UI

Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_serviceactions_ascx
    Inherits Global.Web.GameHosting.ServiceActions

    '''<summary>
    '''LabelBillingId control.
    '''</summary>
    Private Function __BuildControlLabelBillingId() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label
        ctrl = New SolneZa.SDK.Web.UI.Label
        Me.LabelBillingId = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Page)
        ctrl.ID = "LabelBillingId"
        ctrl.Text = "Billing Id:"
        ctrl.EnableViewState = false
        Return ctrl
    End Function

    Private Function __BuildControl__control54() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "                            </td>"& _ 
"" & vbCrLf & "                            <td class=""FieldValue"">"& _ 
"" & vbCrLf & "                                "
        Return ctrl
    End Function

    '''<summary>
    '''TextBoxBillingId control.
    '''</summary>
    Private Function __BuildControlTextBoxBillingId() As SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As SolneZa.SDK.Web.UI.TextBox
        ctrl = New SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxBillingId = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Page)
        ctrl.ID = "TextBoxBillingId"
        ctrl.MaxLength = 200
        ctrl.ToolTip = "The service's id in your billing software."
        Return ctrl
    End Function

    Private Function __BuildControl__control55() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "                            </td>"& _ 
"" & vbCrLf & "                        </tr>"& _ 
"" & vbCrLf & "                        <tr>"& _ 
"" & vbCrLf & "                            <td class=""FieldName"">"& _ 
"" & vbCrLf & "                                "
        Return ctrl
    End Function

    '''<summary>
    '''LabelBillingStatus control.
    '''</summary>
    Private Function __BuildControlLabelBillingStatus() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label
        ctrl = New SolneZa.SDK.Web.UI.Label
        Me.LabelBillingStatus = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Page)
        ctrl.ID = "LabelBillingStatus"
        ctrl.Text = "Billing Status:"
        ctrl.EnableViewState = false
        Return ctrl
    End Function

    Private Function __BuildControl__control56() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "                            </td>"& _ 
"" & vbCrLf & "                            <td class=""FieldValue"">"& _ 
"" & vbCrLf & "                                "
        Return ctrl
    End Function

    '''<summary>
    '''DropDownListBillingStatus control.
    '''</summary>
    Private Function __BuildControlDropDownListBillingStatus() As SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As SolneZa.SDK.Web.UI.DropDownList
        ctrl = New SolneZa.SDK.Web.UI.DropDownList
        Me.DropDownListBillingStatus = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Page)
        ctrl.ID = "DropDownListBillingStatus"
        ctrl.EnumType = "SolneZa.SDK.Resources.Objects.BillingStatus"
        ctrl.EnumAssembly = "SolneZa.SDK"
        ctrl.ToolTip = "The service's status in your billing software."
        Return ctrl
    End Function

    Private Function __BuildControl__control57() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "                            </td>"& _ 
"" & vbCrLf & "                        </tr>"& _ 
"" & vbCrLf & "                        <tr>"& _ 
"" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">"& _ 
"" & vbCrLf & "                            </td>"& _ 
"" & vbCrLf & "                        </tr>"& _ 
"" & vbCrLf & "                        <tr>"& _ 
"" & vbCrLf & "                            <td class=""Centered"" colspan=""2"">"& _ 
"" & vbCrLf & "                                "
        Return ctrl
    End Function

    '''<summary>
    '''ButtonSetBillingInfo control.
    '''</summary>
    Private Function __BuildControlButtonSetBillingInfo() As SolneZa.SDK.Web.UI.Button
        Dim ctrl As SolneZa.SDK.Web.UI.Button
        ctrl = New SolneZa.SDK.Web.UI.Button
        Me.ButtonSetBillingInfo = ctrl
        ctrl.SkinID = "SaveButton"
        ctrl.ApplyStyleSheetSkin(Page)
        ctrl.ID = "ButtonSetBillingInfo"
        ctrl.Text = "Save"
        Return ctrl
    End Function

    Private Function __BuildControl__control58() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "                            </td>"& _ 
"" & vbCrLf & "                        </tr>"& _ 
"" & vbCrLf & "                    </table>"& _ 
"" & vbCrLf & "                "
        Return ctrl
    End Function

    '''<summary>
    '''PanelSetBillingInfo control.
    '''</summary>
    Private Function __BuildControlPanelSetBillingInfo() As SolneZa.SDK.Web.UI.Panel
        Dim ctrl As SolneZa.SDK.Web.UI.Panel
        ctrl = New SolneZa.SDK.Web.UI.Panel
        Me.PanelSetBillingInfo = ctrl
        ctrl.ApplyStyleSheetSkin(Page)
        ctrl.ID = "PanelSetBillingInfo"
        ctrl.Visible = false
        Dim __ctrl As System.Web.UI.IParserAccessor
        __ctrl = ctrl
        Dim __ctrl1 As System.Web.UI.LiteralControl = __BuildControl__control53
        __ctrl.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.Label = __BuildControlLabelBillingId
        __ctrl.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl = __BuildControl__control54
        __ctrl.AddParsedSubObject(__ctrl3)
        Dim __ctrl4 As SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxBillingId
        __ctrl.AddParsedSubObject(__ctrl4)
        Dim __ctrl5 As System.Web.UI.LiteralControl = __BuildControl__control55
        __ctrl.AddParsedSubObject(__ctrl5)
        Dim __ctrl6 As SolneZa.SDK.Web.UI.Label = __BuildControlLabelBillingStatus
        __ctrl.AddParsedSubObject(__ctrl6)
        Dim __ctrl7 As System.Web.UI.LiteralControl = __BuildControl__control56
        __ctrl.AddParsedSubObject(__ctrl7)
        Dim __ctrl8 As SolneZa.SDK.Web.UI.DropDownList = __BuildControlDropDownListBillingStatus
        __ctrl.AddParsedSubObject(__ctrl8)
        Dim __ctrl9 As System.Web.UI.LiteralControl = __BuildControl__control57
        __ctrl.AddParsedSubObject(__ctrl9)
        Dim __ctrl10 As SolneZa.SDK.Web.UI.Button = __BuildControlButtonSetBillingInfo
        __ctrl.AddParsedSubObject(__ctrl10)
        Dim __ctrl11 As System.Web.UI.LiteralControl = __BuildControl__control58
        __ctrl.AddParsedSubObject(__ctrl11)
        Return ctrl
    End Function

    Private Function __BuildControl__control59() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "            </td>    "& _ 
"" & vbCrLf & "        </tr>"& _ 
"" & vbCrLf & "        <tr>"& _ 
"" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">"& _ 
"" & vbCrLf & "            </td>"& _ 
"" & vbCrLf & "        </tr>"& _ 
"" & vbCrLf & "    "
        Return ctrl
    End Function

    '''<summary>
    '''PlaceHolderSetBillindInfo control.
    '''</summary>
    Private Function __BuildControlPlaceHolderSetBillindInfo() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As SolneZa.SDK.Web.UI.PlaceHolder
        ctrl = New SolneZa.SDK.Web.UI.PlaceHolder
        Me.PlaceHolderSetBillindInfo = ctrl
        ctrl.ID = "PlaceHolderSetBillindInfo"
        ctrl.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,0})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa" & _
"8a9,3,0,128})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,15,16,1})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,17,16,2})({d3b2aa93-7e2b-4e0" & _
"d-8080-67d14b2fa8a9,15,32,129})(" & _
"{d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,17,32,130})({d3b2aa93-7e2b-4e0d-8080-67d14b" & _
"2fa8a9,3,0,1024})"
        Dim __ctrl As System.Web.UI.IParserAccessor
        __ctrl = ctrl
        Dim __ctrl1 As System.Web.UI.LiteralControl = __BuildControl__control51
        __ctrl.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.LinkButton = __BuildControlLinkButtonSetBillingInfo
        __ctrl.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl = __BuildControl__control52
        __ctrl.AddParsedSubObject(__ctrl3)
        Dim __ctrl4 As SolneZa.SDK.Web.UI.Label = __BuildControlLabelSetBillingInfoHint
        __ctrl.AddParsedSubObject(__ctrl4)
        Dim __ctrl5 As SolneZa.SDK.Web.UI.Panel = __BuildControlPanelSetBillingInfo
        __ctrl.AddParsedSubObject(__ctrl5)
        Dim __ctrl6 As System.Web.UI.LiteralControl = __BuildControl__control59
        __ctrl.AddParsedSubObject(__ctrl6)
        Return ctrl
    End Function

    Private Function __BuildControl__control60() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "        <tr>"& _ 
"" & vbCrLf & "            <td class=""FieldValue Top"">"& _ 
"" & vbCrLf & "                "
        Return ctrl
    End Function

    '''<summary>
    '''HyperLinkReinstall control.
    '''</summary>
    Private Function __BuildControlHyperLinkReinstall() As SolneZa.SDK.Web.UI.HyperLink
        Dim ctrl As SolneZa.SDK.Web.UI.HyperLink
        ctrl = New SolneZa.SDK.Web.UI.HyperLink
        Me.HyperLinkReinstall = ctrl
        ctrl.SkinID = "HyperLinkCommand"
        ctrl.ApplyStyleSheetSkin(Page)
        ctrl.ID = "HyperLinkReinstall"
        ctrl.Text = "[ Reinstall ]"
        ctrl.NavigateUrl = "~/Interface/GameHosting/ServiceReinstall.aspx?serviceid={0}"
        ctrl.EnableViewState = false
        Return ctrl
    End Function

    Private Function __BuildControl__control61() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "            </td>"& _ 
"" & vbCrLf & "            <td class=""FieldValue Top"">"& _ 
"" & vbCrLf & "                "
        Return ctrl
    End Function

    '''<summary>
    '''LabelReinstallHint control.
    '''</summary>
    Private Function __BuildControlLabelReinstallHint() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label
        ctrl = New SolneZa.SDK.Web.UI.Label
        Me.LabelReinstallHint = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Page)
        ctrl.ID = "LabelReinstallHint"
        ctrl.EnableViewState = false
        ctrl.Text = "Delete the files and reinstall this service."
        Return ctrl
    End Function

    Private Function __BuildControl__control62() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "            </td>    "& _ 
"" & vbCrLf & "        </tr>"& _ 
"" & vbCrLf & "        <tr>"& _ 
"" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">"& _ 
"" & vbCrLf & "            </td>"& _ 
"" & vbCrLf & "        </tr>"& _ 
"" & vbCrLf & "    "
        Return ctrl
    End Function

    '''<summary>
    '''PlaceHolderReinstall control.
    '''</summary>
    Private Function __BuildControlPlaceHolderReinstall() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As SolneZa.SDK.Web.UI.PlaceHolder
        ctrl = New SolneZa.SDK.Web.UI.PlaceHolder
        Me.PlaceHolderReinstall = ctrl
        ctrl.ID = "PlaceHolderReinstall"
        ctrl.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,8})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa" & _
"8a9,-1,0,96})"
        Dim __ctrl As System.Web.UI.IParserAccessor
        __ctrl = ctrl
        Dim __ctrl1 As System.Web.UI.LiteralControl = __BuildControl__control60
        __ctrl.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.HyperLink = __BuildControlHyperLinkReinstall
        __ctrl.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl = __BuildControl__control61
        __ctrl.AddParsedSubObject(__ctrl3)
        Dim __ctrl4 As SolneZa.SDK.Web.UI.Label = __BuildControlLabelReinstallHint
        __ctrl.AddParsedSubObject(__ctrl4)
        Dim __ctrl5 As System.Web.UI.LiteralControl = __BuildControl__control62
        __ctrl.AddParsedSubObject(__ctrl5)
        Return ctrl
    End Function

    Private Function __BuildControl__control63() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "        <tr>"& _ 
"" & vbCrLf & "            <td class=""FieldValue Top"">"& _ 
"" & vbCrLf & "                "
        Return ctrl
    End Function

    '''<summary>
    '''LinkButtonRepairPermissions control.
    '''</summary>
    Private Function __BuildControlLinkButtonRepairPermissions() As SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As SolneZa.SDK.Web.UI.LinkButton
        ctrl = New SolneZa.SDK.Web.UI.LinkButton
        Me.LinkButtonRepairPermissions = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Page)
        ctrl.ID = "LinkButtonRepairPermissions"
        ctrl.EnableViewState = false
        ctrl.Text = "[ Repair ]"
        Return ctrl
    End Function

    Private Function __BuildControl__control64() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "            </td>"& _ 
"" & vbCrLf & "            <td class=""FieldValue Top"">"& _ 
"" & vbCrLf & "                "
        Return ctrl
    End Function

    '''<summary>
    '''LabelRepairPermissionsHint control.
    '''</summary>
    Private Function __BuildControlLabelRepairPermissionsHint() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label
        ctrl = New SolneZa.SDK.Web.UI.Label
        Me.LabelRepairPermissionsHint = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Page)
        ctrl.ID = "LabelRepairPermissionsHint"
        ctrl.EnableViewState = false
        ctrl.Text = "Repair this service's file system permissions and game account."
        Return ctrl
    End Function

    Private Function __BuildControl__control65() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "                    <table border=""0"" cellpadding=""0"" cellspacing=""0"">"& _ 
"" & vbCrLf & "                        <tr>"& _ 
"" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">"& _ 
"" & vbCrLf & "                            </td>"& _ 
"" & vbCrLf & "                        </tr>"& _ 
"" & vbCrLf & "                        "
        Return ctrl
    End Function

    Private Function __BuildControl__control67() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        ctrl.Attributes("class") = "FieldName"
        Return ctrl
    End Function

    Private Function __BuildControl__control69() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "                                "
        Return ctrl
    End Function

    '''<summary>
    '''CheckBoxUpdateRunAs control.
    '''</summary>
    Private Function __BuildControlCheckBoxUpdateRunAs() As SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As SolneZa.SDK.Web.UI.CheckBox
        ctrl = New SolneZa.SDK.Web.UI.CheckBox
        Me.CheckBoxUpdateRunAs = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Page)
        ctrl.ID = "CheckBoxUpdateRunAs"
        ctrl.Text = "Update Run As user"
        ctrl.ToolTip = "Update the user that runs the service according to the game's settings."
        Return ctrl
    End Function

    Private Function __BuildControl__control70() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "                            "
        Return ctrl
    End Function

    Private Function __BuildControl__control68() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        ctrl.Attributes("class") = "FieldValue"
        Dim __ctrl As System.Web.UI.IParserAccessor
        __ctrl = ctrl
        Dim __ctrl1 As System.Web.UI.LiteralControl = __BuildControl__control69
        __ctrl.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxUpdateRunAs
        __ctrl.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl = __BuildControl__control70
        __ctrl.AddParsedSubObject(__ctrl3)
        Return ctrl
    End Function

    Private Sub __BuildControl__control66(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control67
        __ctrl.Add(ctrl1)
        Dim ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control68
        __ctrl.Add(ctrl2)
    End Sub

    '''<summary>
    '''TRUpdateRunAs control.
    '''</summary>
    Private Function __BuildControlTRUpdateRunAs() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableRow
        ctrl = New System.Web.UI.HtmlControls.HtmlTableRow
        Me.TRUpdateRunAs = ctrl
        ctrl.ID = "TRUpdateRunAs"
        __BuildControl__control66(ctrl.Cells)
        Return ctrl
    End Function

    Private Function __BuildControl__control71() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "                        "
        Return ctrl
    End Function

    Private Function __BuildControl__control73() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        ctrl.Attributes("class") = "FieldName"
        Return ctrl
    End Function

    Private Function __BuildControl__control75() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "                                "
        Return ctrl
    End Function

End Class
End Namespace
