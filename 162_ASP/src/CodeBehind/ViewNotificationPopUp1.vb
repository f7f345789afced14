Imports SolneZa.SDK.Objects

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ViewNotificationPopUp.ascx (ASP.interface_base_usercontrols_viewnotificationpopup_ascx): shows
    ''' the current user's message that the query string names and marks it read.
    ''' </summary>
    Public Class ViewNotificationPopUp1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents PlaceHolderMessage As SolneZa.SDK.Web.UI.PlaceHolder

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            ShowNotification(PlaceHolderMessage, UserMessage.GetSelectedMessage())
        End Sub

        ''' <summary>
        ''' Puts the message's subject and text into the place holder and marks the message read.
        ''' </summary>
        Public Shared Sub ShowNotification(holder As System.Web.UI.WebControls.PlaceHolder, message As UserMessage)
            If message Is Nothing Then Return
            holder.Controls.Add(New LiteralControl("<h3>" & HttpUtility.HtmlEncode(message.Subject) & "</h3><div>" & message.Message & "</div>"))
            If Not message.Read Then
                message.Read = True
                message.Save()
            End If
        End Sub

    End Class
End Namespace
