Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Web
Imports System.Web.Services.Protocols
Imports System.Xml
Imports Microsoft.Win32
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects

Namespace Remote.WebServices.Extensions
    ''' <summary>
    ''' Soap extension to handle serialized exceptions
    ''' </summary>
    Public Class SerializedExceptionExtension
        Inherits SoapExtension

        ''' <summary>
        ''' Type of the extension initializer
        ''' </summary>
        Private Structure SoapExtensionInitializer
            Public IsClient As Boolean
        End Structure

        ''' <summary>
        ''' Extensions initializer
        ''' </summary>
        Private _initializer As SoapExtensionInitializer

        Private _unchangedStream As Stream

        ''' <summary>
        ''' Soap body stream
        ''' </summary>
        Private _bodyStream As Stream

        Public Overrides Function ChainStream(stream As System.IO.Stream) As System.IO.Stream
            If (_initializer.IsClient) Then
                ' On the client we will use the default stream
                Return MyBase.ChainStream(stream)
            Else
                _bodyStream = stream
                _unchangedStream = New MemoryStream
                Return _unchangedStream
            End If
        End Function

        ''' <summary>
        ''' Copies data(soap body stream) between two streams
        ''' </summary>
        ''' <param name="source"></param>
        ''' <param name="destination"></param>
        Private Sub Copy(ByVal source As Stream, ByVal destination As Stream)
            Dim reader As TextReader = New StreamReader(source)
            Dim writer As New StreamWriter(destination)
            writer.WriteLine(reader.ReadToEnd())
            writer.Flush()
        End Sub


        ''' <summary>
        ''' Writes the soap detail element to the stream.
        ''' </summary>
        Private Sub Log(ByVal exc As Exception)
            Dim xmlDoc As XmlDocument = New XmlDocument
            xmlDoc.Load(_unchangedStream)
            ' Fix 2684: Cannot see Soap errors with Google Chrome
            If (HttpContext.Current.Request.UserAgent Is Nothing OrElse HttpContext.Current.Request.UserAgent.IndexOf("Chrome", StringComparison.OrdinalIgnoreCase) = -1) Then ' Chrome will toss an invalid xml error, just don't show a pretty soap error for now.
                Dim detail As XmlNode = xmlDoc.SelectSingleNode("//detail")
                If (detail Is Nothing) Then
                    ' this error did not occur during a soap server handler
                    ' add the Detail node ourselves
                    Dim nsMgr As XmlNamespaceManager = New XmlNamespaceManager(xmlDoc.NameTable)
                    nsMgr.AddNamespace("soap", "http://schemas.xmlsoap.org/soap/envelope/")
                    Dim fault As XmlNode = xmlDoc.SelectSingleNode("//soap:Fault", nsMgr)
                    Dim detailNode As XmlElement = xmlDoc.CreateElement("detail")
                    detailNode.InnerXml = BuildExeptionDetails(exc)
                    fault.AppendChild(detailNode)
                Else
                    ' slot it in, to the right place
                    detail.InnerXml = BuildExeptionDetails(exc)
                End If
            End If
            Dim writer As XmlWriter = New XmlTextWriter(_bodyStream, System.Text.Encoding.UTF8)
            xmlDoc.WriteTo(writer)
            writer.Flush()
        End Sub

        ''' <summary>
        ''' Serielize the exception and return it as base64 string to be included in soap
        ''' </summary>
        Private Function SerializeException(ByVal exc As Exception) As String
            Dim excByteStream As MemoryStream = New MemoryStream
            Dim formatter As System.Runtime.Serialization.IFormatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            formatter.Serialize(excByteStream, exc)
            excByteStream.Position = 0
            Return Convert.ToBase64String(excByteStream.ToArray)
        End Function

        ''' <summary>
        ''' Create soap detail xml
        ''' </summary>
        Private Function BuildExeptionDetails(ByVal exc As Exception) As String
            Return String.Format("" + ControlChars.Lf +
            "<orig_message>{0}</orig_message>" + ControlChars.Lf +
            "<orig_type>{1}</orig_type>" + ControlChars.Lf +
            "<orig_stack>{2}</orig_stack>" + ControlChars.Lf +
            "<orig_exception>{3}</orig_exception>" + ControlChars.Lf,
                HttpUtility.HtmlEncode(exc.Message), HttpUtility.HtmlEncode(exc.GetType.FullName),
                HttpUtility.HtmlEncode(exc.StackTrace), SerializeException(exc)
            )
        End Function

        ''' <summary>
        ''' Writes the exception into the soap stream before it is sent to the client
        ''' </summary>
        Public Overrides Sub ProcessMessage(ByVal message As SoapMessage)
            Dim msg As SoapClientMessage = TryCast(message, SoapClientMessage)
            Dim sEx As SoapOriginalException
            If (Not (msg Is Nothing)) Then
                Select Case message.Stage
                    Case SoapMessageStage.AfterDeserialize
                        If msg.Exception IsNot Nothing Then
                            sEx = New SoapOriginalException(msg.Exception)
                            If sEx.InnerException Is Nothing AndAlso SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Linux Then
                                Dim ipRegex As New Regex("Provided IP address not found! \((?<IPREGEX>\d+\.\d+\.\d+\.\d+)\)")
                                Dim ret As Match = ipRegex.Match(msg.Exception.Message)
                                If (ret.Success) Then
                                    Dim ex As New SoapException(ret.Groups("IPREGEX").Value, SoapException.ServerFaultCode)
                                    msg.Exception = ex
                                End If
                            ElseIf (TypeOf (sEx.InnerException) Is RemoteException) Then
                                msg.Exception = DirectCast(sEx.InnerException, SoapException)
                            ElseIf (Not sEx.Message.Equals(String.Empty)) Then
                                msg.Exception = New SoapException(sEx.Message, msg.Exception.Code, msg.Exception.Actor, msg.Exception.Role, Nothing, msg.Exception.SubCode, sEx.InnerException)
                            End If
                        End If
                End Select
            End If

            Dim origMsg As SoapServerMessage = TryCast(message, SoapServerMessage)
            If (Not (origMsg Is Nothing)) Then
                Select Case message.Stage
                    Case SoapMessageStage.AfterSerialize
                        _unchangedStream.Position = 0
                        If (origMsg.Exception IsNot Nothing) AndAlso (origMsg.Exception.InnerException IsNot Nothing) Then
                            If (TypeOf (origMsg.Exception) Is RemoteException) Then
                                Log(origMsg.Exception)
                            Else
                                Log(origMsg.Exception.InnerException)
                            End If
                        Else
                            Copy(_unchangedStream, _bodyStream)
                        End If
                    Case SoapMessageStage.BeforeDeserialize
                        Copy(_bodyStream, _unchangedStream)
                        _unchangedStream.Position = 0
                End Select
            End If
        End Sub


        ''' <summary>
        ''' Exception which holds original message after de-serialization
        ''' </summary>
        Public Class SoapOriginalException
            Inherits Exception

            Private m_stack As String
            Private m_type As String

            ''' <summary>
            ''' Ctor
            ''' </summary>
            Public Sub New(ByVal exception As SoapException)
                MyBase.New(getNodeText(exception.Detail, "orig_message"), getException(exception.Detail))
                If (exception.Detail IsNot Nothing) Then
                    m_type = getNodeText(exception.Detail, "orig_type")
                    m_stack = getNodeText(exception.Detail, "orig_stack")
                End If
            End Sub

            ''' <summary>
            ''' Try to de-serialize the original exception and return it to the caller
            ''' </summary>
            Private Shared Function getException(ByVal detailNode As XmlNode) As Exception
                Dim text As String = getNodeText(detailNode, "orig_exception")
                If (Not text Is Nothing) AndAlso (text.Length > 0) Then
                    Dim formatter As System.Runtime.Serialization.IFormatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
                    Dim bfr As MemoryStream = New MemoryStream(Convert.FromBase64String(text))
                    Dim deserialized As Object = formatter.Deserialize(bfr)
                    Dim ex As Exception = TryCast(deserialized, RemoteException)
                    If (Not ex Is Nothing) Then
                        Return ex
                    Else
                        Return TryCast(deserialized, Exception)
                    End If
                End If
                Return Nothing
            End Function

            ''' <summary>
            ''' Read only text in detail node
            ''' </summary>
            Private Shared Function getNodeText(ByVal detailNode As XmlNode, ByVal xpath As String) As String
                If ((detailNode Is Nothing) Or (xpath Is Nothing)) Then
                    Return String.Empty
                End If

                Dim node As XmlNode = detailNode.SelectSingleNode(xpath)
                If (Not node Is Nothing) Then
                    Return node.InnerText
                End If
                Return String.Empty
            End Function

            Public Overrides ReadOnly Property StackTrace() As String
                Get
                    Return m_stack
                End Get
            End Property

            Public ReadOnly Property Type() As String
                Get
                    Return m_type
                End Get
            End Property
        End Class

        ''' <summary>
        ''' Get   am initializer for the extension
        ''' </summary>
        Public Overrides Function GetInitializer(ByVal serviceType As System.Type) As Object
            Dim init As New SoapExtensionInitializer
            init.IsClient = serviceType.IsSubclassOf(GetType(SoapHttpClientProtocol))
            Return init
        End Function

        ''' <summary>
        ''' Get an initializer for the extension
        ''' </summary>
        Public Overrides Function GetInitializer(ByVal methodInfo As System.Web.Services.Protocols.LogicalMethodInfo, ByVal attribute As System.Web.Services.Protocols.SoapExtensionAttribute) As Object
            Throw New NotImplementedException("method GetInitializer(LogicalMethodInfo methodInfo, SoapExtensionAttribute attribute) not implemented")
        End Function

        ''' <summary>
        ''' Initialize the extension using the initializer returned in one of the GetInitializer methods.
        ''' </summary>
        Public Overrides Sub Initialize(ByVal initializer As Object)
            _initializer = initializer
        End Sub
    End Class
End Namespace
