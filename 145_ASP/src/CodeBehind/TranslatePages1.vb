Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/TranslatePages.ascx (ASP.interface_base_usercontrols_translatepages_ascx): the controls its compiled class assigns, and the
    ''' page logic: the page titles, page categories and grid column headers of the language the langid query names,
    ''' each shown beside the default language's text and saved from the tool bar.
    ''' </summary>
    Public Class TranslatePages1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelSelectedLanguageDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelSelectedLanguage As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RadTabStripLanguageDetails As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabPages As Telerik.Web.UI.RadTab
        Protected WithEvents TabCategories As Telerik.Web.UI.RadTab
        Protected WithEvents TabGridColumns As Telerik.Web.UI.RadTab
        Protected WithEvents TabToolBar1 As Web.Base.TabToolBar
        Protected WithEvents RadMultiPagePages As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PageViewPages As Telerik.Web.UI.RadPageView
        Protected WithEvents RadSplitter1 As Telerik.Web.UI.RadSplitter
        Protected WithEvents RadSplitBar1 As Telerik.Web.UI.RadSplitBar
        Protected WithEvents RadPaneLeft As Telerik.Web.UI.RadPane
        Protected WithEvents TreeViewPages As Telerik.Web.UI.RadTreeView
        Protected WithEvents RadPaneRight As Telerik.Web.UI.RadPane
        Protected WithEvents PanelPageTitle As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelOriginalPageTitle As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelOriginalPageTitleDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelTranslatedTitle As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxTranslatedTitle As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LinkButtonAutoTranslatePageTitle As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents PanelPageIcon As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelOriginalIconText As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelOriginalIconTextDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelTranslatedIconText As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxTranslatedIconText As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelOriginalIconDescription As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelOriginalIconDescriptionDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelTranslatedIconDescription As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxTranslatedIconDescription As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LinkButtonAutoTranslateIcon As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents PageViewCategories As Telerik.Web.UI.RadPageView
        Protected WithEvents RadSplitter2 As Telerik.Web.UI.RadSplitter
        Protected WithEvents RadSplitBar2 As Telerik.Web.UI.RadSplitBar
        Protected WithEvents RadPane1 As Telerik.Web.UI.RadPane
        Protected WithEvents TreeViewCategories As Telerik.Web.UI.RadTreeView
        Protected WithEvents RadPane2 As Telerik.Web.UI.RadPane
        Protected WithEvents PanelCategory As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelOriginalCategory As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelOriginalCategoryDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelTranslatedCategory As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxTranslatedCategory As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LinkButtonAutoTranslateCategory As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents PageViewGridColumns As Telerik.Web.UI.RadPageView
        Protected WithEvents RadSplitter3 As Telerik.Web.UI.RadSplitter
        Protected WithEvents RadSplitBar3 As Telerik.Web.UI.RadSplitBar
        Protected WithEvents RadPane3 As Telerik.Web.UI.RadPane
        Protected WithEvents TreeViewGridColumns As Telerik.Web.UI.RadTreeView
        Protected WithEvents RadPane4 As Telerik.Web.UI.RadPane
        Protected WithEvents PanelColumn As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelOriginalColumn As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelOriginalColumnDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelTranslatedColumn As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxTranslatedColumn As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LinkButtonAutoTranslateColumn As SolneZa.SDK.Web.UI.LinkButton


        Private ReadOnly Property LanguageId As String
            Get
                Return Request.QueryString("langid")
            End Get
        End Property

        Private ReadOnly Property ToolBarMessage As SolneZa.SDK.Web.UI.Message
            Get
                Return TabToolBar1.Message
            End Get
        End Property

        ''' <summary>
        ''' The node chosen in each tree ("module|id" for pages and categories, "class|field" for
        ''' columns), kept across postbacks.
        ''' </summary>
        Private Property SelectedItem(ByVal tree As String) As String
            Get
                Return CStr(ViewState("Selected" & tree))
            End Get
            Set(value As String)
                ViewState("Selected" & tree) = value
            End Set
        End Property

        Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf TabToolBar1_ButtonClick
            AddHandler TreeViewPages.NodeClick, AddressOf TreeView_NodeClick
            AddHandler TreeViewCategories.NodeClick, AddressOf TreeView_NodeClick
            AddHandler TreeViewGridColumns.NodeClick, AddressOf TreeView_NodeClick
            TabToolBar1.ButtonDelete.Visible = False
            LabelSelectedLanguageDisplay.Text = New SolneZa.SDK.Objects.Language(LanguageId).Name
            BuildTrees()
            If Not IsPostBack Then ShowSelection()
        End Sub

        ''' <summary>
        ''' The pages of the panel, the default language's categories and columns; each node shows
        ''' the default language's text.
        ''' </summary>
        Private Sub BuildTrees()
            Dim defaultId As String = SolneZa.SDK.Objects.Language.GetDefaultLanguageId()
            Dim titles As SolneZa.SDK.Objects.ObjectList = SolneZa.SDK.Objects.LanguagePage.GetSiteMap(defaultId)
            TreeViewPages.Nodes.Clear()
            Dim db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager()
            For Each row As DataRow In db.Execute("SELECT ModuleId, PageId, PageUrl FROM Pages ORDER BY ModuleId, PageId").Rows
                Dim title = TryCast(titles.FindByKey(defaultId, CStr(row("ModuleId")), CInt(row("PageId"))), SolneZa.SDK.Objects.LanguagePage)
                TreeViewPages.Nodes.Add(New Telerik.Web.UI.RadTreeNode() With {.Text = If(title Is Nothing, CStr(row("PageUrl")), title.Title), .Value = row("ModuleId") & "|" & row("PageId")})
            Next
            TreeViewCategories.Nodes.Clear()
            For Each category As SolneZa.SDK.Objects.LanguagePageCategory In SolneZa.SDK.Objects.LanguagePageCategory.GetCategories(defaultId)
                TreeViewCategories.Nodes.Add(New Telerik.Web.UI.RadTreeNode() With {.Text = category.Name, .Value = category.ModuleId & "|" & category.CategoryId})
            Next
            TreeViewGridColumns.Nodes.Clear()
            For Each column As SolneZa.SDK.Objects.LanguageColumn In SolneZa.SDK.Objects.LanguageColumn.GetAllColumns(defaultId)
                TreeViewGridColumns.Nodes.Add(New Telerik.Web.UI.RadTreeNode() With {.Text = column.ClassName & ": " & column.HeaderText, .Value = column.ClassName & "|" & column.Field})
            Next
        End Sub

        Protected Sub TreeView_NodeClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadTreeNodeEventArgs)
            SelectedItem(CType(sender, Control).ID) = e.Node.Value
            ShowSelection()
        End Sub

        ''' <summary>
        ''' Shows the default language's text and this language's translation of each tree's chosen
        ''' node; the editors show only while a node is chosen.
        ''' </summary>
        Private Sub ShowSelection()
            Dim defaultId As String = SolneZa.SDK.Objects.Language.GetDefaultLanguageId()
            Dim page As String() = If(SelectedItem(TreeViewPages.ID), String.Empty).Split("|"c)
            PanelPageTitle.Visible = page.Length = 2
            PanelPageIcon.Visible = False
            If page.Length = 2 Then
                Dim original = TryCast(SolneZa.SDK.Objects.LanguagePage.GetSiteMap(defaultId).FindByKey(defaultId, page(0), CInt(page(1))), SolneZa.SDK.Objects.LanguagePage)
                Dim translated = TryCast(SolneZa.SDK.Objects.LanguagePage.GetSiteMap(LanguageId).FindByKey(LanguageId, page(0), CInt(page(1))), SolneZa.SDK.Objects.LanguagePage)
                LabelOriginalPageTitleDisplay.Text = If(original Is Nothing, TreeViewPages.FindNodeByValue(SelectedItem(TreeViewPages.ID))?.Text, original.Title)
                TextBoxTranslatedTitle.Text = If(translated Is Nothing, String.Empty, translated.Title)
            End If

            Dim category As String() = If(SelectedItem(TreeViewCategories.ID), String.Empty).Split("|"c)
            PanelCategory.Visible = category.Length = 2
            If category.Length = 2 Then
                LabelOriginalCategoryDisplay.Text = TreeViewCategories.FindNodeByValue(SelectedItem(TreeViewCategories.ID))?.Text
                Dim translated = TryCast(SolneZa.SDK.Objects.LanguagePageCategory.GetCategories(LanguageId).FindByKey(LanguageId, category(0), CInt(category(1))), SolneZa.SDK.Objects.LanguagePageCategory)
                TextBoxTranslatedCategory.Text = If(translated Is Nothing, String.Empty, translated.Name)
            End If

            Dim column As String() = If(SelectedItem(TreeViewGridColumns.ID), String.Empty).Split("|"c)
            PanelColumn.Visible = column.Length = 2
            If column.Length = 2 Then
                Dim original = TryCast(SolneZa.SDK.Objects.LanguageColumn.GetAllColumns(defaultId).FindByKey(defaultId, column(0), column(1)), SolneZa.SDK.Objects.LanguageColumn)
                Dim translated = TryCast(SolneZa.SDK.Objects.LanguageColumn.GetAllColumns(LanguageId).FindByKey(LanguageId, column(0), column(1)), SolneZa.SDK.Objects.LanguageColumn)
                LabelOriginalColumnDisplay.Text = If(original Is Nothing, String.Empty, original.HeaderText)
                TextBoxTranslatedColumn.Text = If(translated Is Nothing, String.Empty, translated.HeaderText)
            End If
        End Sub

        ''' <summary>
        ''' Saves the translations entered for the chosen nodes.
        ''' </summary>
        Protected Sub TabToolBar1_ButtonClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadToolBarEventArgs)
            If e.Item.Value <> "save" Then Return
            Try
                Dim page As String() = If(SelectedItem(TreeViewPages.ID), String.Empty).Split("|"c)
                If page.Length = 2 AndAlso TextBoxTranslatedTitle.Text <> String.Empty Then
                    Dim translated = TryCast(SolneZa.SDK.Objects.LanguagePage.GetSiteMap(LanguageId).FindByKey(LanguageId, page(0), CInt(page(1))), SolneZa.SDK.Objects.LanguagePage)
                    If translated Is Nothing Then translated = New SolneZa.SDK.Objects.LanguagePage() With {.LanguageId = LanguageId, .ModuleId = page(0), .PageId = CInt(page(1))}
                    translated.Title = TextBoxTranslatedTitle.Text
                    translated.Save()
                End If

                Dim category As String() = If(SelectedItem(TreeViewCategories.ID), String.Empty).Split("|"c)
                If category.Length = 2 AndAlso TextBoxTranslatedCategory.Text <> String.Empty Then
                    Dim translated = TryCast(SolneZa.SDK.Objects.LanguagePageCategory.GetCategories(LanguageId).FindByKey(LanguageId, category(0), CInt(category(1))), SolneZa.SDK.Objects.LanguagePageCategory)
                    If translated Is Nothing Then translated = New SolneZa.SDK.Objects.LanguagePageCategory() With {.LanguageId = LanguageId, .ModuleId = category(0), .CategoryId = CInt(category(1))}
                    translated.Name = TextBoxTranslatedCategory.Text
                    translated.Save()
                End If

                Dim column As String() = If(SelectedItem(TreeViewGridColumns.ID), String.Empty).Split("|"c)
                If column.Length = 2 AndAlso TextBoxTranslatedColumn.Text <> String.Empty Then
                    Dim translated = TryCast(SolneZa.SDK.Objects.LanguageColumn.GetAllColumns(LanguageId).FindByKey(LanguageId, column(0), column(1)), SolneZa.SDK.Objects.LanguageColumn)
                    If translated Is Nothing Then translated = New SolneZa.SDK.Objects.LanguageColumn() With {.LanguageId = LanguageId, .ClassName = column(0), .Field = column(1)}
                    translated.HeaderText = TextBoxTranslatedColumn.Text
                    translated.Save()
                End If
                ToolBarMessage.ShowMessage(GetLocalResourceMessage("Message_Saved"))
            Catch ex As Exception
                ToolBarMessage.ShowErrorMessage(ex)
            End Try
        End Sub
    End Class
End Namespace
