''' <summary>
''' Code-behind of ~/Interface/Base/UserControls/RecordInformation.ascx (ASP.interface_base_usercontrols_recordinformation_ascx):
''' the notes and the created/modified dates and users of the object a details control shows.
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

    ''' <summary>
    ''' Shows the object's notes and record dates; a new object shows only the notes.
    ''' </summary>
    Public Sub LoadRecord(obj As SolneZa.SDK.Objects.ObjectBase)
        TextBoxNotes.Text = obj.Notes
        Dim isNew As Boolean = obj.RowStatus = SolneZa.SDK.Objects.RowStatus.New OrElse obj.RowStatus = SolneZa.SDK.Objects.RowStatus.NewModified
        TRCreatedOn.Visible = Not isNew
        TRCreatedBy.Visible = Not isNew
        TRModifiedOn.Visible = Not isNew AndAlso obj.ModifiedBy > 0
        TRModifiedBy.Visible = TRModifiedOn.Visible
        If isNew Then Return
        LabelCreatedOnDisplay.Text = obj.CreatedOn.ToString()
        LabelCreatedByDisplay.Text = HttpUtility.HtmlEncode(SolneZa.SDK.Objects.User.GetUserName(obj.CreatedBy))
        LabelModifiedOnDisplay.Text = obj.ModifiedOn.ToString()
        LabelModifiedByDisplay.Text = HttpUtility.HtmlEncode(SolneZa.SDK.Objects.User.GetUserName(obj.ModifiedBy))
    End Sub

    ''' <summary>
    ''' Copies the notes into the object before it is saved.
    ''' </summary>
    Public Sub SaveRecord(obj As SolneZa.SDK.Objects.ObjectBase)
        obj.Notes = TextBoxNotes.Text
    End Sub

End Class
