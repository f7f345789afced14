''' <summary>
''' Code-behind of ~/Interface/GameHosting/GameImportDialog.aspx (ASP.interface_gamehosting_gameimportdialog_aspx): the controls its compiled class assigns.
''' </summary>
Public Class GameImportDialog
    Inherits SolneZa.SDK.Web.UI.Page

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TRGameId As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelGameId As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListUpdateGame As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRv2Features As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelImportFeatures As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolderImportFeatures As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents TRv1Features As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PanelImport As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents LabelImportVersion As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonImportV2 As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonImportV1 As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonNewGame As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonUpdateGame As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents LabelGameConfiguration As SolneZa.SDK.Web.UI.Label
    Protected WithEvents FileUploadGameConfiguration As System.Web.UI.WebControls.FileUpload
    Protected WithEvents ButtonImport As SolneZa.SDK.Web.UI.Button
    Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message

End Class
