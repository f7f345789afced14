Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_usercontrols_gamekeys_ascx
        Inherits Global.Web.GameHosting.GameKeys1

        Private Shared __initialized As Boolean

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/GameKeys.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControlGridGameKeys() As interface_base_usercontrols_grid_grid_ascx
            Dim ctrl As New interface_base_usercontrols_grid_grid_ascx()
            Me.GridGameKeys = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "GridGameKeys"
            ctrl.CanAddNew = True
            ctrl.DataSourceAssembly = "SolneZa.GameHosting.SDK"
            ctrl.DataSourceClass = "SolneZa.GameHosting.SDK.Objects.GameKey"
            ctrl.OnRowClickUrl = "~/Interface/GameHosting/EditGameKey.aspx?gameid={0}&gamekey={1}"
            ctrl.AddNewUrl = "~/Interface/GameHosting/CreateGameKey.aspx?gameid=$[gameid]"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "            <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"" align=""center"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName Top"">" & vbCrLf & "                        ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelKeys() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelKeys = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelKeys"
            ctrl.Text = "Keys:"
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxKeys() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxKeys = ctrl
            ctrl.SkinID = "TextArea"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxKeys"
            ctrl.TextMode = TextBoxMode.MultiLine
            ctrl.ToolTip = "Enter the keys to import. One per line."
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelServer() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelServer = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelServer"
            ctrl.Text = "Server:"
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlServers1() As interface_base_usercontrols_objectselection_servers_ascx
            Dim ctrl As New interface_base_usercontrols_objectselection_servers_ascx()
            Me.Servers1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Servers1"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("AddEmptyItem", "true")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("UseDefaultDataSource", "true")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("BlankText", "All servers")
            ctrl.AutoDataBind = True
            ctrl.AutoPostBack = False
            ctrl.ToolTip = "Select the server where the keys will be used. Leave blank to use the keys on any server. If the specified server is deleted, the keys are also deleted."
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxHide() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxHide = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.Checked = True
            ctrl.ID = "CheckBoxHide"
            ctrl.Text = "Hide"
            ctrl.ToolTip = "Specify if the keys are hidden when used in the command line."
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxReusable() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxReusable = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.Checked = True
            ctrl.ID = "CheckBoxReusable"
            ctrl.Text = "Reusable"
            ctrl.ToolTip = "Specify if the keys can be reused. If unchecked, the key will be deleted when the game service is deleted."
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td colspan=""2"" class=""SolneZa_VerticalSpacer"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""Centered"" colspan=""2"">" & vbCrLf & "                        ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLinkButtonImport() As Global.SolneZa.SDK.Web.UI.LinkButton
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.LinkButton()
            Me.LinkButtonImport = ctrl
            ctrl.SkinID = "LinkButton"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LinkButtonImport"
            ctrl.Text = "[ Import ]"
            ctrl.DisableOnSubmit = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHyperLinkCancel() As Global.SolneZa.SDK.Web.UI.HyperLink
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.HyperLink()
            Me.HyperLinkCancel = ctrl
            ctrl.SkinID = "HyperLinkCommand"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "HyperLinkCancel"
            ctrl.NavigateUrl = "javascript: void ShowImportDialog();"
            ctrl.Text = "[ Cancel ]"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""Centered SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPanelImport() As Global.SolneZa.SDK.Web.UI.Panel
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
            Me.PanelImport = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PanelImport"
            ctrl.CssClass = "HiddenToolBarPopupPanel ToolBarPopupPanel"
            Dim literal2 As LiteralControl = __BuildControl__control2()
            Dim checkHide As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim literal7 As LiteralControl
            Dim checkReusable As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim literal8 As LiteralControl
            Dim linkImport As Global.SolneZa.SDK.Web.UI.LinkButton
            Dim literal9 As LiteralControl
            Dim linkCancel As Global.SolneZa.SDK.Web.UI.HyperLink
            Dim literal10 As LiteralControl
            Dim labelKeysCtrl As Global.SolneZa.SDK.Web.UI.Label
            Dim literal3 As LiteralControl
            Dim textKeys As Global.SolneZa.SDK.Web.UI.TextBox
            Dim literal4 As LiteralControl
            Dim labelServerCtrl As Global.SolneZa.SDK.Web.UI.Label
            Dim literal5 As LiteralControl
            Dim servers As interface_base_usercontrols_objectselection_servers_ascx
            Dim literal6 As LiteralControl
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal2)
            labelKeysCtrl = __BuildControlLabelKeys()
            parser.AddParsedSubObject(labelKeysCtrl)
            literal3 = __BuildControl__control3()
            parser.AddParsedSubObject(literal3)
            textKeys = __BuildControlTextBoxKeys()
            parser.AddParsedSubObject(textKeys)
            literal4 = __BuildControl__control4()
            parser.AddParsedSubObject(literal4)
            labelServerCtrl = __BuildControlLabelServer()
            parser.AddParsedSubObject(labelServerCtrl)
            literal5 = __BuildControl__control5()
            parser.AddParsedSubObject(literal5)
            servers = __BuildControlServers1()
            parser.AddParsedSubObject(servers)
            literal6 = __BuildControl__control6()
            parser.AddParsedSubObject(literal6)
            checkHide = __BuildControlCheckBoxHide()
            parser.AddParsedSubObject(checkHide)
            literal7 = __BuildControl__control7()
            parser.AddParsedSubObject(literal7)
            checkReusable = __BuildControlCheckBoxReusable()
            parser.AddParsedSubObject(checkReusable)
            literal8 = __BuildControl__control8()
            parser.AddParsedSubObject(literal8)
            linkImport = __BuildControlLinkButtonImport()
            parser.AddParsedSubObject(linkImport)
            literal9 = __BuildControl__control9()
            parser.AddParsedSubObject(literal9)
            linkCancel = __BuildControlHyperLinkCancel()
            parser.AddParsedSubObject(linkCancel)
            literal10 = __BuildControl__control10()
            parser.AddParsedSubObject(literal10)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_gamekeys_ascx)
            Dim grid As interface_base_usercontrols_grid_grid_ascx = __BuildControlGridGameKeys()
            Dim panel As Global.SolneZa.SDK.Web.UI.Panel
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(grid)
            panel = __BuildControlPanelImport()
            parser.AddParsedSubObject(panel)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control1))
        End Sub

        Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            __w.Write(vbCrLf & "<div style=""width:100%;height:100%;position:relative;"">" & vbCrLf)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf)
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "</div>" & vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "    function ShowImportDialog() {" & vbCrLf & "        SolneZa.LayoutManager.fade('")
            __w.Write(PanelImport.ClientID)
            __w.Write("');" & vbCrLf & "    }" & vbCrLf & "</script>")
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
