Option Strict On
Option Explicit On


Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_roledetails_ascx
    Inherits Global.Web.Base.RoleDetails

    Private Shared __initialized As Boolean

    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/RoleDetails.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile Property.
    '''</summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''SupportAutoEvents property.
    '''</summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance Property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Global.Telerik.Web.UI.AjaxUpdatedControl
        Dim ctrl As New Global.Telerik.Web.UI.AjaxUpdatedControl()
        ctrl.ControlID = "RadTabStripRoleDetails"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Global.Telerik.Web.UI.AjaxUpdatedControl
        Dim ctrl As New Global.Telerik.Web.UI.AjaxUpdatedControl()
        ctrl.ControlID = "RadMultiPageRoleDetails"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Global.Telerik.Web.UI.AjaxUpdatedControlsCollection)
        __ctrl.Add(__BuildControl__control5())
        __ctrl.Add(__BuildControl__control6())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.Telerik.Web.UI.AjaxSetting
        Dim ctrl As New Global.Telerik.Web.UI.AjaxSetting()
        ctrl.AjaxControlID = "RadTabStripRoleDetails"
        __BuildControl__control4(ctrl.UpdatedControls)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Global.Telerik.Web.UI.AjaxUpdatedControl
        Dim ctrl As New Global.Telerik.Web.UI.AjaxUpdatedControl()
        ctrl.ControlID = "RadTabStripRoleDetails"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Global.Telerik.Web.UI.AjaxUpdatedControl
        Dim ctrl As New Global.Telerik.Web.UI.AjaxUpdatedControl()
        ctrl.ControlID = "RadMultiPageRoleDetails"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As Global.Telerik.Web.UI.AjaxUpdatedControlsCollection)
        __ctrl.Add(__BuildControl__control9())
        __ctrl.Add(__BuildControl__control10())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Global.Telerik.Web.UI.AjaxSetting
        Dim ctrl As New Global.Telerik.Web.UI.AjaxSetting()
        ctrl.AjaxControlID = "CheckBoxIsSubAdminRole"
        __BuildControl__control8(ctrl.UpdatedControls)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.Telerik.Web.UI.AjaxSettingsCollection)
        __ctrl.Add(__BuildControl__control3())
        __ctrl.Add(__BuildControl__control7())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxManager1() As Global.Telerik.Web.UI.RadAjaxManagerProxy
        Dim ctrl As New Global.Telerik.Web.UI.RadAjaxManagerProxy()
        RadAjaxManager1 = ctrl
        ctrl.ID = "RadAjaxManager1"
        __BuildControl__control2(ctrl.AjaxSettings)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 515, 802, False})
        Return ctrl
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
            vbCrLf &
            "<!-- Checkbox script -->" & vbCrLf &
            "<script type=""text/javascript"">" & vbCrLf &
            vbTab & "//<!--" & vbCrLf &
            vbTab & "function UpdateAllChildren(nodes, checked)" & vbCrLf &
            vbTab & "{" & vbCrLf &
            vbTab & vbTab & "var i;" & vbCrLf &
            vbTab & vbTab & "for (i = 0; i < nodes.get_count() ; i++)" & vbCrLf &
            vbTab & vbTab & "{" & vbCrLf &
            vbTab & vbTab & vbTab & "if (checked) " & vbTab & vbTab & vbCrLf &
            vbTab & vbTab & vbTab & "    nodes.getNode(i).check();" & vbCrLf &
            vbTab & vbTab & vbTab & "else" & vbTab & vbTab & vbCrLf &
            vbTab & vbTab & vbTab & "    nodes.getNode(i).uncheck();" & vbCrLf &
            "            " & vbCrLf &
            vbTab & vbTab & vbTab & "if (nodes.getNode(i).get_nodes().get_count() > 0)" & vbCrLf &
            vbTab & vbTab & vbTab & "    UpdateAllChildren(nodes.getNode(i).get_nodes(), checked);" & vbCrLf &
            vbTab & vbTab & "}" & vbCrLf &
            vbTab & "}" & vbCrLf &
            vbCrLf &
            vbTab & "function AfterCheck(sender, args)" & vbCrLf &
            vbTab & "{" & vbCrLf &
            vbTab & "    var node = args.get_node();" & vbCrLf &
            vbTab & "    var uncheckparent = true;" & vbCrLf &
            vbCrLf &
            "        //Don't automatically check/uncheck Game and permissions nodes" & vbCrLf &
            vbTab & "    /*if (node.get_attributes().getAttribute(""GamesNode"") == ""true"") {" & vbCrLf &
            vbTab & "        if (!node.get_checked()) {" & vbCrLf &
            vbTab & "            return;" & vbCrLf &
            vbTab & "        }" & vbCrLf &
            vbTab & "    }*/" & vbCrLf &
            vbTab & "    if (node.get_attributes().getAttribute(""GameNode"") == ""true"") {" & vbCrLf &
            vbTab & "        uncheckparent=false;" & vbCrLf &
            vbTab & "    }" & vbCrLf &
            vbTab & "    if (node.get_attributes().getAttribute(""GamePermissionNode"") == ""true"") {" & vbCrLf &
            vbTab & "        uncheckparent = false;" & vbCrLf &
            vbCrLf &
            vbTab & "        if (node.get_checked()) {" & vbCrLf &
            vbTab & "            node.get_parent().check();" & vbCrLf &
            vbTab & "        }" & vbCrLf &
            vbTab & "    }" & vbCrLf &
            vbCrLf &
            vbCrLf &
            vbTab & "    if (!node.get_checked() && node.get_parent() != null && node.get_parent().uncheck) {" & vbCrLf &
            vbTab & "        if (uncheckparent) {" & vbCrLf &
            vbTab & "            node.get_parent().uncheck();" & vbCrLf &
            vbTab & "        }" & vbCrLf &
            vbTab & "    }" & vbCrLf &
            "     " & vbCrLf &
            vbTab & vbTab & "var siblingCollection = (node.get_parent() != null) ? node.get_parent().get_nodes() : node.get_treeView().get_nodes();" & vbCrLf &
            "        " & vbCrLf &
            vbTab & vbTab & "var allChecked = true;" & vbCrLf &
            vbTab & vbTab & "for (var i = 0; i < siblingCollection.get_count() ; i++) {" & vbCrLf &
            vbTab & vbTab & "    if (!siblingCollection.getNode(i).get_checked()) {" & vbCrLf &
            vbTab & vbTab & "        allChecked = false;" & vbCrLf &
            vbTab & vbTab & "        break;" & vbCrLf &
            vbTab & vbTab & "    }" & vbCrLf &
            vbTab & vbTab & "}" & vbCrLf &
            vbCrLf &
            vbTab & vbTab & "if (allChecked && node.get_parent() != null) {" & vbCrLf &
            vbTab & vbTab & "    node.get_parent().check();" & vbCrLf &
            vbTab & vbTab & "}" & vbCrLf &
            "            " & vbCrLf &
            vbTab & vbTab & "UpdateAllChildren(node.get_nodes(), node.get_checked());" & vbCrLf &
            vbTab & "}" & vbTab & vbCrLf &
            vbTab & "//-->" & vbCrLf &
            "</script>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1317, 1807, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3217, 13, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabRoleInfo() As Global.Telerik.Web.UI.RadTab
        Dim ctrl As New Global.Telerik.Web.UI.RadTab()
        TabRoleInfo = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabRoleInfo")
        ctrl.Text = "Role Settings"
        ctrl.PageViewID = "PageViewRoleInformation"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3421, 137, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabResellerOptions() As Global.Telerik.Web.UI.RadTab
        Dim ctrl As New Global.Telerik.Web.UI.RadTab()
        TabResellerOptions = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabResellerOptions")
        ctrl.Text = "Reseller Options"
        ctrl.PageViewID = "PageViewResellerOptions"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3572, 147, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabRoleMembers() As Global.Telerik.Web.UI.RadTab
        Dim ctrl As New Global.Telerik.Web.UI.RadTab()
        TabRoleMembers = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabRoleMembers")
        ctrl.Text = "Members"
        ctrl.PageViewID = "PageViewRoleMembers"
        ctrl.Visible = False
        ctrl.Enabled = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3733, 162, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As Global.Telerik.Web.UI.RadTabCollection)
        __ctrl.Add(__BuildControlTabRoleInfo())
        __ctrl.Add(__BuildControlTabResellerOptions())
        __ctrl.Add(__BuildControlTabRoleMembers())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadTabStripRoleDetails() As Global.Telerik.Web.UI.RadTabStrip
        Dim ctrl As New Global.Telerik.Web.UI.RadTabStrip()
        RadTabStripRoleDetails = ctrl
        ctrl.SkinID = "RadTabStrip"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadTabStripRoleDetails"
        ctrl.MultiPageID = "RadMultiPageRoleDetails"
        ctrl.SelectedIndex = 0
        ctrl.AutoPostBack = True
        __BuildControl__control13(ctrl.Tabs)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3230, 710, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3940, 6, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim ctrl As New interface_base_usercontrols_tabtoolbar_ascx()
        TabToolBar1 = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "TabToolBar1"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3946, 50, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3996, 40, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4142, 6, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
            "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf &
            "                <tr>" & vbCrLf &
            "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf &
            "                    </td>" & vbCrLf &
            "                </tr>" & vbCrLf &
            "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4250, 237, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4567, 26, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelRoleOwnerId() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelRoleOwnerId = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelRoleOwnerId"
        ctrl.EnableViewState = False
        ctrl.Text = "Role Owner:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4593, 132, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4725, 22, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control20())
        parser.AddParsedSubObject(__BuildControlLabelRoleOwnerId())
        parser.AddParsedSubObject(__BuildControl__control21())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4545, 207, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4797, 26, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelRoleOwnerIdDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelRoleOwnerIdDisplay = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelRoleOwnerIdDisplay"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4823, 96, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4919, 26, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkOwnerIdDisplay() As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.HyperLink()
        HyperLinkOwnerIdDisplay = ctrl
        ctrl.SkinID = "HyperLink"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "HyperLinkOwnerIdDisplay"
        ctrl.Visible = False
        ctrl.ToolTip = "This roles's parent. The parent user has full control over its roles."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4945, 204, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5149, 22, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control23())
        parser.AddParsedSubObject(__BuildControlLabelRoleOwnerIdDisplay())
        parser.AddParsedSubObject(__BuildControl__control24())
        parser.AddParsedSubObject(__BuildControlHyperLinkOwnerIdDisplay())
        parser.AddParsedSubObject(__BuildControl__control25())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4774, 402, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        __ctrl.Add(__BuildControl__control19())
        __ctrl.Add(__BuildControl__control22())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTROwnerInfo() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableRow()
        TROwnerInfo = ctrl
        ctrl.ID = "TROwnerInfo"
        __BuildControl__control18(ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4487, 712, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
            "                <tr>" & vbCrLf &
            "                    <td class=""FieldName"">" & vbCrLf &
            "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5199, 92, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelRoleName() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelRoleName = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelRoleName"
        ctrl.EnableViewState = False
        ctrl.Text = "Role Name:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5291, 128, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
            "                    </td>" & vbCrLf &
            "                    <td class=""FieldValue"">" & vbCrLf &
            "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5419, 98, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxRoleName() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxRoleName = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxRoleName"
        ctrl.MaxLength = 100
        ctrl.ToolTip = "The name used to identify this role."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5517, 183, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        <div class=""Validator"">")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5700, 49, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidatorRoleName() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
        RequiredFieldValidatorRoleName = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RequiredFieldValidatorRoleName"
        ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        ctrl.ControlToValidate = "TextBoxRoleName"
        ctrl.ValidationGroup = "Role"
        ctrl.ErrorMessage = "The role's name is required."
        ctrl.SetFocusOnError = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5749, 232, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl("</div>" & vbCrLf &
            "                    </td>" & vbCrLf &
            "                </tr>" & vbCrLf &
            "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5981, 74, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6140, 22, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control32())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6118, 49, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6212, 26, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxIsSubAdminRole() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxIsSubAdminRole = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxIsSubAdminRole"
        ctrl.AutoPostBack = True
        ctrl.Text = "Role for sub administrators"
        ctrl.ToolTip = "Specify if this role will be for sub administrators. Sub administrators can have access to the owner's objects depending on the permissions selected below."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6238, 325, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6563, 22, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control34())
        parser.AddParsedSubObject(__BuildControlCheckBoxIsSubAdminRole())
        parser.AddParsedSubObject(__BuildControl__control35())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6189, 401, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control30(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        __ctrl.Add(__BuildControl__control31())
        __ctrl.Add(__BuildControl__control33())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRIsSubAdminRole() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableRow()
        TRIsSubAdminRole = ctrl
        ctrl.ID = "TRIsSubAdminRole"
        __BuildControl__control30(ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6055, 558, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
            "                <tr>" & vbCrLf &
            "                    <td class=""FieldName"">" & vbCrLf &
            "                    </td>" & vbCrLf &
            "                    <td class=""FieldValue"">" & vbCrLf &
            "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6613, 164, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxRoleEnabled() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxRoleEnabled = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxRoleEnabled"
        ctrl.Text = "Enabled"
        ctrl.ToolTip = "Enable or disable this role. The users assigned to this role will not be able to log in it is disabled."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6777, 230, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
            "                    </td>" & vbCrLf &
            "                </tr>" & vbCrLf &
            "                <tr>" & vbCrLf &
            "                    <td class=""FieldName Top"">" & vbCrLf &
            "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7007, 146, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelPermissions() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelPermissions = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelPermissions"
        ctrl.EnableViewState = False
        ctrl.Text = "Permissions:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7153, 133, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
            "                    </td>" & vbCrLf &
            "                    <td class=""FieldValue"">" & vbCrLf &
            "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7286, 98, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadTreeViewPermissions() As Global.Telerik.Web.UI.RadTreeView
        Dim ctrl As New Global.Telerik.Web.UI.RadTreeView()
        RadTreeViewPermissions = ctrl
        ctrl.SkinID = "RadTreeView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadTreeViewPermissions"
        ctrl.OnClientNodeChecked = "AfterCheck"
        ctrl.CheckBoxes = True
        ctrl.ToolTip = "The permissions that the users assigned to this role will have."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7384, 287, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
            "                    </td>" & vbCrLf &
            "                </tr>" & vbCrLf &
            "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7671, 68, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRecordInformation1() As interface_base_usercontrols_recordinformation_ascx
        Dim ctrl As New interface_base_usercontrols_recordinformation_ascx()
        RecordInformation1 = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "RecordInformation1"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7739, 86, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
            "                <tr>" & vbCrLf &
            "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf &
            "                    </td>" & vbCrLf &
            "                </tr>" & vbCrLf &
            "            </table>" & vbCrLf &
            "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7825, 169, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageViewRoleInformation() As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
        PageViewRoleInformation = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageViewRoleInformation"
        ctrl.Selected = True
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control17())
        parser.AddParsedSubObject(__BuildControlTROwnerInfo())
        parser.AddParsedSubObject(__BuildControl__control26())
        parser.AddParsedSubObject(__BuildControlLabelRoleName())
        parser.AddParsedSubObject(__BuildControl__control27())
        parser.AddParsedSubObject(__BuildControlTextBoxRoleName())
        parser.AddParsedSubObject(__BuildControl__control28())
        parser.AddParsedSubObject(__BuildControlRequiredFieldValidatorRoleName())
        parser.AddParsedSubObject(__BuildControl__control29())
        parser.AddParsedSubObject(__BuildControlTRIsSubAdminRole())
        parser.AddParsedSubObject(__BuildControl__control36())
        parser.AddParsedSubObject(__BuildControlCheckBoxRoleEnabled())
        parser.AddParsedSubObject(__BuildControl__control37())
        parser.AddParsedSubObject(__BuildControlLabelPermissions())
        parser.AddParsedSubObject(__BuildControl__control38())
        parser.AddParsedSubObject(__BuildControlRadTreeViewPermissions())
        parser.AddParsedSubObject(__BuildControl__control39())
        parser.AddParsedSubObject(__BuildControlRecordInformation1())
        parser.AddParsedSubObject(__BuildControl__control40())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4148, 3868, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8016, 6, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
            "        <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf &
            "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td class=""FieldName"">" & vbCrLf &
            "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8108, 279, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelThemeLimit() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelThemeLimit = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelThemeLimit"
        ctrl.EnableViewState = False
        ctrl.Text = "Theme Limit:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8387, 132, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
            "                </td>" & vbCrLf &
            "                <td class=""FieldValue"">" & vbCrLf &
            "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8519, 86, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxThemeLimit() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxThemeLimit = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxThemeLimit"
        ctrl.ToolTip = "The maximum number of themes the reseller can have."
        ctrl.Value = New Nullable(Of Double)(1.0R)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8605, 222, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
            "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf &
            "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "        </table>" & vbCrLf &
            "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8827, 191, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageViewResellerOptions() As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
        PageViewResellerOptions = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageViewResellerOptions"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control42())
        parser.AddParsedSubObject(__BuildControlLabelThemeLimit())
        parser.AddParsedSubObject(__BuildControl__control43())
        parser.AddParsedSubObject(__BuildControlNumericTextBoxThemeLimit())
        parser.AddParsedSubObject(__BuildControl__control44())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8022, 1018, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9040, 6, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9128, 10, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlGridMembers() As interface_base_usercontrols_users_ascx
        Dim ctrl As New interface_base_usercontrols_users_ascx()
        GridMembers = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "GridMembers"
        ctrl.AlwaysShowMessage = False
        ctrl.EnableGridSettings = False
        ctrl.CanAddNew = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9254, 6, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageViewRoleMembers() As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
        PageViewRoleMembers = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageViewRoleMembers"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control46())
        parser.AddParsedSubObject(__BuildControlGridMembers())
        parser.AddParsedSubObject(__BuildControl__control47())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9046, 236, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9282, 2, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadMultiPageRoleDetails() As Global.Telerik.Web.UI.RadMultiPage
        Dim ctrl As New Global.Telerik.Web.UI.RadMultiPage()
        RadMultiPageRoleDetails = ctrl
        ctrl.SkinID = "RadMultiPage"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadMultiPageRoleDetails"
        ctrl.SelectedIndex = 0
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control16())
        parser.AddParsedSubObject(__BuildControlPageViewRoleInformation())
        parser.AddParsedSubObject(__BuildControl__control41())
        parser.AddParsedSubObject(__BuildControlPageViewResellerOptions())
        parser.AddParsedSubObject(__BuildControl__control45())
        parser.AddParsedSubObject(__BuildControlPageViewRoleMembers())
        parser.AddParsedSubObject(__BuildControl__control48())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4036, 5271, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control49() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9307, 10, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelContainer = ctrl
        ctrl.SkinID = "Panel"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelContainer"
        ctrl.IsHeaderContainer = True
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control12())
        parser.AddParsedSubObject(__BuildControlRadTabStripRoleDetails())
        parser.AddParsedSubObject(__BuildControl__control14())
        parser.AddParsedSubObject(__BuildControlTabToolBar1())
        parser.AddParsedSubObject(__BuildControl__control15())
        parser.AddParsedSubObject(__BuildControlRadMultiPageRoleDetails())
        parser.AddParsedSubObject(__BuildControl__control49())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3124, 6212, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9336, 2, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_roledetails_ascx)
        __ctrl.DynamicTabsType = "RoleDetails"
        __ctrl.DynamicTabsTabStrip = "RadTabStripRoleDetails"
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(__BuildControlRadAjaxManager1())
        parser.AddParsedSubObject(__BuildControl__control11())
        parser.AddParsedSubObject(__BuildControlPanelContainer())
        parser.AddParsedSubObject(__BuildControl__control50())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
