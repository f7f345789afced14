Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/LanguageDetails.ascx (absent from the source),
    ''' built from its markup (058): the tab strip and tool bar, the language's id,
    ''' name, culture list and default flag, and its culture's formats.
    ''' </summary>
    Public Class interface_base_usercontrols_languagedetails_ascx
        Inherits Global.Web.Base.LanguageDetails

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/LanguageDetails.ascx"
        End Sub

        Private Shared Function NewLabel(id As String, text As String) As Global.SolneZa.SDK.Web.UI.Label
            Return New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = id, .Text = text}
        End Function

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            RadAjaxManager1 = New Global.Telerik.Web.UI.RadAjaxManagerProxy() With {.ID = "RadAjaxManager1"}
            PanelContainer = New Global.SolneZa.SDK.Web.UI.Panel() With {.SkinID = "Panel", .ID = "PanelContainer"}
            RadTabStripLanguageDetails = New Global.Telerik.Web.UI.RadTabStrip() With {.SkinID = "RadTabStrip", .ID = "RadTabStripLanguageDetails", .MultiPageID = "RadMultiPageLanguageDetails", .SelectedIndex = 0}
            TabLanguageInfo = New Global.Telerik.Web.UI.RadTab() With {.Text = "Language Information", .PageViewID = "PageViewLanguageInfo", .Selected = True, .Visible = False, .ID = "TabLanguageInfo"}
            RadTabStripLanguageDetails.Tabs.Add(TabLanguageInfo)
            Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
            TabToolBar1 = toolBar
            toolBar.InitializeAsUserControl(Me.Page)
            toolBar.ID = "TabToolBar1"
            RadMultiPageLanguageDetails = New Global.Telerik.Web.UI.RadMultiPage() With {.SkinID = "RadMultiPage", .ID = "RadMultiPageLanguageDetails", .SelectedIndex = 0}
            PageViewLanguageInfo = New Global.Telerik.Web.UI.RadPageView() With {.ID = "PageViewLanguageInfo", .SkinID = "RadPageView"}
            LabelId = NewLabel("LabelId", "Id:")
            LabelIdDisplay = NewLabel("LabelIdDisplay", String.Empty)
            LabelName = NewLabel("LabelName", "Name:")
            TextBoxName = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxName"}
            DropDownListLanguages = New Global.SolneZa.SDK.Web.UI.DropDownList() With {.SkinID = "DropDownList", .ID = "DropDownListLanguages", .AutoPostBack = True, .DataTextField = "NativeName", .DataValueField = "Name"}
            CheckBoxDefault = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxDefault", .Text = "Default language"}
            LabelNumberFormat = NewLabel("LabelNumberFormat", "Number Format:")
            LabelNumberDisplay = NewLabel("LabelNumberDisplay", String.Empty)
            LabelTimeFormat = NewLabel("LabelTimeFormat", "Time Format:")
            LabelTimeDisplay = NewLabel("LabelTimeDisplay", String.Empty)
            LabelShortDateFormat = NewLabel("LabelShortDateFormat", "Short Date Format:")
            LabelShortDateDisplay = NewLabel("LabelShortDateDisplay", String.Empty)
            LabelLongDateFormat = NewLabel("LabelLongDateFormat", "Long Date Format:")
            LabelLongDateDisplay = NewLabel("LabelLongDateDisplay", String.Empty)

            Dim view As IParserAccessor = PageViewLanguageInfo
            view.AddParsedSubObject(New LiteralControl("<table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table""><tr><td class=""SolneZa_VerticalSpacer"" colspan=""2""></td></tr>"))
            For Each row As Control() In New Control()() {
                    New Control() {LabelId, LabelIdDisplay}, New Control() {LabelName, TextBoxName, DropDownListLanguages}, New Control() {Nothing, CheckBoxDefault},
                    New Control() {LabelNumberFormat, LabelNumberDisplay}, New Control() {LabelTimeFormat, LabelTimeDisplay},
                    New Control() {LabelShortDateFormat, LabelShortDateDisplay}, New Control() {LabelLongDateFormat, LabelLongDateDisplay}}
                view.AddParsedSubObject(New LiteralControl("<tr><td class=""FieldName"">"))
                If row(0) IsNot Nothing Then view.AddParsedSubObject(row(0))
                view.AddParsedSubObject(New LiteralControl("</td><td class=""FieldValue"">"))
                For i As Integer = 1 To row.Length - 1
                    view.AddParsedSubObject(row(i))
                Next
                view.AddParsedSubObject(New LiteralControl("</td></tr>"))
            Next
            view.AddParsedSubObject(New LiteralControl("</table>"))
            CType(RadMultiPageLanguageDetails, IParserAccessor).AddParsedSubObject(PageViewLanguageInfo)

            Dim panel As IParserAccessor = PanelContainer
            panel.AddParsedSubObject(New LiteralControl("<div>"))
            panel.AddParsedSubObject(RadTabStripLanguageDetails)
            panel.AddParsedSubObject(toolBar)
            panel.AddParsedSubObject(New LiteralControl("</div>"))
            panel.AddParsedSubObject(RadMultiPageLanguageDetails)
            Dim parser As IParserAccessor = Me
            parser.AddParsedSubObject(RadAjaxManager1)
            parser.AddParsedSubObject(PanelContainer)
        End Sub

    End Class
End Namespace
