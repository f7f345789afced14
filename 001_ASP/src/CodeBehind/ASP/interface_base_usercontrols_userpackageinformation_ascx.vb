Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/UserPackageInformation.ascx (absent from the
    ''' source), built from its markup (157): the package tab (status, record information and Save
    ''' button behind their permissions, message), the summary tab and the actions tab.
    ''' </summary>
    Public Class interface_base_usercontrols_userpackageinformation_ascx
        Inherits Global.Web.Base.UserPackageInformation

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/UserPackageInformation.ascx"
        End Sub

        ''' <summary>Adds the controls in order; a string is markup.</summary>
        Private Shared Sub Add(parent As Control, ParamArray children As Object())
            Dim parser As IParserAccessor = parent
            For Each child As Object In children
                If TypeOf child Is String Then
                    parser.AddParsedSubObject(New LiteralControl(CStr(child)))
                Else
                    parser.AddParsedSubObject(CType(child, Control))
                End If
            Next
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Const Spacer As String = "<tr><td class=""SolneZa_VerticalSpacer"" colspan=""2""></td></tr>"
            Const TableStart As String = "<table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & Spacer

            PanelContainer = New Global.SolneZa.SDK.Web.UI.Panel() With {.SkinID = "Panel", .ID = "PanelContainer", .IsHeaderContainer = True}
            RadTabStripPackageHome = New Global.Telerik.Web.UI.RadTabStrip() With {.SkinID = "RadTabStrip", .ID = "RadTabStripPackageHome", .MultiPageID = "RadMultiPagePackageHome", .SelectedIndex = 0}
            TabPackageInfo = New Global.Telerik.Web.UI.RadTab() With {.ID = "TabPackageInfo", .Text = "$[UserPackage.PackageName]", .PageViewID = "PageViewPackageInfo"}
            TabPackageSummary = New Global.Telerik.Web.UI.RadTab() With {.ID = "TabPackageSummary", .Text = "Summary", .PageViewID = "PageViewPackageSummary"}
            TabPackageActions = New Global.Telerik.Web.UI.RadTab() With {.ID = "TabPackageActions", .Text = "Actions", .PageViewID = "PageViewPackageActions"}
            RadTabStripPackageHome.Tabs.Add(TabPackageInfo)
            RadTabStripPackageHome.Tabs.Add(TabPackageSummary)
            RadTabStripPackageHome.Tabs.Add(TabPackageActions)
            RadMultiPagePackageHome = New Global.Telerik.Web.UI.RadMultiPage() With {.SkinID = "RadMultiPage", .ID = "RadMultiPagePackageHome", .SelectedIndex = 0}

            PageViewPackageInfo = New Global.Telerik.Web.UI.RadPageView() With {.ID = "PageViewPackageInfo", .SkinID = "RadPageView"}
            Dim statusLabel As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelUserPackageStatus", .SkinID = "Label", .EnableViewState = False, .Text = "Status:"}
            LabelUserPackageStatusDisplay = New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelUserPackageStatusDisplay", .SkinID = "Label", .EnableViewState = False, .EnumType = "SolneZa.SDK.Resources.Objects.PackageStatus", .EnumAssembly = "SolneZa.SDK"}
            PlaceHolderRecordInformation = New Global.SolneZa.SDK.Web.UI.PlaceHolder() With {.ID = "PlaceHolderRecordInformation",
                .RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,8})({07405876-e8c2-4b24-a774-4ef57f596384,-1,16})"}
            Dim record As New interface_base_usercontrols_recordinformation_ascx()
            RecordInformation1 = record
            record.InitializeAsUserControl(Me.Page)
            record.ID = "RecordInformation1"
            ButtonSavePackage = New Global.SolneZa.SDK.Web.UI.Button() With {.ID = "ButtonSavePackage", .SkinID = "SaveButton", .EnableViewState = False, .Text = "Save", .DefaultButton = True}
            Message1 = New Global.SolneZa.SDK.Web.UI.Message() With {.ID = "Message1", .SkinID = "Message"}
            Add(PlaceHolderRecordInformation, record, "<tr><td class=""SolneZa_MediumVerticalSpacer"" colspan=""2""></td></tr><tr><td class=""Centered"" colspan=""2"">", ButtonSavePackage, "</td></tr>")
            Add(PageViewPackageInfo, "<div class=""ObjectInformationContainer"">" & TableStart & "<tr><td class=""FieldName"">", statusLabel, "</td><td class=""FieldValue"">", LabelUserPackageStatusDisplay, "</td></tr>",
                PlaceHolderRecordInformation, "<tr><td class=""Centered SolneZa_VerticalSpacer"" colspan=""2"">", Message1, "</td></tr></table></div>")

            PageViewPackageSummary = New Global.Telerik.Web.UI.RadPageView() With {.ID = "PageViewPackageSummary", .SkinID = "RadPageView"}
            PlaceHolderSummary = New Global.SolneZa.SDK.Web.UI.PlaceHolder() With {.ID = "PlaceHolderSummary"}
            Add(PageViewPackageSummary, TableStart, PlaceHolderSummary, Spacer & "</table>")

            PageViewPackageActions = New Global.Telerik.Web.UI.RadPageView() With {.ID = "PageViewPackageActions", .SkinID = "RadPageView"}
            PanelActions = New Global.SolneZa.SDK.Web.UI.Panel() With {.ID = "PanelActions"}
            PlaceHolderActions = New Global.SolneZa.SDK.Web.UI.PlaceHolder() With {.ID = "PlaceHolderActions"}
            Add(PanelActions, TableStart, PlaceHolderActions, Spacer & "</table>")
            Add(PageViewPackageActions, PanelActions)

            Add(RadMultiPagePackageHome, PageViewPackageInfo, PageViewPackageSummary, PageViewPackageActions)
            Add(PanelContainer, "<div class=""BottomBorder"">", RadTabStripPackageHome, "</div>", RadMultiPagePackageHome)
            Add(Me, PanelContainer)
        End Sub

    End Class
End Namespace
