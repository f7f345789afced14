Imports System.Globalization
Imports System.Web
Imports System.Web.Services
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security

Namespace Remote

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     Base class of web services
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    <WebService(Namespace:="http://www.solneza.com/"), WebServiceBinding(
             ConformsTo:=WsiProfiles.BasicProfile1_1),
        Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
    Public Class WebServiceBase
        Inherits WebService

        Private _virtualServerId As Integer = -1
        Private _clientCulture As CultureInfo
        Private _cachedObjectLists As New Dictionary(Of String, ObjectList)

        <WebMethod()>
        Public Sub InitializeWebService()
        End Sub


        Public ReadOnly Property VirtualServerId() As Integer
            Get
                If _virtualServerId = -1 Then

                    Dim userAgent As String = HttpContext.Current.Request.UserAgent
                    If userAgent IsNot Nothing AndAlso userAgent.IndexOf("PSA") <> -1 Then
                        'PSA/6.X TCA/5.X PSA/Server-ID:{identifier}/
                        For Each s As String In userAgent.Split("/"c)
                            If s.StartsWith("Server-ID:") Then
                                Dim parsedId As Integer
                                If Integer.TryParse(s.Split(":"c)(1), parsedId) Then
                                    _virtualServerId = parsedId
                                End If
                            End If
                        Next
                    Else
                        _virtualServerId = 0
                    End If
                End If
                Return _virtualServerId
            End Get
        End Property

        ''' <summary>
        '''     Gets a localized string value from the database for a given overridable field within a resource code
        ''' </summary>
        ''' <param name="objectName"></param>
        ''' <param name="item"></param>
        ''' <param name="propertyName"></param>
        ''' <param name="language"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function TranslateResource(objectName As String, item As String, propertyName As String,
                                          language As CultureInfo) As String
            Try
                Dim lang As String = language.Name
                Dim key As String = $"{objectName}_{lang}"

                Dim objectCache As ObjectList
                If _cachedObjectLists.ContainsKey(key) Then
                    objectCache = _cachedObjectLists(key)
                Else
                    objectCache = LanguageProperty.GetProperties(lang, objectName)
                    _cachedObjectLists(key) = objectCache
                End If

                Dim prop As LanguageProperty = CType(objectCache.FindByKey(lang, objectName, item, propertyName), LanguageProperty)
                If prop IsNot Nothing Then
                    Return prop.Value
                End If
            Catch
            End Try
            Return Nothing
        End Function

        Public ReadOnly Property ClientCulture() As CultureInfo
            Get
                Try
                    If _clientCulture Is Nothing Then
                        If HttpContext.Current IsNot Nothing AndAlso
                           HttpContext.Current.Request.QueryString("RequestLanguage") IsNot Nothing Then
                            _clientCulture = New CultureInfo(HttpContext.Current.Request.QueryString("RequestLanguage"))
                        Else
                            _clientCulture = CultureInfo.CurrentCulture
                        End If
                    End If
                Catch ex As Exception
                    LogManager.WriteError(ex)
                    _clientCulture = CultureInfo.CurrentCulture
                End Try
                Return _clientCulture
            End Get
        End Property


        ''' <summary>
        '''     Returns a localized message from a key in Resources
        ''' </summary>
        ''' <param name="key">Key used to look up message</param>
        ''' <returns>A string used for displaying a message</returns>
        ''' <remarks></remarks>
        Public Function GetLocalResourceMessage(ByVal key As String) As String
            Return GetLocalResourceMessage(key, Nothing)
        End Function

        ''' <summary>
        '''     Returns a formatted and localized message from a key in Resources
        ''' </summary>
        ''' <param name="key">Key used to look up message</param>
        ''' <param name="args">Arguments used to format message</param>
        ''' <returns>A string used for displaying a message</returns>
        ''' <remarks></remarks>
        Public Function GetLocalResourceMessage(ByVal key As String, ByVal ParamArray args() As Object) As String
            If IsNothing(key) Then Throw New ArgumentNullException(NameOf(key))
            Try
                Dim message As Object = HttpContext.GetGlobalResourceObject(Me.GetType().ToString(), key, ClientCulture)
                If message Is Nothing Then Return $"[{key}]"
                If args Is Nothing Then Return message.ToString()

                Return String.Format(message.ToString(), args)
            Catch
                Return $"[{key}]"
            End Try
        End Function


        ''' <summary>
        '''     Returns a localized message from a key in Resources
        ''' </summary>
        ''' <param name="key">Key used to look up message</param>
        ''' <returns>A string used for displaying a message</returns>
        ''' <remarks></remarks>
        Public Function GetLocalResourceMessageForLog(ByVal key As String) As String
            Return GetLocalResourceMessageForLog(key, Nothing)
        End Function

        ''' <summary>
        '''     Returns a formatted and localized message from a key in Resources
        ''' </summary>
        ''' <param name="key">Key used to look up message</param>
        ''' <param name="args">Arguments used to format message</param>
        ''' <returns>A string used for displaying a message</returns>
        ''' <remarks></remarks>
        Public Function GetLocalResourceMessageForLog(ByVal key As String, ByVal ParamArray args() As Object) _
            As String
            If IsNothing(key) Then Throw New ArgumentNullException(NameOf(key))
            Try
                Dim message As Object = HttpContext.GetGlobalResourceObject(Me.GetType().ToString(), key, CultureInfo.CurrentCulture)
                If message Is Nothing Then Return $"[{key}]"
                If args Is Nothing Then Return message.ToString()

                Return String.Format(message.ToString(), args)
            Catch
                Return $"[{key}]"
            End Try
        End Function

        Public Function GetHttpWorkerRequest() As HttpWorkerRequest
            Return DirectCast(DirectCast(HttpContext.Current, IServiceProvider).GetService(GetType(HttpWorkerRequest)), HttpWorkerRequest)
        End Function

        Private Shared _verifiedWebServer As Boolean = False

        ''' <summary>
        '''     Verifies the web server making the current request is a SolneZa web service. This can be a TCA, PSA, DSA.
        '''     Other web servers can not connect to SolneZa services for security reasons
        ''' </summary>
        Protected Sub VerifyWebServer()
            If _verifiedWebServer Then Return

            Dim workerRequest As HttpWorkerRequest = GetHttpWorkerRequest()
            If System.Text.Encoding.Default.GetString(workerRequest.GetType().Assembly.GetName().GetPublicKeyToken()) <>
               System.Text.Encoding.Default.GetString(Me.GetType().Assembly.GetName().GetPublicKeyToken()) Then
                Throw New SecurityException("SolneZa assemblies are not installed on the web server.")
            End If
            _verifiedWebServer = True
        End Sub
    End Class
End Namespace
