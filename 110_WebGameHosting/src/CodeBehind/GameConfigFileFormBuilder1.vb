''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameConfigFileFormBuilder.ascx (ASP.interface_gamehosting_usercontrols_gameconfigfileformbuilder_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameConfigFileFormBuilder1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabConfigEditorDesign As Telerik.Web.UI.RadTab
    Protected WithEvents TabConfigEditorPreview As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripConfigEditor As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents FormBuilder1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PageViewConfigEditorDesign As Telerik.Web.UI.RadPageView
    Protected WithEvents FormViewer1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PanelViewerWrapper As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewConfigEditorPreview As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageConfigurationEditor As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel


    ''' <summary>
    ''' Points the form builder at the dynamic form of the config file that the query string names
    ''' (gameID, fileID), as GameConfigFileDetails saves it, with the game's custom variables and the
    ''' service's default variables to bind its items to; the preview tab shows the form.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim file As SolneZa.GameHosting.SDK.Objects.GameConfigFile = SolneZa.GameHosting.SDK.Objects.GameConfigFile.GetSelectedGameConfigFile()
        If file Is Nothing OrElse FormBuilder1 Is Nothing Then Return
        Dim builder As Object = FormBuilder1
        builder.SourceId = String.Format("{0}_{1}", file.GameId, file.FileId)
        builder.DynamicFormId = file.FileId
        builder.VariableSource = GetType(SolneZa.GameHosting.SDK.Objects.Game).ToString()
        builder.VariableSourceId = CStr(file.GameId)
        builder.DefaultVariableSource = GetType(SolneZa.GameHosting.SDK.Objects.Service).ToString()
        If IsPostBack AndAlso TabConfigEditorPreview.Selected Then ShowPreview(file)
    End Sub

    ''' <summary>The form as a user of the game's services sees it, with the variables' default values.</summary>
    Protected Sub ShowPreview(ByVal file As SolneZa.GameHosting.SDK.Objects.GameConfigFile)
        Dim viewer As SolneZa.SDK.Web.DynamicForms.FormViewerInterface = CType(FormViewer1, SolneZa.SDK.Web.DynamicForms.FormViewerInterface)
        viewer.Message = ToolBarCommand.GetMessage(TabToolBar1)
        viewer.SetFormDataSource(SolneZa.SDK.Objects.DefaultVariable.GetDefaultVariables(GetType(SolneZa.GameHosting.SDK.Objects.Service).ToString()),
                                 SolneZa.SDK.Objects.CustomVariable.GetCustomVariables(GetType(SolneZa.GameHosting.SDK.Objects.Game).ToString(), CStr(file.GameId)),
                                 New SolneZa.SDK.Database.XmlField(),
                                 SolneZa.SDK.Objects.DynamicFormItem.GetDynamicFormItems(file.GetType().ToString(), String.Format("{0}_{1}", file.GameId, file.FileId), file.FileId))
    End Sub

End Class
