Imports SolneZa.SDK.Objects

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ViewNotification.ascx (ASP.interface_base_usercontrols_viewnotification_ascx): shows the
    ''' current user's message that the query string names, marks it read, and dismisses (deletes) it
    ''' on the tool bar's Delete button.
    ''' </summary>
    Public Class ViewNotification1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents PlaceHolderMessage As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

        Protected Overrides Sub OnInit(e As EventArgs)
            MyBase.OnInit(e)
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf ToolBarButtonClick
            If TabToolBar1.ButtonSave IsNot Nothing Then TabToolBar1.ButtonSave.Visible = False
        End Sub

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            Try
                ViewNotificationPopUp1.ShowNotification(PlaceHolderMessage, UserMessage.GetSelectedMessage())
            Catch ex As Exception
                TabToolBar1.Message.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

        Private Sub ToolBarButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
            If e.Item.Value <> "delete" Then Return
            Try
                Dim message As UserMessage = UserMessage.GetSelectedMessage()
                If message IsNot Nothing AndAlso message.Delete() Then
                    PlaceHolderMessage.Controls.Clear()
                    TabToolBar1.ButtonDelete.Visible = False
                End If
            Catch ex As Exception
                TabToolBar1.Message.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

    End Class
End Namespace
