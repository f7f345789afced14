Imports System.Web
Imports SolneZa.Monitor.GameHosting.WebServices.Resources

Namespace QueryProtocols
    Public Class ConfigParser

        Implements SolneZa.GameHosting.SDK.IQueryProtocol

        Public Function Query(queryProtocol As String, ipAddress As String, queryPort As Integer, rootDirectory As String, serviceId As Integer) As String Implements SolneZa.GameHosting.SDK.IQueryProtocol.Query
            Try

                Dim installVariables As New SolneZa.SDK.Database.XmlField
                Dim line As String
                Dim index As Integer
                Dim cfgDocumentText As String
                Dim tmpSettings As SolneZa.SDK.Database.XmlField

                Dim keyParams As SolneZa.GameHosting.SDK.Objects.GameKey

                Dim service As New SolneZa.GameHosting.SDK.Objects.Service(serviceId)
                Dim game As New SolneZa.GameHosting.SDK.Objects.Game(service.GameId)

                Dim defaultVariables As SolneZa.SDK.Objects.ObjectList = SolneZa.SDK.Objects.DefaultVariable.GetDefaultVariables(New String() {service.GetType().ToString})

                ' If this service has a key we need to check if it is to be hidden
                keyParams = Nothing
                If Not String.IsNullOrEmpty(service.GameKey) Then
                    keyParams = SolneZa.GameHosting.SDK.Objects.GameKey.GetKeyForService(service.ServiceId)
                End If

                'parse all config files
                For Each game_config As SolneZa.GameHosting.SDK.Objects.GameConfigFile In game.ConfigFiles

                    Dim cfg_File As String = System.IO.Path.Combine(service.RootDirectory, game_config.RelativePath)
                    If System.IO.File.Exists(cfg_File) Then

                        Dim config_SizeObj As System.IO.FileInfo = New System.IO.FileInfo(cfg_File)
                        'if file is smaller than 512kb, read it.
                        If config_SizeObj.Length <= 524288 Then

                            cfgDocumentText = SolneZa.SDK.Misc.FileSystem.ReadAllText(cfg_File)


                            'grab the config file form, so we can be sure.. its there.
                            Dim cfgForm As SolneZa.SDK.Objects.ObjectList = SolneZa.SDK.Objects.DynamicFormItem.GetDynamicFormItems(game_config.[GetType]().ToString(), [String].Format("GameId = '{0}' and ConfigFileId = '{1}'", game_config.GameId, game_config.FileId), game_config.FileId)
                            If game_config.EnableConfigEditor And game_config.ReadValues = True AndAlso cfgForm.Count > 0 Then

                                'parse the config file settings, the form generates the settings we need to read.
                                Dim objFormParser As SDK.DynamicForms.FormParser = New SDK.DynamicForms.FormParser(cfgForm, _
                                                                                                                   defaultVariables, _
                                                                                                                   game.CustomVariables, _
                                                                                                                   installVariables, _
                                                                                                                   game_config.Template, _
                                                                                                                   cfgDocumentText, SDK.DynamicForms.CommentTypes.HashTag)

                            End If

                            'get the currently saved settings in the xml file.
                            tmpSettings = New SolneZa.SDK.Database.XmlField
                            Dim objFormParser2 As SDK.DynamicForms.FormParser = New SDK.DynamicForms.FormParser(defaultVariables, _
                                                                                                                game.CustomVariables, _
                                                                                                                tmpSettings, _
                                                                                                                game_config.Template, _
                                                                                                                cfgDocumentText, SDK.DynamicForms.CommentTypes.HashTag)

                            For Each Key As String In tmpSettings.Keys
                                Dim pass As Boolean = True

                                If key = "GameServerKey" AndAlso Not keyParams Is Nothing AndAlso keyParams.Hide = True Then
                                    pass = False
                                ElseIf key.StartsWith("configfile|") Then
                                    pass = False
                                End If

                                'add all setting tokens, that do not currently exist in installvariables.
                                'for security..
                                If pass = True AndAlso Not installVariables.HasValue(Key) Then
                                    installVariables(Key) = tmpSettings(Key)
                                End If

                            Next

                            'look at the config file we read from, and get all the key value (varname value) pairs.
                            Dim cfgLines As String() = cfgDocumentText.Replace((Chr(&HA) & Chr(&HD)), String.Empty).Split(Chr(&HA))
                            For Each Line In cfgLines
                                If Not String.IsNullOrEmpty(Line) Then

                                    line = SolneZa.SDK.DynamicForms.FormParser.StripComments(Line, SDK.DynamicForms.CommentTypes.HashTag)

                                    'remove the server key from the Line if the server is not allowed to view it.
                                    If Not keyParams Is Nothing AndAlso keyParams.Hide = True Then
                                        Line = Line.Replace(service.GameKey, String.Empty)
                                    End If

                                    index = Line.IndexOf(" ")
                                    If index = -1 Then index = line.IndexOf(vbTab)

                                    'if the index returned is > 1 thats because we have a key value pair.
                                    If index > 1 Then
                                        Dim VariableName As String = Line.Substring(0, index).Trim().Replace(Chr(&H9), String.Empty)

                                        'check if the variable exists, if it does then don't read this value
                                        If Not installVariables.HasValue(VariableName) Then
                                            Dim value As String = Line.Substring(index + 1).Trim().Trim(Chr(&H22))
                                            installVariables(VariableName) = value
                                        End If
                                    End If
                                End If
                            Next
                        End If
                    End If
                Next

                'generate the query parameters so we can then return a result set...
                Dim sb As New System.Text.StringBuilder
                For Each val As String In installVariables.Keys
                    sb.AppendFormat("<{0}>{1}</{0}>", HttpUtility.HtmlEncode(val), HttpUtility.HtmlEncode(CStr(installVariables(val))))
                Next

                'add any additional data from serverGame.Variables collection that may have not already been defined in the game config parser...
                For Each val As String In service.Variables.Keys
                    If Not installVariables.Keys.Contains(val) Then
                        sb.AppendFormat("<{0}>{1}</{0}>", HttpUtility.HtmlEncode(val), HttpUtility.HtmlEncode(CStr(service.Variables(val))))
                    End If
                Next

                'add custom variables too!!
                For Each customVar As SDK.Objects.CustomVariable In game.CustomVariables
                    If service.Variables.Keys.IndexOf(customVar.Name) = -1 And Not installVariables.Keys.Contains(customVar.Name) Then
                        sb.AppendFormat("<{0}>{1}</{0}>", HttpUtility.HtmlEncode(customVar.Name), HttpUtility.HtmlEncode(customVar.DefaultValue))
                    End If
                Next

                Dim hostname As String = [String].Empty, map As String = [String].Empty
                Dim maxslots As Integer = 0

                'server info, needed to be passed to config parser
                If Not String.IsNullOrEmpty(game.HostNameRule) Then
                    hostname = HttpUtility.HtmlEncode(CStr(installVariables.GetValue(game.HostNameRule, [String].Empty)))
                End If
                If Not String.IsNullOrEmpty(game.MapRule) Then
                    map = HttpUtility.HtmlEncode(CStr(installVariables.GetValue(game.MapRule, [String].Empty)))
                End If
                If Not String.IsNullOrEmpty(game.SlotsRule) AndAlso IsNumeric(installVariables.GetValue(game.SlotsRule, 0)) Then
                    maxslots = CInt(installVariables.GetValue(game.SlotsRule, 0))
                End If

                Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, My.Resources.OnlineStatusOnline, hostname, [String].Empty, map, 0, maxslots, 0, 0, 0, 0, sb.ToString(), [String].Empty)
            Catch ex As Exception
                SDK.LogManager.WriteError(ex)

                Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, My.Resources.OnlineStatusOnline, [String].Empty, [String].Empty, [String].Empty, 0, 0, 0, 0, 0, 0, [String].Empty, [String].Empty)
            End Try
        End Function
    End Class
End Namespace
