' Fetches a Rising World server's status over HTTP and turns it into the shared result string
' built by Resources.GameAdmin.QStatResultFormat. The start of the first response picks the path.
' An XML reply leads to two more requests, for capacity and stats, which reuse one WebClient and
' one XmlDocument. Any other reply is read as a JSON object. Both paths fill the same locals
' (name, map, password, counts, parameter and player lists), which feed a single format call. Any
' exception is logged and turned into a "10.2" result with empty fields.
Imports OpenGSQ.Responses.SourceEngine
Imports OpenGSQ.Responses.RisingWorld
Imports System.Web
Imports System.Text.Json
Imports System.Web.Script.Serialization
Imports System.Web.UI
Imports OpenGSQ

Namespace QueryProtocols

    Public Class RisingWorld
        Implements SolneZa.GameHosting.SDK.IQueryProtocol


        Public Function Query(queryProtocol As String, ipAddress As String, queryPort As Integer, rootDirectory As String, serviceId As Integer) As String Implements SolneZa.GameHosting.SDK.IQueryProtocol.Query
            Dim queryResult As String
            Try
                Dim name As String = String.Empty
                Dim map As String = String.Empty
                Dim password As String = String.Empty
                Dim playerCount As Integer = 0
                Dim maxPlayerCount As Integer = 0

                Dim serverInformationParameters As New List(Of String)
                Dim playerList As New List(Of String)

                Dim webClient As New SolneZa.SDK.Misc.WebClient

                Dim infoQuery As String = String.Format("http://203.0.113.1/risingworld.php?queryProtocol=risingWorldInfo&IpAddress={0}&port={1}", ipAddress, queryPort)
                Dim infoResult As String = webClient.DownloadData(infoQuery)
                ' The response prefix alone decides the format, so XML without a declaration line
                ' is handed to the JSON parser and fails there.
                If infoResult.StartsWith("<?xml") Then
                    Dim capacityQuery As String = String.Format("http://203.0.113.1/risingworld.php?queryProtocol=risingWorldCapacity&IpAddress={0}&port={1}", ipAddress, queryPort)
                    Dim statsQuery As String = String.Format("http://203.0.113.1/risingworld.php?queryProtocol=risingWorldStats&IpAddress={0}&port={1}", ipAddress, queryPort)

                    Dim xmlDoc = New System.Xml.XmlDocument
                    ' Without a resolver, DTDs or external entities named in the downloaded XML
                    ' are not fetched.
                    xmlDoc.XmlResolver = Nothing
                    xmlDoc.LoadXml(infoResult)

                    ' If the root element is not Rising_World this is Nothing, and the next call
                    ' throws; the Catch then returns the "10.2" result.
                    Dim dataNode As System.Xml.XmlNode = xmlDoc.SelectSingleNode("/Rising_World")
                    Dim infoNode As System.Xml.XmlNode = dataNode.SelectSingleNode("Info")
                    If Not infoNode Is Nothing Then
                        name = infoNode.InnerText
                    End If

                    ' Version is read from an attribute on the root, and the tag is added only
                    ' when that attribute exists.
                    If dataNode.Attributes("Version") IsNot Nothing Then
                        serverInformationParameters.Add(String.Format("<{0}>{1}</{0}>", "Version", HttpUtility.HtmlEncode(dataNode.Attributes("Version").Value)))
                    End If

                    ' LoadXml replaces the previous document, so dataNode must be selected again
                    ' from the new root.
                    infoResult = webClient.DownloadData(capacityQuery)
                    xmlDoc.LoadXml(infoResult)
                    dataNode = xmlDoc.SelectSingleNode("/Rising_World")
                    For Each node As System.Xml.XmlNode In dataNode.ChildNodes
                        Select Case node.Name
                            Case "Info"
                                ' The Info children are joined with commas into one tag. For
                                ' example, children "a" and "b" give <Info>a,b</Info>.
                                If node.HasChildNodes Then
                                    Dim rules As New List(Of String)
                                    For Each infoChildNode As System.Xml.XmlNode In node.ChildNodes
                                        rules.Add(infoChildNode.InnerText)
                                    Next

                                    serverInformationParameters.Add(String.Format("<{0}>{1}</{0}>", HttpUtility.HtmlEncode(node.Name), HttpUtility.HtmlEncode(String.Join(",", rules.ToArray))))
                                End If
                            Case "Started"
                                If node.HasChildNodes Then
                                    For Each infoChildNode As System.Xml.XmlNode In node.ChildNodes
                                        ' World_Name becomes the map, and it is still added to the
                                        ' parameters like every other Started child.
                                        If infoChildNode.Name = "World_Name" Then
                                            map = infoChildNode.InnerText
                                        End If
                                        serverInformationParameters.Add(String.Format("<{0}>{1}</{0}>", HttpUtility.HtmlEncode(infoChildNode.Name), HttpUtility.HtmlEncode(infoChildNode.InnerText)))
                                    Next
                                End If
                            Case "Actual_Players"
                                ' CInt throws on non-numeric text, which aborts the whole query
                                ' into the error result. Numeric text is rounded, so "12.6" gives
                                ' 13.
                                playerCount = CInt(node.InnerText)
                            Case "Player_Total"
                                maxPlayerCount = CInt(node.InnerText)
                            Case Else
                                serverInformationParameters.Add(String.Format("<{0}>{1}</{0}>", HttpUtility.HtmlEncode(node.Name), HttpUtility.HtmlEncode(node.InnerText)))
                        End Select
                    Next


                    ' The stats reply is read after capacity, so its Actual_Players overwrites the
                    ' count taken from the capacity reply.
                    infoResult = webClient.DownloadData(statsQuery)
                    xmlDoc.LoadXml(infoResult)
                    dataNode = xmlDoc.SelectSingleNode("/Rising_World")
                    For Each node As System.Xml.XmlNode In dataNode.ChildNodes
                        Select Case node.Name
                            Case "Actual_Players"
                                playerCount = CInt(node.InnerText)
                            Case "Connected_Players"
                                If node.HasChildNodes Then
                                    For Each infoChildNode As System.Xml.XmlNode In node.ChildNodes
                                        ' Only names are available, so each Connected_Players
                                        ' child becomes one player entry with ping and score fixed
                                        ' at 0.
                                        playerList.Add(String.Format("<p><n>{0}</n><t>{1}</t><s>{2}</s></p>", HttpUtility.HtmlEncode(infoChildNode.InnerText), 0, 0))
                                    Next
                                End If
                            ' Every other stats element is ignored.
                            Case Else
                        End Select
                    Next

                    ' On the XML path the password stays empty, because nothing here assigns it.
                    queryResult = Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "200", HttpUtility.HtmlEncode(name), HttpUtility.HtmlEncode(map), HttpUtility.HtmlEncode(password), playerCount, maxPlayerCount, 0, 0, 0, 0, String.Join(String.Empty, serverInformationParameters.ToArray()), String.Join(String.Empty, playerList.ToArray()))
                Else
                    Dim jsonSerializer As New JavaScriptSerializer
                    ' The reply must be a JSON object with IsSuccessStatusCode and Content keys. A
                    ' missing key or a non-object reply throws and falls to the Catch.
                    Dim rawResponse As Dictionary(Of String, Object) = CType(jsonSerializer.DeserializeObject(infoResult), Dictionary(Of String, Object))
                    If CBool(rawResponse("IsSuccessStatusCode")) = False Then
                        Throw New Exception("Could not retrieve server data.")
                    End If

                    Dim contentObject As Dictionary(Of String, Object) = CType(rawResponse("Content"), Dictionary(Of String, Object))
                    For Each infoKey As String In contentObject.Keys
                        Select Case infoKey
                            Case "Info"
                                name = CStr(contentObject(infoKey))
                            Case "Started"
                                ' On this path the Started value fills the password slot, whereas
                                ' on the XML path Started's children become parameters.
                                password = CStr(contentObject(infoKey))
                            Case "Player_Total"
                                ' CInt converts whatever numeric type the serializer produced for
                                ' the JSON number.
                                maxPlayerCount = CInt(contentObject(infoKey))
                            Case "Actual_Players"
                                playerCount = CInt(contentObject(infoKey))
                            Case Else
                                ' Convert.ToString lets non-string JSON values, such as numbers or
                                ' booleans, be written as tag text.
                                serverInformationParameters.Add(String.Format("<{0}>{1}</{0}>", HttpUtility.HtmlEncode(infoKey), HttpUtility.HtmlEncode(Convert.ToString(contentObject(infoKey)))))
                        End Select
                    Next
                    ' No player list or map exists in the JSON reply, so both go out empty.
                    queryResult = Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "200", HttpUtility.HtmlEncode(name), HttpUtility.HtmlEncode(map), HttpUtility.HtmlEncode(password), playerCount, maxPlayerCount, 0, 0, 0, 0, String.Join(String.Empty, serverInformationParameters.ToArray()), String.Join(String.Empty, playerList.ToArray()))
                End If


            Catch ex As Exception
                ' The log entry carries the protocol, endpoint, directory and service id, so
                ' failures can be traced to one server.
                SDK.LogManager.WriteError(ex, queryProtocol, ipAddress, queryPort, rootDirectory, serviceId)
                ' "10.2" with all fields blank or zero is the error result shared by every
                ' protocol in this folder.
                queryResult = Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "10.2", String.Empty, String.Empty, String.Empty, 0, 0, 0, 0, 0, 0, String.Empty, String.Empty)
            End Try
            Return queryResult
        End Function

    End Class



End Namespace
