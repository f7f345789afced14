Imports System.Web.Profile
Imports System.Web.UI
Imports Telerik.Web.UI

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_usercontrols_datacenterlicensedetails_ascx
        Inherits Global.DatacenterLicenseDetails

        Private Shared initialized As Boolean

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DatacenterLicenseDetails.ascx"
            If Not initialized Then
                initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As DefaultProfile
            Get
                Return CType(Me.Context.Profile, DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        Private Function BuildControlRadAjaxManager1() As RadAjaxManagerProxy
            Dim proxy As New RadAjaxManagerProxy()
            RadAjaxManager1 = proxy
            proxy.ID = "RadAjaxManager1"
            Return proxy
        End Function

        Private Function BuildLiteral2() As LiteralControl
            Return New LiteralControl(vbCrLf)
        End Function

        Private Function BuildLiteral3() As LiteralControl
            Return New LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
        End Function

        Private Function BuildControlTabLicenseInfo() As RadTab
            Dim tab As New RadTab()
            TabLicenseInfo = tab
            tab.ApplyStyleSheetSkin(Me.Page)
            tab.Text = "License Settings"
            tab.PageViewID = "PageViewLicenseInformation"
            CType(tab, IAttributeAccessor).SetAttribute("ID", "TabLicenseInfo")
            Return tab
        End Function

        Private Sub BuildTabs(ByVal tabs As RadTabCollection)
            Dim tab As RadTab = BuildControlTabLicenseInfo()
            tabs.Add(tab)
        End Sub

        Private Function BuildControlRadTabStripLicenseDetails() As RadTabStrip
            Dim tabStrip As New RadTabStrip()
            RadTabStripLicenseDetails = tabStrip
            tabStrip.SkinID = "RadTabStrip"
            tabStrip.ApplyStyleSheetSkin(Me.Page)
            tabStrip.ID = "RadTabStripLicenseDetails"
            tabStrip.MultiPageID = "RadMultiPageLicenseDetails"
            tabStrip.SelectedIndex = 0
            BuildTabs(tabStrip.Tabs)
            Return tabStrip
        End Function

        Private Function BuildLiteral5() As LiteralControl
            Return New LiteralControl(vbCrLf & "    ")
        End Function

        Private Function BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
            Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
            TabToolBar1 = CType(toolBar, Global.Web.Base.TabToolBar)
            toolBar.InitializeAsUserControl(Me.Page)
            toolBar.ID = "TabToolBar1"
            Return toolBar
        End Function

        Private Function BuildLiteral6() As LiteralControl
            Return New LiteralControl(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf)
        End Function

        Private Function BuildLiteral7() As LiteralControl
            Return New LiteralControl(vbCrLf & "        ")
        End Function

        Private Function BuildLiteral8() As LiteralControl
            Return New LiteralControl(vbCrLf & "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        End Function

        Private Function BuildControlLabelLicense() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelLicense = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelLicense"
            label.Text = "License:"
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildLiteral9() As LiteralControl
            Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        End Function

        Private Function BuildControlLabelLicenseDisplay() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelLicenseDisplay = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelLicenseDisplay"
            Return label
        End Function

        Private Function BuildLiteral10() As LiteralControl
            Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        End Function

        Private Function BuildControlLabelStatus() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelStatus = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelStatus"
            label.Text = "Status:"
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildLiteral11() As LiteralControl
            Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        End Function

        Private Function BuildControlDropDownListStatus() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim list As New Global.SolneZa.SDK.Web.UI.DropDownList()
            DropDownListStatus = list
            list.SkinID = "DropDownList"
            list.ApplyStyleSheetSkin(Me.Page)
            list.ID = "DropDownListStatus"
            list.EnumType = "SolneZa.SDK.Resources.Objects.BillingStatus"
            list.EnumAssembly = "SolneZa.SDK"
            Return list
        End Function

        Private Function BuildLiteral12() As LiteralControl
            Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName Top"">" & vbCrLf & "                        ")
        End Function

        Private Function BuildControlLabelNotes() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelNotes = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelNotes"
            label.Text = "Notes:"
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildLiteral13() As LiteralControl
            Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        End Function

        Private Function BuildControlTextBoxNotes() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim box As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxNotes = box
            box.SkinID = "TextArea"
            box.ApplyStyleSheetSkin(Me.Page)
            box.ID = "TextBoxNotes"
            box.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            Return box
        End Function

        Private Function BuildLiteral14() As LiteralControl
            Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        End Function

        Private Function BuildControlLabelDCSyncUrl() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelDCSyncUrl = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelDCSyncUrl"
            label.Text = "Sync Url:"
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildLiteral15() As LiteralControl
            Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        End Function

        Private Function BuildControlTextBoxDCSyncUrl() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim box As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxDCSyncUrl = box
            box.SkinID = "TextBox"
            box.ApplyStyleSheetSkin(Me.Page)
            box.ID = "TextBoxDCSyncUrl"
            box.MaxLength = 255
            box.ToolTip = "URL to fileserver.aspx used by the datacenter client to download the game configuration files."
            Return box
        End Function

        Private Function BuildLiteral16() As LiteralControl
            Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        End Function

        Private Function BuildControlLabelDCDownloadServer() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelDCDownloadServer = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelDCDownloadServer"
            label.Text = "Download Server:"
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildLiteral17() As LiteralControl
            Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        End Function

        Private Function BuildControlTextBoxDCDownloadServer() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim box As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxDCDownloadServer = box
            box.SkinID = "TextBox"
            box.ApplyStyleSheetSkin(Me.Page)
            box.ID = "TextBoxDCDownloadServer"
            box.MaxLength = 25
            box.ToolTip = "FTP and port used by the datacenter client to download the game files."
            Return box
        End Function

        Private Function BuildLiteral18() As LiteralControl
            Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        End Function

        Private Function BuildControlLabelDCDownloadUser() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelDCDownloadUser = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelDCDownloadUser"
            label.Text = "Download User:"
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildLiteral19() As LiteralControl
            Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        End Function

        Private Function BuildControlTextBoxDCDownloadUser() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim box As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxDCDownloadUser = box
            box.SkinID = "TextBox"
            box.ApplyStyleSheetSkin(Me.Page)
            box.ID = "TextBoxDCDownloadUser"
            box.MaxLength = 25
            box.ToolTip = "FTP username used by the datacenter client to download the game configurations and files."
            Return box
        End Function

        Private Function BuildLiteral20() As LiteralControl
            Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName Top"">" & vbCrLf & "                        ")
        End Function

        Private Function BuildControlLabelDCDownloadPassword() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelDCDownloadPassword = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelDCDownloadPassword"
            label.Text = "Download Password:"
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildLiteral21() As LiteralControl
            Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        End Function

        Private Function BuildControlTextBoxDCDownloadPassword() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim box As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxDCDownloadPassword = box
            box.SkinID = "TextBox"
            box.ApplyStyleSheetSkin(Me.Page)
            box.ID = "TextBoxDCDownloadPassword"
            box.MaxLength = 25
            box.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
            box.ToolTip = "FTP password used by the datacenter client to download the game configurations and files."
            Return box
        End Function

        Private Function BuildLiteral22() As LiteralControl
            Return New LiteralControl(vbCrLf & "                        <div class=""StaticValidator"" style=""padding-top:5px;"">")
        End Function

        Private Function BuildControlLabelInformation() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelInformation = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelInformation"
            label.HtmlEncode = False
            label.Text = "Leave sync URL, download server, user and password blank to use the default settings."
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildLiteral23() As LiteralControl
            Return New LiteralControl("</div>" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        ")
        End Function

        Private Function BuildControlPageViewLicenseInformation() As RadPageView
            Dim pageView As New RadPageView()
            PageViewLicenseInformation = pageView
            pageView.SkinID = "RadPageView"
            pageView.ApplyStyleSheetSkin(Me.Page)
            pageView.ID = "PageViewLicenseInformation"
            pageView.Selected = True
            Dim parser As IParserAccessor = pageView
            parser.AddParsedSubObject(BuildLiteral8())
            parser.AddParsedSubObject(BuildControlLabelLicense())
            parser.AddParsedSubObject(BuildLiteral9())
            parser.AddParsedSubObject(BuildControlLabelLicenseDisplay())
            parser.AddParsedSubObject(BuildLiteral10())
            parser.AddParsedSubObject(BuildControlLabelStatus())
            parser.AddParsedSubObject(BuildLiteral11())
            parser.AddParsedSubObject(BuildControlDropDownListStatus())
            parser.AddParsedSubObject(BuildLiteral12())
            parser.AddParsedSubObject(BuildControlLabelNotes())
            parser.AddParsedSubObject(BuildLiteral13())
            parser.AddParsedSubObject(BuildControlTextBoxNotes())
            parser.AddParsedSubObject(BuildLiteral14())
            parser.AddParsedSubObject(BuildControlLabelDCSyncUrl())
            parser.AddParsedSubObject(BuildLiteral15())
            parser.AddParsedSubObject(BuildControlTextBoxDCSyncUrl())
            parser.AddParsedSubObject(BuildLiteral16())
            parser.AddParsedSubObject(BuildControlLabelDCDownloadServer())
            parser.AddParsedSubObject(BuildLiteral17())
            parser.AddParsedSubObject(BuildControlTextBoxDCDownloadServer())
            parser.AddParsedSubObject(BuildLiteral18())
            parser.AddParsedSubObject(BuildControlLabelDCDownloadUser())
            parser.AddParsedSubObject(BuildLiteral19())
            parser.AddParsedSubObject(BuildControlTextBoxDCDownloadUser())
            parser.AddParsedSubObject(BuildLiteral20())
            parser.AddParsedSubObject(BuildControlLabelDCDownloadPassword())
            parser.AddParsedSubObject(BuildLiteral21())
            parser.AddParsedSubObject(BuildControlTextBoxDCDownloadPassword())
            parser.AddParsedSubObject(BuildLiteral22())
            parser.AddParsedSubObject(BuildControlLabelInformation())
            parser.AddParsedSubObject(BuildLiteral23())
            Return pageView
        End Function

        Private Function BuildLiteral24() As LiteralControl
            Return New LiteralControl(vbCrLf & "    ")
        End Function

        Private Function BuildControlRadMultiPageLicenseDetails() As RadMultiPage
            Dim multiPage As New RadMultiPage()
            RadMultiPageLicenseDetails = multiPage
            multiPage.SkinID = "RadMultiPage"
            multiPage.ApplyStyleSheetSkin(Me.Page)
            multiPage.ID = "RadMultiPageLicenseDetails"
            multiPage.SelectedIndex = 0
            Dim parser As IParserAccessor = multiPage
            parser.AddParsedSubObject(BuildLiteral7())
            parser.AddParsedSubObject(BuildControlPageViewLicenseInformation())
            parser.AddParsedSubObject(BuildLiteral24())
            Return multiPage
        End Function

        Private Function BuildLiteral25() As LiteralControl
            Return New LiteralControl(vbCrLf & "</div>" & vbCrLf)
        End Function

        Private Function BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
            Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
            PanelContainer = panel
            panel.SkinID = "Panel"
            panel.ApplyStyleSheetSkin(Me.Page)
            panel.ID = "PanelContainer"
            panel.IsHeaderContainer = True
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(BuildLiteral3())
            parser.AddParsedSubObject(BuildControlRadTabStripLicenseDetails())
            parser.AddParsedSubObject(BuildLiteral5())
            parser.AddParsedSubObject(BuildControlTabToolBar1())
            parser.AddParsedSubObject(BuildLiteral6())
            parser.AddParsedSubObject(BuildControlRadMultiPageLicenseDetails())
            parser.AddParsedSubObject(BuildLiteral25())
            Return panel
        End Function

        Private Sub BuildControlTree(ByVal control As interface_base_usercontrols_datacenterlicensedetails_ascx)
            Dim parser As IParserAccessor = control
            parser.AddParsedSubObject(BuildControlRadAjaxManager1())
            parser.AddParsedSubObject(BuildLiteral2())
            parser.AddParsedSubObject(BuildControlPanelContainer())
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
        End Sub

    End Class

End Namespace
