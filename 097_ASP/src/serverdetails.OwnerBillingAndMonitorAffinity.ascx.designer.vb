Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class interface_base_usercontrols_serverdetails_ascx
    Inherits Global.Web.Base.ServerDetails

    <DebuggerNonUserCode>
    Private Function __BuildControlLabelOwnerId() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelOwnerId = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelOwnerId"
        ctrl.EnableViewState = False
        ctrl.Text = "Owner:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11859, 123, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control36() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11982, 98, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlUsersServerOwner() As interface_base_usercontrols_objectselection_users_ascx
        Dim ctrl As interface_base_usercontrols_objectselection_users_ascx = New interface_base_usercontrols_objectselection_users_ascx()
        UsersServerOwner = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "UsersServerOwner"
        ctrl.EnableShowAll = False
        ctrl.ShowCurrentUser = False
        ctrl.ShowSubAdmins = False
        ctrl.ShowAdmins = False
        ctrl.SkipSecurityOnBind = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12080, 165, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control37() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12245, 142, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLabelBillingId() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelBillingId = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelBillingId"
        ctrl.Text = "Billing Id:"
        ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12387, 130, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control38() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12517, 98, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlTextBoxBillingId() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxBillingId = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxBillingId"
        ctrl.MaxLength = 200
        ctrl.ToolTip = "The service's id in your billing software."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12615, 164, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control39() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12779, 142, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLabelBillingStatus() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelBillingStatus = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelBillingStatus"
        ctrl.Text = "Billing Status:"
        ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12921, 138, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control40() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13059, 98, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlDropDownListBillingStatus() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As Global.SolneZa.SDK.Web.UI.DropDownList = New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListBillingStatus = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListBillingStatus"
        ctrl.EnumType = "SolneZa.SDK.Resources.Objects.BillingStatus"
        ctrl.EnumAssembly = "SolneZa.SDK"
        ctrl.ToolTip = "The service's status in your billing software."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13157, 284, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control41() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13441, 64, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlPlaceHolderBillingInfo() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As Global.SolneZa.SDK.Web.UI.PlaceHolder = New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderBillingInfo = ctrl
        ctrl.ID = "PlaceHolderBillingInfo"
        Dim firstLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control35()
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(firstLiteral)
        parser.AddParsedSubObject(Me.__BuildControlLabelOwnerId())
        parser.AddParsedSubObject(Me.__BuildControl__control36())
        parser.AddParsedSubObject(Me.__BuildControlUsersServerOwner())
        parser.AddParsedSubObject(Me.__BuildControl__control37())
        parser.AddParsedSubObject(Me.__BuildControlLabelBillingId())
        parser.AddParsedSubObject(Me.__BuildControl__control38())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxBillingId())
        parser.AddParsedSubObject(Me.__BuildControl__control39())
        parser.AddParsedSubObject(Me.__BuildControlLabelBillingStatus())
        parser.AddParsedSubObject(Me.__BuildControl__control40())
        parser.AddParsedSubObject(Me.__BuildControlDropDownListBillingStatus())
        parser.AddParsedSubObject(Me.__BuildControl__control41())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11700, 1830, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control42() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13530, 14, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control45() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13626, 22, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLabelMonitorAffinity() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelMonitorAffinity = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelMonitorAffinity"
        ctrl.EnableViewState = False
        ctrl.Text = "Monitor Affinity:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13648, 167, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control46() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13815, 18, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control44() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim firstLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control45()
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(firstLiteral)
        parser.AddParsedSubObject(Me.__BuildControlLabelMonitorAffinity())
        parser.AddParsedSubObject(Me.__BuildControl__control46())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 13604, 234, False})
        Return cell
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control48() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13879, 22, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlMonitorAffinity() As interface_base_usercontrols_objectselection_serviceaffinity_ascx
        Dim ctrl As interface_base_usercontrols_objectselection_serviceaffinity_ascx = New interface_base_usercontrols_objectselection_serviceaffinity_ascx()
        MonitorAffinity = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "MonitorAffinity"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13901, 59, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control49() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13960, 22, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLabelRestartMonitorForAffinity() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelRestartMonitorForAffinity = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelRestartMonitorForAffinity"
        ctrl.EnableViewState = True
        ctrl.Text = "You must restart the monitor before setting the affinity"
        ctrl.Visible = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13982, 206, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control50() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14188, 18, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control47() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim firstLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control48()
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(firstLiteral)
        parser.AddParsedSubObject(Me.__BuildControlMonitorAffinity())
        parser.AddParsedSubObject(Me.__BuildControl__control49())
        parser.AddParsedSubObject(Me.__BuildControlLabelRestartMonitorForAffinity())
        parser.AddParsedSubObject(Me.__BuildControl__control50())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 13856, 355, False})
        Return cell
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control43(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control44()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control47()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControlTRMonitorAffinity() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        TRMonitorAffinity = row
        row.ID = "TRMonitorAffinity"
        Me.__BuildControl__control43(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 13544, 686, False})
        Return row
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control51() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14230, 80, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLabelMonitorPriority() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelMonitorPriority = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelMonitorPriority"
        ctrl.EnableViewState = False
        ctrl.Text = "Monitor Priority:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14310, 167, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control52() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14477, 86, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlDropDownListMonitorPriority() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As Global.SolneZa.SDK.Web.UI.DropDownList = New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListMonitorPriority = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListMonitorPriority"
        ctrl.EnumAssembly = "SolneZa.SDK"
        ctrl.EnumType = "SolneZa.SDK.Resources.Objects.ProcessPriorityClass"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14563, 281, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control53() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14844, 56, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control56() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14999, 22, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLabelCustomThumbPrint() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelCustomThumbPrint = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCustomThumbPrint"
        ctrl.Text = "Custom Thumbprint:"
        ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15021, 144, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control57() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15165, 18, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control55() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim firstLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control56()
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(firstLiteral)
        parser.AddParsedSubObject(Me.__BuildControlLabelCustomThumbPrint())
        parser.AddParsedSubObject(Me.__BuildControl__control57())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 14977, 211, False})
        Return cell
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control59() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15229, 22, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlTextBoxCustomThumbPrint() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxCustomThumbPrint = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxCustomThumbPrint"
        ctrl.MaxLength = 100
        ctrl.ToolTip = "Use this field to configure a custom certificate for the remote server. The certificate must already be installed. This can be used to configure the monitor to use a wildcard certificate."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15251, 316, False})
        Return ctrl
    End Function

End Class
End Namespace
