' Maps one row of the stockDatacenterLicense table, keyed by the string licenseId, onto typed
' properties that are read and written through the ObjectBase value store. The parameterless
' constructor only configures the table, key and sort column and marks the row as new. The
' licenseId constructor builds on it, validates the key and loads the row with Find, throwing when
' nothing matches. GetSelectedLicense reads the licenseId query-string parameter of the current
' HTTP request and caches the loaded object in Utility.PageLoadVariables. The download password is
' stored encrypted and is decrypted only when read.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.Web
Imports SolneZa.SDK.Security
Imports Utility = SolneZa.SDK.Utility

Namespace Objects
    Public Class DatacenterLicense
        Inherits ObjectBase

#Region "Constructor(s)"

        ''' <summary>
        ''' Sets up table and key metadata only; licenseId is given no value, so ValidateKeys would
        ''' reject this object until a key is assigned.
        ''' </summary>
        Public Sub New()
            TableName = "stockDatacenterLicense"
            KeyColumns = "licenseId".Split()
            DefaultSortColumn = "licenseId"
            UseApplicationDataField = False
            RowStatus = SolneZa.SDK.Objects.RowStatus.[New]
        End Sub

        ''' <summary>
        ''' The key must be stored before ValidateKeys and Find run, because both read it from the
        ''' value store; an empty or null licenseId throws ArgumentOutOfRangeException before any
        ''' lookup.
        ''' </summary>
        Public Sub New(licenseId As String)
            Me.New()
            SetValue("licenseId", licenseId)
            ValidateKeys()

            If Not Find() Then
                Throw New Exception(String.Format("License with the id {0} could not be not found.", licenseId))
            End If
        End Sub

#End Region

#Region "Propert(y/ies)"

        Public Property LicenseId As String
            Get
                Return GetStringValue("licenseId")
            End Get
            Set(value As String)
                SetValue("licenseId", value)
            End Set
        End Property

        ''' <summary>
        ''' Splits the key into five groups of five characters joined by dashes, so
        ''' ABCDE12345FGHIJ67890KLMNO becomes ABCDE-12345-FGHIJ-67890-KLMNO; characters after the
        ''' 25th are not shown, and an id shorter than 25 makes Substring throw
        ''' ArgumentOutOfRangeException.
        ''' </summary>
        Public ReadOnly Property LicenseIdWithFormat As String
            Get
                Return String.Format("{0}-{1}-{2}-{3}-{4}", LicenseId.Substring(0, 5), LicenseId.Substring(5, 5), LicenseId.Substring(10, 5), LicenseId.Substring(15, 5), LicenseId.Substring(20, 5))
            End Get
        End Property

        Public Property Notes As String
            Get
                Return GetStringValue("notes")
            End Get
            Set(value As String)
                ' Null is stored as an empty string; MasterServerIp, DCSyncUrl, DCDownloadServer
                ' and DCDownloadUser follow the same rule.
                If value Is Nothing Then
                    value = String.Empty
                End If
                SetValue("notes", value)
            End Set
        End Property

        Public Property MasterServerIp As String
            Get
                Return GetStringValue("masterServerIp")
            End Get
            Set(value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If
                SetValue("masterServerIp", value)
            End Set
        End Property

        Public Property Services As Integer
            Get
                Return GetIntegerValue("services")
            End Get
            Set(value As Integer)
                SetValue("services", value)
            End Set
        End Property

        Public Property LastUpdate As DateTime
            Get
                Return GetDateTimeValue("lastupdate")
            End Get
            Set(value As DateTime)
                SetValue("lastupdate", value)
            End Set
        End Property

        Public Property DCSyncUrl As String
            Get
                Return GetStringValue("DCSyncUrl")
            End Get
            Set(value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If
                SetValue("DCSyncUrl", value)
            End Set
        End Property

        Public Property DCDownloadServer As String
            Get
                Return GetStringValue("DCDownloadServer")
            End Get
            Set(value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If
                SetValue("DCDownloadServer", value)
            End Set
        End Property

        Public Property DCDownloadUser As String
            Get
                Return GetStringValue("DCDownloadUser")
            End Get
            Set(value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If
                SetValue("DCDownloadUser", value)
            End Set
        End Property

        Public Property DCDownloadPassword As String
            Get
                Dim password As String = GetStringValue("DCDownloadPassword")
                ' An empty stored value skips DecryptString128Bit, so an unset password reads as
                ' an empty string.
                If String.IsNullOrEmpty(password) Then
                    Return String.Empty
                Else
                    Return Encryption.DecryptString128Bit(password)
                End If
            End Get
            Set(value As String)
                ' Null is stored as an empty string, which the getter returns without decrypting;
                ' any other value, including an empty string passed in, is encrypted before
                ' storing.
                If value Is Nothing Then
                    value = String.Empty
                Else
                    value = Encryption.EncryptString128Bit(value)
                End If
                SetValue("DCDownloadPassword", value)
            End Set
        End Property

        Public Property Status As SolneZa.SDK.Objects.BillingStatus
            Get
                ' The stored integer is cast straight to BillingStatus, with 1 used when no status
                ' is present; the setter stores the enum's integer value.
                Return DirectCast(GetIntegerValue("status", 1), BillingStatus)
            End Get
            Set(value As SolneZa.SDK.Objects.BillingStatus)
                Dim ivalue As Integer = CInt(value)
                SetValue("status", ivalue)
            End Set
        End Property

#End Region

#Region "Method(s)"

        Protected Overrides Sub ValidateKeys()
            If String.IsNullOrEmpty(LicenseId) Then
                Throw New ArgumentOutOfRangeException("licenseId can not be null")
            End If
        End Sub

        ''' <summary>
        ''' No conditions are added to the WhereList, so every row of the table is requested.
        ''' </summary>
        Public Shared Function GetLicenses() As ObjectList
            Dim licenseQuery As New DatacenterLicense()
            Dim wherelist As New SolneZa.Interfaces.Database.WhereList()
            Return licenseQuery.GetObjectList(wherelist)
        End Function

        Public Shared Function GetSelectedLicense() As DatacenterLicense
            Dim pageVariables As Hashtable = Utility.PageLoadVariables
            If pageVariables("selectedLicense") Is Nothing Then
                ' Only a missing parameter returns Nothing; any present value, even an empty one,
                ' goes to the loading constructor, which throws on an empty key or an unmatched
                ' id, and in that case nothing is cached.
                Dim licenseIdValue As String = HttpContext.Current.Request.QueryString("licenseId")
                If (licenseIdValue IsNot Nothing) Then
                    pageVariables("selectedLicense") = New DatacenterLicense(licenseIdValue)
                    Return DirectCast(pageVariables("selectedLicense"), DatacenterLicense)
                Else
                    Return Nothing
                End If
            Else
                Return DirectCast(pageVariables("selectedLicense"), DatacenterLicense)
            End If
        End Function

#End Region
    End Class
End Namespace
