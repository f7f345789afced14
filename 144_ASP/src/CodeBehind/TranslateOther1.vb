Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/TranslateOther.ascx (ASP.interface_base_usercontrols_translateother_ascx): the controls its compiled class assigns, and the
    ''' page logic: the messages of the program's resource classes translated for the language the langid query names,
    ''' kept as language properties (object: the resource class, item: the message's name) that the web services read.
    ''' </summary>
    Public Class TranslateOther1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock
        Protected WithEvents LabelSelectedLanguage As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelSelectedLanguageDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelResources As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListResources As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents ButtonAutoTranslate As SolneZa.SDK.Web.UI.Button
        Protected WithEvents TabMessages As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripLanguageDetails As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents TreeViewMessages As Telerik.Web.UI.RadTreeView
        Protected WithEvents RadPane1 As Telerik.Web.UI.RadPane
        Protected WithEvents RadSplitBar1 As Telerik.Web.UI.RadSplitBar
        Protected WithEvents LabelName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelNameDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelOriginalText As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelOriginalTextDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelTranslatedText As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxTranslatedText As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LinkButtonAutoTranslateText As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents PanelOther As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents RadPane2 As Telerik.Web.UI.RadPane
        Protected WithEvents RadSplitter1 As Telerik.Web.UI.RadSplitter
        Protected WithEvents PageViewMessages As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageOther As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel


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
        ''' The resource classes of the SDK assemblies: classes with a shared ResourceManager.
        ''' </summary>
        Private Shared Function GetResourceClasses() As IEnumerable(Of Type)
            Return {GetType(SolneZa.SDK.Objects.ObjectBase).Assembly, GetType(SolneZa.SDK.Web.UI.UserControl).Assembly}.SelectMany(Function(a) a.GetTypes()) _
                .Where(Function(t) t.GetProperty("ResourceManager", Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic) IsNot Nothing AndAlso t.FullName.Contains(".Resources.")) _
                .OrderBy(Function(t) t.FullName)
        End Function

        Private ReadOnly Property SelectedClass As Type
            Get
                Return GetResourceClasses().FirstOrDefault(Function(t) t.FullName = DropDownListResources.SelectedValue)
            End Get
        End Property

        Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf TabToolBar1_ButtonClick
            AddHandler TreeViewMessages.NodeClick, AddressOf TreeViewMessages_NodeClick
            TabToolBar1.ButtonDelete.Visible = False
            ButtonAutoTranslate.Visible = False
            LinkButtonAutoTranslateText.Visible = False
            LabelSelectedLanguageDisplay.Text = New SolneZa.SDK.Objects.Language(LanguageId).Name
            If Not IsPostBack Then
                For Each resourceClass As Type In GetResourceClasses()
                    DropDownListResources.Items.Add(resourceClass.FullName)
                Next
                PanelOther.Visible = False
            End If
            BuildMessageTree()
        End Sub

        Private Sub BuildMessageTree()
            TreeViewMessages.Nodes.Clear()
            If SelectedClass Is Nothing Then Return
            For Each resource As Reflection.PropertyInfo In SelectedClass.GetProperties(Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public).Where(Function(p) p.PropertyType Is GetType(String))
                TreeViewMessages.Nodes.Add(New Telerik.Web.UI.RadTreeNode() With {.Text = resource.Name, .Value = resource.Name})
            Next
        End Sub

        Protected Sub DropDownListResources_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DropDownListResources.SelectedIndexChanged
            PanelOther.Visible = False
        End Sub

        ''' <summary>
        ''' Shows the message's own text (empty where its resource is not in the build) and its translation.
        ''' </summary>
        Protected Sub TreeViewMessages_NodeClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadTreeNodeEventArgs)
            PanelOther.Visible = True
            ViewState("SelectedMessage") = e.Node.Value
            LabelNameDisplay.Text = e.Node.Value
            Try
                LabelOriginalTextDisplay.Text = CStr(SelectedClass.GetProperty(e.Node.Value).GetValue(Nothing, Nothing))
            Catch
                LabelOriginalTextDisplay.Text = String.Empty
            End Try
            Dim current = TryCast(SolneZa.SDK.Objects.LanguageProperty.GetProperties(LanguageId, SelectedClass.FullName).FindByKey(LanguageId, SelectedClass.FullName, e.Node.Value, "Text"), SolneZa.SDK.Objects.LanguageProperty)
            TextBoxTranslatedText.Text = If(current Is Nothing, String.Empty, current.Value)
        End Sub

        Protected Sub TabToolBar1_ButtonClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadToolBarEventArgs)
            Dim message As String = CStr(ViewState("SelectedMessage"))
            If e.Item.Value <> "save" OrElse message Is Nothing Then Return
            Try
                Dim className As String = SelectedClass.FullName
                Dim current = TryCast(SolneZa.SDK.Objects.LanguageProperty.GetProperties(LanguageId, className).FindByKey(LanguageId, className, message, "Text"), SolneZa.SDK.Objects.LanguageProperty)
                If TextBoxTranslatedText.Text = String.Empty Then
                    If current IsNot Nothing Then current.Delete()
                Else
                    If current Is Nothing Then current = New SolneZa.SDK.Objects.LanguageProperty() With {.LanguageId = LanguageId, .Object = className, .Item = message, .Property = "Text"}
                    current.Value = TextBoxTranslatedText.Text
                    current.Save()
                End If
                ToolBarMessage.ShowMessage(GetLocalResourceMessage("Message_Saved"))
            Catch ex As Exception
                ToolBarMessage.ShowErrorMessage(ex)
            End Try
        End Sub
    End Class
End Namespace
