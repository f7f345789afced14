Imports System.Web
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Misc

Namespace Objects
    ''' <summary>
    ''' Server IPs
    ''' </summary>
    Public Class ServerIp
        Inherits ObjectBase

#Region "Constructors"

        Sub New()
            TableName = "ServerIp"
            ' Each server can hold a given address only once.
            KeyColumns = "ServerId;IpAddress".Split(";"c)

            'key columns (default values)
            SetValue("ServerId", -1)
            ' New rows resolve the reseller hostname unless this is changed.
            SetValue("ResolveResellerHostname", 1)
            SetValue("IpAddress", String.Empty)

            'sort column
            DefaultSortColumn = "IpAddress"

            'status
            RowStatus = RowStatus.New
        End Sub

        Sub New(ByVal serverId As Integer, ByVal ipAddress As String)
            Me.New()
            SetValue("ServerId", serverId)
            SetValue("IpAddress", ipAddress)
            ValidateKeys()
            If Not Find() Then Throw New Exception(Resources.Objects.ServerIp.Message_NotFoundFormat(ipAddress))
        End Sub

#End Region

#Region "Properties"

        ''' <summary>
        ''' Gets or sets the server id.
        ''' </summary>
        Public Property ServerId As Integer
            Get
                Return MyBase.GetIntegerValue("ServerId")
            End Get
            Set(value As Integer)
                If IsNothing(value) Then Throw New ArgumentNullException("value")
                SetValue("ServerId", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the ip address.
        ''' </summary>
        Public Property IpAddress As String
            Get
                Return GetStringValue("IpAddress")
            End Get
            Set(value As String)
                ' Input that fails validation throws. Otherwise the value is stored trimmed.
                If Not Network.ValidateAndReformatIp(value) Then Throw New ArgumentOutOfRangeException("value")
                SetValue("IpAddress", value.Trim)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets a value indicating whether this instance is public.
        ''' </summary>
        ''' <value><c>true</c> if this instance is public; otherwise, <c>false</c>.</value>
        Public Property IsPublic As Boolean
            Get
                ' Only a stored 1 counts as true.
                Return MyBase.GetIntegerValue("IsPublic").Equals(1)
            End Get
            Set(value As Boolean)
                If IsNothing(value) Then Throw New ArgumentNullException("value")
                SetValue("IsPublic", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the hostname.
        ''' </summary>
        ''' <value>The hostname.</value>
        Public Property Hostname As String
            Get
                Return GetStringValue("Hostname")
            End Get
            Set(value As String)
                If IsNothing(value) Then Throw New ArgumentNullException("value")
                SetValue("Hostname", value.Trim)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the user id.
        ''' </summary>
        ''' <value>The user id.</value>
        Public Property UserId As Integer
            Get
                Return GetIntegerValue("UserId")
            End Get
            Set(value As Integer)
                SetValue("UserId", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets the username.
        ''' </summary>
        ''' <value>The username.</value>
        Public ReadOnly Property UserName As String
            Get
                ' A UserId of zero or less means no owner, and no lookup is made.
                If UserId > 0 Then Return User.GetUserName(UserId)
                Return String.Empty
            End Get
        End Property

        ''' <summary>
        ''' Gets or sets a value indicating whether the reseller hostname is resolved.
        ''' </summary>
        ''' <value><c>true</c> if the reseller hostname is resolved; otherwise, <c>false</c>.</value>
        Public Property ResolveResellerHostname As Boolean
            Get
                Return MyBase.GetIntegerValue("ResolveResellerHostname").Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("ResolveResellerHostname", IIf(value, 1, 0))
            End Set
        End Property

        Public ReadOnly Property IpAddressDisplay As String
            Get
                ' The hostname is preferred, and the address is shown only when the hostname is
                ' empty.
                If String.IsNullOrEmpty(Hostname) Then
                    Return IpAddress
                Else
                    Return Hostname
                End If
            End Get
        End Property
#End Region

#Region "Methods"

        ''' <summary>
        ''' Gets the ips.
        ''' </summary>
        ''' <param name="serverId">The server id.</param>
        ''' <returns>ObjectList.</returns>
        Public Shared Function GetIps(ByVal serverId As Integer) As ObjectList
            Return GetIps(String.Empty, serverId, 0)
        End Function

        ''' <summary>
        ''' Gets the ips.
        ''' </summary>
        ''' <param name="serverId">The server id.</param>
        ''' <param name="userId">The user id</param>
        ''' <returns>ObjectList.</returns>
        Public Shared Function GetIps(ByVal serverId As Integer, ByVal userId As Integer) As ObjectList
            Return GetIps(String.Empty, serverId, userId)
        End Function

        ''' <summary>
        ''' Gets the ips.
        ''' </summary>
        ''' <param name="search">The search string.</param>
        ''' <param name="serverId">The server id.</param>
        ''' <param name="userId">The user id</param>
        ''' <returns>ObjectList.</returns>
        Public Shared Function GetIps(search As String, ByVal serverId As Integer, ByVal userId As Integer) As ObjectList
            Dim ip As New ServerIp
            Dim where As New WhereList

            ' A zero or negative id means no filter. GetIps(0) with an empty search returns every
            ' row.
            If serverId > 0 Then
                where.Add("ServerId", serverId)
            End If
            If userId > 0 Then
                where.Add("UserId", userId)
            End If
            If Not String.IsNullOrEmpty(search) Then
                ' A search that starts or ends with % is used as given. Anything else is wrapped,
                ' so "10.0" becomes "%10.0%".
                If search.EndsWith("%") Or search.StartsWith("%") Then
                    where.Add("IpAddress", ColumnOperator.Like, search)
                Else
                    where.Add("IpAddress", ColumnOperator.Like, $"%{search}%")
                End If
            End If

            Return ip.GetObjectList(where)
        End Function

#End Region

#Region "Overrides"

        Protected Overrides Sub ValidateKeys()
            ' These checks read the raw stored columns, so they also apply to values set through
            ' SetValue. Both IPv4 and IPv6 are accepted.
            If GetIntegerValue("ServerId") <= 0 Then Throw New ArgumentNullException("value")
            If String.IsNullOrEmpty(GetStringValue("IpAddress")) Then Throw New ArgumentNullException("value")
            If Not Network.IsValidIpV4(GetStringValue("IpAddress")) And Not Network.IsValidIpV6(GetStringValue("IpAddress")) Then Throw New ArgumentOutOfRangeException("value")
        End Sub

#End Region

#Region " Helper Methods "

        Public Shared Function GetSelectedServerIp() As ServerIp
            Dim serverIpId As String, serverId As Integer
            Dim pageVariables As Hashtable = Utility.PageLoadVariables

            If pageVariables Is Nothing Then Return Nothing
            If pageVariables("ServerIp") Is Nothing Then
                ' A missing or empty ServerId converts to 0 and returns Nothing. Non-numeric text
                ' throws on conversion.
                serverIpId = HttpContext.Current.Request.QueryString("IpAddress")
                serverId = HttpContext.Current.Request.QueryString("ServerId")
                If Not serverIpId Is Nothing AndAlso serverId > 0 Then
                    ' The result is cached in the page variables, so later calls during the same
                    ' page load reuse this object without another lookup. An address with no
                    ' matching row throws from the constructor.
                    pageVariables("ServerIp") = New ServerIp(serverId, serverIpId)
                    Return pageVariables("ServerIp")
                Else
                    Return Nothing
                End If
            Else
                Return pageVariables("ServerIp")
            End If
        End Function

#End Region

    End Class
End Namespace
