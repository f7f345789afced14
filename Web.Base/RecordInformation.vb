''' <summary>
''' Code-behind of ~/Interface/Base/UserControls/RecordInformation.ascx (ASP.interface_base_usercontrols_recordinformation_ascx): the controls its compiled class assigns.
''' </summary>
Public Class RecordInformation
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelNotes As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxNotes As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TDNotes As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents TRNotes As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCreatedOn As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelCreatedOnDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PanelCreateDate As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents TRCreatedOn As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCreatedBy As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelCreatedByDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PanelCreatedBy As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents TRCreatedBy As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelModifiedOn As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelModifiedOnDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PanelModifiedOn As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents TRModifiedOn As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelModifiedBy As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelModifiedByDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PanelModifiedBy As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents TRModifiedBy As System.Web.UI.HtmlControls.HtmlTableRow

End Class
