Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class interface_support_usercontrols_supportticketdetails_ascx
    Inherits Global.Web.Support.SupportTicketDetails

    Private Shared __stringResource As Object

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListOptionsRelatedService() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As Global.SolneZa.SDK.Web.UI.DropDownList = New Global.SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListOptionsRelatedService = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListOptionsRelatedService"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 20656, 127, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control142() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 20783, 142, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelOptionsSubject() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelOptionsSubject = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelOptionsSubject"
        ctrl.Text = "Subject:"
        ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 20925, 132, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control143() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 21057, 98, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxOptionsSubject() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxOptionsSubject = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxOptionsSubject"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 21155, 100, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control144() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        <div class=""Validator"">")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 21255, 49, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidatorOptionsSubject() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim ctrl As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator = New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
        Me.RequiredFieldValidatorOptionsSubject = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RequiredFieldValidatorOptionsSubject"
        ctrl.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        ctrl.ControlToValidate = "TextBoxOptionsSubject"
        ctrl.ValidationGroup = "TicketOptions"
        ctrl.ErrorMessage = "The subject is required."
        ctrl.SetFocusOnError = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 21304, 249, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control145() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("</div>" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 21553, 148, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelAssignedTo() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelAssignedTo = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelAssignedTo"
        ctrl.Text = "Assigned To:"
        ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 21701, 132, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control146() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 21833, 98, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlUsersAssignedTo() As interface_base_usercontrols_objectselection_users_ascx
        Dim ctrl As interface_base_usercontrols_objectselection_users_ascx = New interface_base_usercontrols_objectselection_users_ascx()
        Me.UsersAssignedTo = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "UsersAssignedTo"
        ctrl.AutoDataBind = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 21931, 70, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control147() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22001, 223, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageViewSupportTicketOptions() As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As Global.Telerik.Web.UI.RadPageView = New Global.Telerik.Web.UI.RadPageView()
        Me.PageViewSupportTicketOptions = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageViewSupportTicketOptions"
        Dim literal134 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control134()
        Dim labelStatus As Global.SolneZa.SDK.Web.UI.Label
        Dim literal139 As Global.System.Web.UI.LiteralControl
        Dim dropDownStatus As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim literal140 As Global.System.Web.UI.LiteralControl
        Dim labelRelatedService As Global.SolneZa.SDK.Web.UI.Label
        Dim literal141 As Global.System.Web.UI.LiteralControl
        Dim dropDownRelatedService As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim literal142 As Global.System.Web.UI.LiteralControl
        Dim labelSubject As Global.SolneZa.SDK.Web.UI.Label
        Dim literal143 As Global.System.Web.UI.LiteralControl
        Dim labelDepartment As Global.SolneZa.SDK.Web.UI.Label
        Dim textBoxSubject As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literal144 As Global.System.Web.UI.LiteralControl
        Dim validatorSubject As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim literal145 As Global.System.Web.UI.LiteralControl
        Dim labelAssigned As Global.SolneZa.SDK.Web.UI.Label
        Dim literal146 As Global.System.Web.UI.LiteralControl
        Dim usersAssigned As interface_base_usercontrols_objectselection_users_ascx
        Dim literal147 As Global.System.Web.UI.LiteralControl
        Dim literal135 As Global.System.Web.UI.LiteralControl
        Dim dropDownDepartment As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim literal136 As Global.System.Web.UI.LiteralControl
        Dim labelPriority As Global.SolneZa.SDK.Web.UI.Label
        Dim literal137 As Global.System.Web.UI.LiteralControl
        Dim dropDownPriority As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim literal138 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal134)
        labelDepartment = Me.__BuildControlLabelOptionsDepartment()
        parser.AddParsedSubObject(labelDepartment)
        literal135 = Me.__BuildControl__control135()
        parser.AddParsedSubObject(literal135)
        dropDownDepartment = Me.__BuildControlDropDownListOptionsDepartment()
        parser.AddParsedSubObject(dropDownDepartment)
        literal136 = Me.__BuildControl__control136()
        parser.AddParsedSubObject(literal136)
        labelPriority = Me.__BuildControlLabelOptionsPriority()
        parser.AddParsedSubObject(labelPriority)
        literal137 = Me.__BuildControl__control137()
        parser.AddParsedSubObject(literal137)
        dropDownPriority = Me.__BuildControlDropDownListOptionsPriority()
        parser.AddParsedSubObject(dropDownPriority)
        literal138 = Me.__BuildControl__control138()
        parser.AddParsedSubObject(literal138)
        labelStatus = Me.__BuildControlLabelOptionsStatus()
        parser.AddParsedSubObject(labelStatus)
        literal139 = Me.__BuildControl__control139()
        parser.AddParsedSubObject(literal139)
        dropDownStatus = Me.__BuildControlDropDownListOptionsStatus()
        parser.AddParsedSubObject(dropDownStatus)
        literal140 = Me.__BuildControl__control140()
        parser.AddParsedSubObject(literal140)
        labelRelatedService = Me.__BuildControlLabelOptionsRelatedService()
        parser.AddParsedSubObject(labelRelatedService)
        literal141 = Me.__BuildControl__control141()
        parser.AddParsedSubObject(literal141)
        dropDownRelatedService = Me.__BuildControlDropDownListOptionsRelatedService()
        parser.AddParsedSubObject(dropDownRelatedService)
        literal142 = Me.__BuildControl__control142()
        parser.AddParsedSubObject(literal142)
        labelSubject = Me.__BuildControlLabelOptionsSubject()
        parser.AddParsedSubObject(labelSubject)
        literal143 = Me.__BuildControl__control143()
        parser.AddParsedSubObject(literal143)
        textBoxSubject = Me.__BuildControlTextBoxOptionsSubject()
        parser.AddParsedSubObject(textBoxSubject)
        literal144 = Me.__BuildControl__control144()
        parser.AddParsedSubObject(literal144)
        validatorSubject = Me.__BuildControlRequiredFieldValidatorOptionsSubject()
        parser.AddParsedSubObject(validatorSubject)
        literal145 = Me.__BuildControl__control145()
        parser.AddParsedSubObject(literal145)
        labelAssigned = Me.__BuildControlLabelAssignedTo()
        parser.AddParsedSubObject(labelAssigned)
        literal146 = Me.__BuildControl__control146()
        parser.AddParsedSubObject(literal146)
        usersAssigned = Me.__BuildControlUsersAssignedTo()
        parser.AddParsedSubObject(usersAssigned)
        literal147 = Me.__BuildControl__control147()
        parser.AddParsedSubObject(literal147)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 18258, 3988, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control148() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22246, 6, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadMultiPageSupportTicketDetails() As Global.Telerik.Web.UI.RadMultiPage
        Dim ctrl As Global.Telerik.Web.UI.RadMultiPage = New Global.Telerik.Web.UI.RadMultiPage()
        Me.RadMultiPageSupportTicketDetails = ctrl
        ctrl.SkinID = "RadMultiPage"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadMultiPageSupportTicketDetails"
        ctrl.SelectedIndex = 0
        Dim literal7 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control7()
        Dim pageViewDetails As Global.Telerik.Web.UI.RadPageView
        Dim literal97 As Global.System.Web.UI.LiteralControl
        Dim pageViewNotes As Global.Telerik.Web.UI.RadPageView
        Dim literal133 As Global.System.Web.UI.LiteralControl
        Dim pageViewOptions As Global.Telerik.Web.UI.RadPageView
        Dim literal148 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal7)
        pageViewDetails = Me.__BuildControlPageViewSupportTicketDetails()
        parser.AddParsedSubObject(pageViewDetails)
        literal97 = Me.__BuildControl__control97()
        parser.AddParsedSubObject(literal97)
        pageViewNotes = Me.__BuildControlPageViewSupportTicketNotes()
        parser.AddParsedSubObject(pageViewNotes)
        literal133 = Me.__BuildControl__control133()
        parser.AddParsedSubObject(literal133)
        pageViewOptions = Me.__BuildControlPageViewSupportTicketOptions()
        parser.AddParsedSubObject(pageViewOptions)
        literal148 = Me.__BuildControl__control148()
        parser.AddParsedSubObject(literal148)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1415, 20860, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control149() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22275, 10, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Panel = New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelContainer = ctrl
        ctrl.SkinID = "Panel"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelContainer"
        ctrl.IsHeaderContainer = True
        Dim literal3 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control3()
        Dim tabStrip As Global.Telerik.Web.UI.RadTabStrip
        Dim literal5 As Global.System.Web.UI.LiteralControl
        Dim toolBar As interface_base_usercontrols_tabtoolbar_ascx
        Dim literal6 As Global.System.Web.UI.LiteralControl
        Dim multiPage As Global.Telerik.Web.UI.RadMultiPage
        Dim literal149 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal3)
        tabStrip = Me.__BuildControlRadTabStripSupportTicketDetails()
        parser.AddParsedSubObject(tabStrip)
        literal5 = Me.__BuildControl__control5()
        parser.AddParsedSubObject(literal5)
        toolBar = Me.__BuildControlTabToolBar1()
        parser.AddParsedSubObject(toolBar)
        literal6 = Me.__BuildControl__control6()
        parser.AddParsedSubObject(literal6)
        multiPage = Me.__BuildControlRadMultiPageSupportTicketDetails()
        parser.AddParsedSubObject(multiPage)
        literal149 = Me.__BuildControl__control149()
        parser.AddParsedSubObject(literal149)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 498, 21806, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control150() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22304, 2, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadScriptBlock1() As Global.Telerik.Web.UI.RadScriptBlock
        Dim ctrl As Global.Telerik.Web.UI.RadScriptBlock = New Global.Telerik.Web.UI.RadScriptBlock()
        Me.RadScriptBlock1 = ctrl
        ctrl.ID = "RadScriptBlock1"
        ctrl.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf Me.__RenderRadScriptBlock1))
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22306, 3523, False})
        Return ctrl
    End Function

    Private Sub __RenderRadScriptBlock1(ByVal __w As Global.System.Web.UI.HtmlTextWriter, ByVal parameterContainer As Global.System.Web.UI.Control)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Support/UserControls/SupportTicketDetails.ascx", 22366, 44, True})
        __w.Write(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "function ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Support/UserControls/SupportTicketDetails.ascx", 22410, 16, False})
        __w.Write(Me.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Support/UserControls/SupportTicketDetails.ascx", 22426, 54, True})
        __w.Write("AjaxRequestStart(sender, args){" & vbCrLf & "    var tab = $find(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Support/UserControls/SupportTicketDetails.ascx", 22480, 49, False})
        __w.Write(Me.RadTabStripSupportTicketDetails.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Support/UserControls/SupportTicketDetails.ascx", 22529, 71, True})
        __w.Write(""");" & vbCrLf & vbCrLf & "    if(tab.get_selectedTab().get_index()==0){" & vbCrLf & "        if($get(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Support/UserControls/SupportTicketDetails.ascx", 22600, 38, False})
        __w.Write(Me.FileUploadAttachment.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Support/UserControls/SupportTicketDetails.ascx", 22638, 12, True})
        __w.Write(""") && $get(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Support/UserControls/SupportTicketDetails.ascx", 22650, 38, False})
        __w.Write(Me.FileUploadAttachment.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Support/UserControls/SupportTicketDetails.ascx", 22688, 85, True})
        __w.Write(""").value){" & vbCrLf & "            args.set_enableAjax(false);" & vbCrLf & "        }" & vbCrLf & "    }" & vbCrLf & "}" & vbCrLf & vbCrLf & "function ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Support/UserControls/SupportTicketDetails.ascx", 22773, 16, False})
        __w.Write(Me.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Support/UserControls/SupportTicketDetails.ascx", 22789, 46, True})
        __w.Write("UpdateToolBarButtons(){" & vbCrLf & "    var tab = $find(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Support/UserControls/SupportTicketDetails.ascx", 22835, 49, False})
        __w.Write(Me.RadTabStripSupportTicketDetails.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Support/UserControls/SupportTicketDetails.ascx", 22884, 25, True})
        __w.Write(""");" & vbCrLf & "    var tb = $find(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Support/UserControls/SupportTicketDetails.ascx", 22909, 37, False})
        __w.Write(Me.TabToolBar1.ToolBar.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Support/UserControls/SupportTicketDetails.ascx", 22946, 2858, True})
        Me.WriteUTF8ResourceString(__w, 0, 2858, True)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_support_usercontrols_supportticketdetails_ascx)
        Dim ajaxManager As Global.Telerik.Web.UI.RadAjaxManagerProxy = Me.__BuildControlRadAjaxManager1()
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim panel As Global.SolneZa.SDK.Web.UI.Panel
        Dim literal150 As Global.System.Web.UI.LiteralControl
        Dim scriptBlock As Global.Telerik.Web.UI.RadScriptBlock
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(ajaxManager)
        literal2 = Me.__BuildControl__control2()
        parser.AddParsedSubObject(literal2)
        panel = Me.__BuildControlPanelContainer()
        parser.AddParsedSubObject(panel)
        literal150 = Me.__BuildControl__control150()
        parser.AddParsedSubObject(literal150)
        scriptBlock = Me.__BuildControlRadScriptBlock1()
        parser.AddParsedSubObject(scriptBlock)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
    End Sub

End Class
End Namespace
