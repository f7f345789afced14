Namespace Web.Support

    ''' <summary>
    ''' Code-behind of ~/Interface/Support/UserControls/SupportTicketDetails.ascx (ASP.interface_support_usercontrols_supportticketdetails_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class SupportTicketDetails
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents DropDownListOptionsRelatedService As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelOptionsSubject As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxOptionsSubject As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorOptionsSubject As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents LabelAssignedTo As SolneZa.SDK.Web.UI.Label
        Protected WithEvents UsersAssignedTo As ASP.interface_base_usercontrols_objectselection_users_ascx
        Protected WithEvents PageViewSupportTicketOptions As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageSupportTicketDetails As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock
        Protected WithEvents LabelStatus As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelStatusDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRStatus As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelRelatedService As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListRelatedService As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelRelatedServiceDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents HyperLinkRelatedService As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents LabelSubject As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxSubject As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorSubject As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents LabelSubjectDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelMessage As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxMessage As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorMessage As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents TRMessage As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents TabSupportTicketDetails As Telerik.Web.UI.RadTab
        Protected WithEvents TabSupportTicketNotes As Telerik.Web.UI.RadTab
        Protected WithEvents TabSupportTicketOptions As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripSupportTicketDetails As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents LabelTicketUser As SolneZa.SDK.Web.UI.Label
        Protected WithEvents UsersTicketUser As ASP.interface_base_usercontrols_objectselection_users_ascx
        Protected WithEvents TRTicketUser As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelDepartment As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListDepartment As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelDepartmentDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelPriority As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListPriority As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelPriorityDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelAttachment As SolneZa.SDK.Web.UI.Label
        Protected WithEvents FileUploadAttachment As System.Web.UI.WebControls.FileUpload
        Protected WithEvents LabelAttachmentLimits As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRAttachment As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents PanelDetailsContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PageViewSupportTicketDetails As Telerik.Web.UI.RadPageView
        Protected WithEvents LabelPrivateNote As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxPrivateNote As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorPrivateNote As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents TRPrivateNote As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents RepeaterTicketNotes As System.Web.UI.WebControls.Repeater
        Protected WithEvents PanelNotesContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PageViewSupportTicketNotes As Telerik.Web.UI.RadPageView
        Protected WithEvents LabelOptionsDepartment As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListOptionsDepartment As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelOptionsPriority As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListOptionsPriority As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelOptionsStatus As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListOptionsStatus As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelOptionsRelatedService As SolneZa.SDK.Web.UI.Label

        Protected ReadOnly Property Message_TicketNotes As String
            Get
                Return GetLocalResourceMessage("Message_TicketNotes")
            End Get
        End Property

        Protected ReadOnly Property Message_TicketHistory As String
            Get
                Return GetLocalResourceMessage("Message_TicketHistory")
            End Get
        End Property

        Protected Function GetFileIcon(ByVal fileName As String) As String
            Throw New NotImplementedException("GetFileIcon")
        End Function

    End Class
End Namespace
