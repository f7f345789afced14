' Picks the parent page for a Server-module page from its number, the user's EditServers
' permission and whether the selected server is virtual; other input gets an empty ParentPageInfo.
Imports SolneZa.Interfaces.Web
Imports SolneZa.SDK.Security
Imports ParentPageInfo = SolneZa.Interfaces.Web.PageManager.ParentPageInfo

Public Class PageManager
    Implements SolneZa.Interfaces.Web.PageManager

    Public Function GetParentPage(moduleId As String, pageId As Integer) As ParentPageInfo Implements SolneZa.Interfaces.Web.PageManager.GetParentPage
        If moduleId Is Nothing Then
            Return New ParentPageInfo
        End If

        ' Pages 63 and 62 lead to 61 only for users allowed to edit servers.
        If moduleId = SecurityId.Server And (pageId = 63 Or pageId = 62) Then
            If SecurityManager.CurrentUserHasPermission(StandardPermission.EditServers) Then
                Return New ParentPageInfo(moduleId, 61)
            Else
                Return New ParentPageInfo
            End If
        ElseIf moduleId = SecurityId.Server And pageId = 21 Then
            ' With no selected server there is no parent; otherwise virtual servers lead to 67,
            ' others to 20.
            If Objects.Server.GetSelectedServer() Is Nothing Then
                Return New ParentPageInfo
            Else
                If Objects.Server.GetSelectedServer().IsVirtual Then
                    Return New ParentPageInfo(moduleId, 67)
                Else
                    Return New ParentPageInfo(moduleId, 20)
                End If
            End If
        End If

        Return New ParentPageInfo()
    End Function
End Class
