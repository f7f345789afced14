Imports System.Web.Script.Services
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Collections.Generic

Namespace WebServices

<System.Web.Services.WebService(Namespace:="http://www.solneza.example/Web/Interface/Base/WebServices/SlowBind")>
<System.Web.Services.WebServiceBinding(ConformsTo:=WsiProfiles.BasicProfile1_1)>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
<ScriptService()>
Public Class SlowBind
    Inherits SolneZa.SDK.Remote.WebServiceBase

    <WebMethod()>
    Public Function GetDynamicContent(context As Object) As String
        ' Callers who are not authenticated get an empty string, and any exception is returned as
        ' its text instead of being thrown.
        Try
            If Not SolneZa.SDK.Session.IsAuthenticated() Then Return String.Empty
            Dim ctx As Dictionary(Of String, Object) = CType(context, Dictionary(Of String, Object))
            ' GetFileName removes any folders from the client key, so the lookup always stays
            ' directly inside the temp folder.
            Dim key As String = IO.Path.Combine(SolneZa.SDK.Utility.GetTempPath(), IO.Path.GetFileName(CStr(ctx("key"))))
            Dim timer As Stopwatch = New Stopwatch()
            Dim output As String = Nothing
            timer.Start()

            ' Polls every 100 ms for up to 3 minutes, roughly 1800 checks; the file is read and
            ' then deleted once it appears.
            Do
                If IO.File.Exists(key) Then
                    Try
                        output = SolneZa.SDK.Misc.FileSystem.ReadAllText(key)
                        IO.File.Delete(key)
                        Exit Do
                    Catch
                    End Try
                End If

                Threading.Thread.Sleep(100)
            Loop While output Is Nothing And timer.Elapsed.TotalMinutes < 3
            timer.Stop()

            ' A timeout with no file returns this fixed text.
            If output Is Nothing Then output = "All done."
            Return output
        Catch ex As Exception
            Return ex.ToString()
        End Try
    End Function
End Class
End Namespace
