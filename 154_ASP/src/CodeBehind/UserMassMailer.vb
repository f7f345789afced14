Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/UserMassMailer.ascx (ASP.interface_base_usercontrols_usermassmailer_ascx): the controls its compiled class assigns, and the
    ''' page logic: the users a mass mail goes to, chosen by status and role, each sent the template filled with their own details.
    ''' </summary>
    Public Class UserMassMailer
        Inherits SolneZa.SDK.Web.UI.UserControl
        Implements SolneZa.SDK.Mail.IMassMailer

        Protected WithEvents LabelUserStatus As SolneZa.SDK.Web.UI.Label
        Protected WithEvents ListBoxUserStatus As SolneZa.SDK.Web.UI.ListBox
        Protected WithEvents LabelUserRole As SolneZa.SDK.Web.UI.Label
        Protected WithEvents ListBoxUserRole As SolneZa.SDK.Web.UI.ListBox


        Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then Initialize()
        End Sub

        ''' <summary>
        ''' Lists the user states and the roles of the current owner.
        ''' </summary>
        Public Sub Initialize() Implements SolneZa.SDK.Mail.IMassMailer.Initialize
            If ListBoxUserStatus.Items.Count > 0 Then Return
            For Each status As String In [Enum].GetNames(GetType(SolneZa.SDK.Objects.UserStatus))
                ListBoxUserStatus.Items.Add(New ListItem(status, status))
            Next
            ListBoxUserRole.DataSource = SolneZa.SDK.Objects.Role.GetMyRoles()
            ListBoxUserRole.DataBind()
        End Sub

        ''' <summary>
        ''' The user object's properties are the variables a user mail can hold.
        ''' </summary>
        Public Sub GetVariables(ByRef defaultVariables As SolneZa.SDK.Objects.ObjectList, ByRef customVariables As SolneZa.SDK.Objects.ObjectList) Implements SolneZa.SDK.Mail.IMassMailer.GetVariables
            defaultVariables = SolneZa.SDK.Objects.DefaultVariable.GetDefaultVariables(GetType(SolneZa.SDK.Objects.User).ToString())
            customVariables = New SolneZa.SDK.Objects.ObjectList()
        End Sub

        ''' <summary>
        ''' One mail a user with a selected status and role (all users where none is selected), and
        ''' with sendCopyToSubUsers also one to each of their own users. Without allowDuplicates an
        ''' address gets one mail only.
        ''' </summary>
        Public Function GetMessages(ByVal sendCopyToSubUsers As Boolean, ByVal template As SolneZa.SDK.Mail.MailTemplate, ByVal allowDuplicates As Boolean) As SolneZa.SDK.Mail.MailMessage() Implements SolneZa.SDK.Mail.IMassMailer.GetMessages
            Dim statuses = ListBoxUserStatus.Items.Cast(Of ListItem).Where(Function(i) i.Selected).Select(Function(i) i.Value).ToList()
            Dim roleIds = ListBoxUserRole.Items.Cast(Of ListItem).Where(Function(i) i.Selected).Select(Function(i) CInt(i.Value)).ToArray()
            Dim users As SolneZa.SDK.Objects.ObjectList = If(roleIds.Length > 0, SolneZa.SDK.Objects.User.GetUsersByRole(roleIds), SolneZa.SDK.Objects.User.GetMyUsers(True))

            Dim recipients As New List(Of SolneZa.SDK.Objects.User)
            For Each user As SolneZa.SDK.Objects.User In users
                If statuses.Count > 0 AndAlso Not statuses.Contains(user.Status.ToString()) Then Continue For
                recipients.Add(user)
                If sendCopyToSubUsers Then
                    recipients.AddRange(SolneZa.SDK.Objects.User.GetAllUsers(user.UserId, True).Cast(Of SolneZa.SDK.Objects.User))
                End If
            Next

            Dim messages As New List(Of SolneZa.SDK.Mail.MailMessage)
            Dim sentTo As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each user As SolneZa.SDK.Objects.User In recipients
                If Not allowDuplicates AndAlso Not sentTo.Add(If(String.IsNullOrEmpty(user.Email1), "#" & user.UserId, user.Email1)) Then Continue For
                Dim message = New SolneZa.SDK.Scripting.ScriptUtility(New SolneZa.SDK.Objects.ObjectList(user)).ProcessDynamicMailTemplate(New SolneZa.SDK.Mail.CompanyInfo(user.OwnerId), template, False)
                message.AddTo(user)
                messages.Add(message)
            Next
            Return messages.ToArray()
        End Function
    End Class
End Namespace
