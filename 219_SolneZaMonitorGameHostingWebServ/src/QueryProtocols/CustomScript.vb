Imports SolneZa.Monitor.GameHosting.WebServices.Resources

Namespace QueryProtocols
    Public Class CustomScript
        Implements SolneZa.GameHosting.SDK.IQueryProtocol


        ''' <summary>
        ''' Any failure, including the opt-out check, a missing script or a script error, is caught
        ''' below, logged, and turned into an offline result instead of propagating.
        ''' </summary>
        Public Function Query(queryProtocol As String, ipAddress As String, queryPort As Integer, rootDirectory As String, serviceId As Integer) As String Implements SolneZa.GameHosting.SDK.IQueryProtocol.Query
            Try

                ' The relative file name is resolved against the process's current directory; when
                ' the file exists and use_custom_query_protocol is true, throwing sends control to
                ' the catch, so an offline result is returned.
                If System.IO.File.Exists("custom_query_protocol.xml") Then
                    Dim objCache As New SolneZa.SDK.Database.XmlField
                    objCache.LoadFromFile("custom_query_protocol.xml")

                    If CBool(objCache.GetValue("use_custom_query_protocol", False)) Then Throw New Exception("SolneZa.Monitor.GameHosting is using a custom query protocol handler.")
                End If
                ' The service loaded by id supplies the script utility, the game id and, when
                ' needed, the credentials for running the script.
                Dim service As New SolneZa.GameHosting.SDK.Objects.Service(serviceId)
                Dim sp As SolneZa.SDK.Scripting.ScriptUtility = service.GetScriptUtility
                'get all scripts to determine if we have a server query script
                Dim game As New SolneZa.GameHosting.SDK.Objects.Game(service.GameId)

                Dim script As SolneZa.GameHosting.SDK.Objects.GameScript
                ' The first matching script decides the result, since both branches below return;
                ' later matching scripts never run.
                For Each script In game.Scripts

                    ' A script qualifies only for the CustomQuery event and when its OS equals the
                    ' game's or is Any; for example, a Windows game matches an Any script.
                    If script.ServiceEvent = SolneZa.GameHosting.SDK.Objects.ServiceEvent.CustomQuery And (script.OperatingSystem = game.OperatingSystem Or script.OperatingSystem = SDK.Objects.OperatingSystem.Any) Then

                        Dim scriptEngine As New SolneZa.SDK.Objects.ScriptEngine(script.ScriptEngineId)
                        Dim scriptCredentials As SolneZa.SDK.Security.Credentials = Nothing
                        ' Credentials stay Nothing unless the script asks to run as the service
                        ' user.
                        If script.ExecuteAsServiceUser AndAlso Not service Is Nothing Then scriptCredentials = service.GetServiceCredentials()

                        'lets execute the command
                        sp.ScriptEngineManager.SaveOutput = True
                        sp.ScriptEngineManager.SetScript(scriptEngine.ShortName, script.ScriptContents, scriptCredentials)
                        ' Output saving is switched on before the script runs because non-embedded
                        ' engines return the captured output, while embedded .NET engines return
                        ' the script's "result" variable converted with CStr.
                        sp.ScriptEngineManager.Execute()


                        'remote script, we return the script output.
                        If Not scriptEngine.EmbeddedDotNet Then Return sp.ScriptEngineManager.GetOutput

                        'local script we just need the query result.
                        Return CStr(sp.ScriptEngineManager.GetVariable("result"))

                    End If

                Next

                ' Reached only when no script qualified.
                Throw New Exception("No query script was found for this server.")
            Catch ex As Exception

                SolneZa.SDK.LogManager.WriteError(ex)

                ' The offline result HTML-encodes the protocol name and fills every numeric field
                ' with zero.
                Return Resources.GameAdmin.QStatResultFormat(System.Web.HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, My.Resources.OnlineStatusOffline, [String].Empty, [String].Empty, [String].Empty, 0, 0, 0, 0, 0, 0, [String].Empty, [String].Empty)

            End Try
        End Function
    End Class
End Namespace
