Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormViewer.ascx (ASP.interface_base_usercontrols_dynamicforms_formviewer_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class FormViewer
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents LabelSelect As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TDSelection As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents TRTopRow As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents PlaceHolderFormContents As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents TDBottom As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents TRBottomRow As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

        Public Property EnableSelection As Boolean

    End Class
End Namespace
