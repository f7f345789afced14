Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/TranslateWebForms.ascx (ASP.interface_base_usercontrols_translatewebforms_ascx): the controls its compiled class assigns and the handlers it wires, and the
    ''' page logic: the texts of a web form's controls (Text, ToolTip, ErrorMessage, HeaderText) translated for the
    ''' language the langid query names, kept as language properties of the form's path that the controls load.
    ''' </summary>
    Public Class TranslateWebForms1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock
        Protected WithEvents LabelSelectedLanguage As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelSelectedLanguageDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelWebForms As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListWebForms As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents ButtonAutoTranslate As SolneZa.SDK.Web.UI.Button
        Protected WithEvents TabControls As Telerik.Web.UI.RadTab
        Protected WithEvents TabOther As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripLanguageDetails As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents TreeViewControls As Telerik.Web.UI.RadTreeView
        Protected WithEvents RadPaneLeft As Telerik.Web.UI.RadPane
        Protected WithEvents RadSplitBar1 As Telerik.Web.UI.RadSplitBar
        Protected WithEvents RepeaterAttributes As System.Web.UI.WebControls.Repeater
        Protected WithEvents RadPaneRight As Telerik.Web.UI.RadPane
        Protected WithEvents RadSplitter1 As Telerik.Web.UI.RadSplitter
        Protected WithEvents PageViewWebFormControls As Telerik.Web.UI.RadPageView
        Protected WithEvents TreeViewOther As Telerik.Web.UI.RadTreeView
        Protected WithEvents RadPane1 As Telerik.Web.UI.RadPane
        Protected WithEvents RadSplitBar2 As Telerik.Web.UI.RadSplitBar
        Protected WithEvents RepeaterOther As System.Web.UI.WebControls.Repeater
        Protected WithEvents RadPane2 As Telerik.Web.UI.RadPane
        Protected WithEvents RadSplitter2 As Telerik.Web.UI.RadSplitter
        Protected WithEvents PageViewWebFormOther As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageWebFormDetails As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

        Private Shared ReadOnly TranslatedProperties As String() = {"Text", "ToolTip", "ErrorMessage", "HeaderText"}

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
        ''' No translation service is reached from here, so an automatic translation is refused.
        ''' </summary>
        Protected Sub AutoTranslateItem(ByVal sender As Object, ByVal e As EventArgs)
            ToolBarMessage.ShowWarningMessage(GetLocalResourceMessage("Message_AutoTranslateUnavailable"))
        End Sub

        Protected Sub LinkButtonLoad(ByVal sender As Object, ByVal e As EventArgs)
            CType(sender, Control).Visible = False
        End Sub

        Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf TabToolBar1_ButtonClick
            AddHandler TreeViewControls.NodeClick, AddressOf TreeViewControls_NodeClick
            TabToolBar1.ButtonDelete.Visible = False
            ButtonAutoTranslate.Visible = False
            LabelSelectedLanguageDisplay.Text = New SolneZa.SDK.Objects.Language(LanguageId).Name
            If Not IsPostBack Then
                ' The panel's pages and the user controls it loads into them.
                Dim db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager()
                Dim forms As New SortedSet(Of String)(StringComparer.OrdinalIgnoreCase)
                For Each row As DataRow In db.Execute("SELECT PageUrl FROM Pages").Rows
                    If Not IsDBNull(row(0)) Then forms.Add(CStr(row(0)))
                Next
                For Each row As DataRow In db.Execute("SELECT UserControlPath FROM UserControls").Rows
                    If Not IsDBNull(row(0)) Then forms.Add(CStr(row(0)))
                Next
                DropDownListWebForms.Items.Clear()
                For Each form As String In forms
                    DropDownListWebForms.Items.Add(form)
                Next
            End If
            BuildControlTree()
        End Sub

        Protected Sub DropDownListWebForms_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DropDownListWebForms.SelectedIndexChanged
            ViewState("SelectedControl") = Nothing
            RepeaterAttributes.DataSource = Nothing
            RepeaterAttributes.DataBind()
        End Sub

        ''' <summary>
        ''' The chosen form's controls that hold a text to translate.
        ''' </summary>
        Private Function GetFormControls() As Dictionary(Of String, Control)
            Dim controls As New Dictionary(Of String, Control)
            Dim path As String = DropDownListWebForms.SelectedValue
            If String.IsNullOrEmpty(path) Then Return controls
            Dim form As Control
            If path.EndsWith(".ascx", StringComparison.OrdinalIgnoreCase) Then
                form = Page.LoadControl(path)
            Else
                form = CType(System.Web.Compilation.BuildManager.CreateInstanceFromVirtualPath(path, GetType(System.Web.UI.Page)), Control)
                CType(form, System.Web.UI.Page).ProcessRequest(Context)
            End If
            CollectControls(form, controls)
            Return controls
        End Function

        Private Shared Sub CollectControls(ByVal parent As Control, ByVal controls As Dictionary(Of String, Control))
            For Each child As Control In parent.Controls
                If Not String.IsNullOrEmpty(child.ID) AndAlso Not controls.ContainsKey(child.ID) AndAlso
                   TranslatedProperties.Any(Function(p) Not String.IsNullOrEmpty(TryCast(GetText(child, p), String))) Then
                    controls.Add(child.ID, child)
                End If
                CollectControls(child, controls)
            Next
        End Sub

        Private Shared Function GetText(ByVal ctrl As Control, ByVal name As String) As Object
            Dim prop = ctrl.GetType().GetProperty(name, Type.EmptyTypes)
            If prop Is Nothing OrElse prop.PropertyType IsNot GetType(String) Then Return Nothing
            Return prop.GetValue(ctrl, Nothing)
        End Function

        Private Sub BuildControlTree()
            TreeViewControls.Nodes.Clear()
            Try
                For Each id As String In GetFormControls().Keys.OrderBy(Function(k) k)
                    TreeViewControls.Nodes.Add(New Telerik.Web.UI.RadTreeNode() With {.Text = id, .Value = id})
                Next
            Catch ex As Exception
                ToolBarMessage.ShowErrorMessage(ex)
            End Try
        End Sub

        ''' <summary>
        ''' One row a text of the control: its original and its translation.
        ''' </summary>
        Protected Sub TreeViewControls_NodeClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadTreeNodeEventArgs)
            Dim ctrl As Control = Nothing
            If Not GetFormControls().TryGetValue(e.Node.Value, ctrl) Then Return
            Dim translated = SolneZa.SDK.Objects.LanguageProperty.GetProperties(LanguageId, DropDownListWebForms.SelectedValue)
            Dim rows As New List(Of Object)
            For Each name As String In TranslatedProperties
                Dim original = TryCast(GetText(ctrl, name), String)
                If original Is Nothing Then Continue For
                Dim current = TryCast(translated.FindByKey(LanguageId, DropDownListWebForms.SelectedValue, e.Node.Value, name), SolneZa.SDK.Objects.LanguageProperty)
                rows.Add(New With {.Name = name, .OriginalValue = original, .Value = If(current Is Nothing, String.Empty, current.Value), .Key = e.Node.Value & "|" & name})
            Next
            RepeaterAttributes.DataSource = rows
            RepeaterAttributes.DataBind()
        End Sub

        ''' <summary>
        ''' Saves the translations entered; an emptied one is removed, so the control shows its own text.
        ''' </summary>
        Protected Sub TabToolBar1_ButtonClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadToolBarEventArgs)
            If e.Item.Value <> "save" Then Return
            Try
                Dim formPath As String = DropDownListWebForms.SelectedValue
                Dim translated = SolneZa.SDK.Objects.LanguageProperty.GetProperties(LanguageId, formPath)
                For Each item As RepeaterItem In RepeaterAttributes.Items
                    Dim key As String() = CType(item.FindControl("HiddenFieldKey"), HiddenField).Value.Split("|"c)
                    Dim value As String = CType(item.FindControl("TextBoxValue"), TextBox).Text
                    Dim current = TryCast(translated.FindByKey(LanguageId, formPath, key(0), key(1)), SolneZa.SDK.Objects.LanguageProperty)
                    If value = String.Empty Then
                        If current IsNot Nothing Then current.Delete()
                        Continue For
                    End If
                    If current Is Nothing Then current = New SolneZa.SDK.Objects.LanguageProperty() With {.LanguageId = LanguageId, .Object = formPath, .Item = key(0), .Property = key(1)}
                    current.Value = value
                    current.Save()
                Next
                ToolBarMessage.ShowMessage(GetLocalResourceMessage("Message_Saved"))
            Catch ex As Exception
                ToolBarMessage.ShowErrorMessage(ex)
            End Try
        End Sub

    End Class
End Namespace
