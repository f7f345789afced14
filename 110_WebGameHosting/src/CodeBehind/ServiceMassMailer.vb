Imports System.Web.UI.WebControls

''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceMassMailer.ascx (ASP.interface_gamehosting_usercontrols_servicemassmailer_ascx): the controls its compiled class assigns, and the
''' page logic: the game services a mass mail goes about, chosen by server and game, the owner of
''' each sent the template filled with the service's and their own details.
''' </summary>
Public Class ServiceMassMailer
    Inherits SolneZa.SDK.Web.UI.UserControl
    Implements SolneZa.SDK.Mail.IMassMailer

    Protected WithEvents LabelServers As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxServers As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents TRServers As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelGames As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxGames As SolneZa.SDK.Web.UI.ListBox

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If Not IsPostBack Then Initialize()
    End Sub

    ''' <summary>
    ''' Lists the servers and the games.
    ''' </summary>
    Public Sub Initialize() Implements SolneZa.SDK.Mail.IMassMailer.Initialize
        If ListBoxServers.Items.Count > 0 Then Return
        For Each server As SolneZa.SDK.Objects.Server In SolneZa.SDK.Objects.Server.GetServers()
            ListBoxServers.Items.Add(New ListItem(server.Name, CStr(server.ServerId)))
        Next
        For Each game As SolneZa.GameHosting.SDK.Objects.Game In SolneZa.GameHosting.SDK.Objects.Game.GetGames()
            ListBoxGames.Items.Add(New ListItem(game.Name, CStr(game.GameId)))
        Next
    End Sub

    ''' <summary>
    ''' The service's and the user's properties are the variables a service mail can hold.
    ''' </summary>
    Public Sub GetVariables(ByRef defaultVariables As SolneZa.SDK.Objects.ObjectList, ByRef customVariables As SolneZa.SDK.Objects.ObjectList) Implements SolneZa.SDK.Mail.IMassMailer.GetVariables
        defaultVariables = SolneZa.SDK.Objects.DefaultVariable.GetDefaultVariables(GetType(SolneZa.GameHosting.SDK.Objects.Service).ToString(), GetType(SolneZa.SDK.Objects.User).ToString())
        customVariables = New SolneZa.SDK.Objects.ObjectList()
    End Sub

    ''' <summary>
    ''' One mail a game service on a selected server and of a selected game (all where none is
    ''' selected), to its owner, and with sendCopyToSubUsers also to the owner's own users. Without
    ''' allowDuplicates an address gets one mail only.
    ''' </summary>
    Public Function GetMessages(ByVal sendCopyToSubUsers As Boolean, ByVal template As SolneZa.SDK.Mail.MailTemplate, ByVal allowDuplicates As Boolean) As SolneZa.SDK.Mail.MailMessage() Implements SolneZa.SDK.Mail.IMassMailer.GetMessages
        Dim serverIds = ListBoxServers.Items.Cast(Of ListItem).Where(Function(i) i.Selected).Select(Function(i) CInt(i.Value)).ToList()
        Dim gameIds = ListBoxGames.Items.Cast(Of ListItem).Where(Function(i) i.Selected).Select(Function(i) CInt(i.Value)).ToList()

        Dim messages As New List(Of SolneZa.SDK.Mail.MailMessage)
        Dim sentTo As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each service As SolneZa.GameHosting.SDK.Objects.Service In SolneZa.GameHosting.SDK.Objects.Service.GetGameServices(String.Empty)
            If serverIds.Count > 0 AndAlso Not serverIds.Contains(service.ServerId) Then Continue For
            If gameIds.Count > 0 AndAlso Not gameIds.Contains(service.GameId) Then Continue For
            Dim owner As New SolneZa.SDK.Objects.User(service.UserId)
            Dim recipients As New List(Of SolneZa.SDK.Objects.User) From {owner}
            If sendCopyToSubUsers Then recipients.AddRange(SolneZa.SDK.Objects.User.GetAllUsers(owner.UserId, True).Cast(Of SolneZa.SDK.Objects.User))
            For Each user As SolneZa.SDK.Objects.User In recipients
                If Not allowDuplicates AndAlso Not sentTo.Add(If(String.IsNullOrEmpty(user.Email1), "#" & user.UserId, user.Email1)) Then Continue For
                Dim message = New SolneZa.SDK.Scripting.ScriptUtility(New SolneZa.SDK.Objects.ObjectList(service, user)).ProcessDynamicMailTemplate(New SolneZa.SDK.Mail.CompanyInfo(user.OwnerId), template, False)
                message.AddTo(user)
                messages.Add(message)
            Next
        Next
        Return messages.ToArray()
    End Function

End Class
