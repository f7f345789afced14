' Represents one row of the Punkbuster configuration table, keyed by either a game id or a service
' id but never both. The constructors set default keys, choose one key, check it with ValidateKeys
' and load the row with Find, throwing when no row matches. Boolean settings are stored as 1/0
' integers. The relative path is normalised for the operating system, which is either passed in or
' looked up from the service's server.
Namespace Objects
    Public Class GamePunkbusterConfig
        Inherits SolneZa.SDK.Objects.ObjectBase
        ''' <summary>Name of this object's table in the game export data set.</summary>
        Public Const DataTableName As String = "ta_GamePunkbusterConfig"

        ''' <summary>
        ''' Set only in the base constructor and never changed afterwards, so every path conversion
        ''' on this object uses the same operating system.
        ''' </summary>
        Private _operatingSystem As SolneZa.SDK.Objects.OperatingSystem

        ''' <summary>
        ''' Both keys start at 0 and RowStatus is New, so ValidateKeys rejects the object until
        ''' exactly one key is set to a positive value.
        ''' </summary>
        Public Sub New(ByVal operatingSystem As SolneZa.SDK.Objects.OperatingSystem)
            Me._operatingSystem = operatingSystem
            Me.UseApplicationDataField = False
            Me.TableName = "ta_GamePunkbusterConfig"
            Me.KeyColumns = "gameId,serviceId".Split(New Char() {","c})
            Me.SetValue("gameId", 0)
            Me.SetValue("serviceId", 0)
            Me.DefaultSortColumn = "gameId"
            Me.RowStatus = SolneZa.SDK.Objects.RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Only gameId is set and serviceId stays 0, so ValidateKeys takes its game branch before
        ''' Find loads the row.
        ''' </summary>
        Public Sub New(ByVal gameId As Integer, ByVal operatingSystem As SolneZa.SDK.Objects.OperatingSystem)
            Me.New(operatingSystem)
            Me.SetValue("gameId", gameId)
            Me.ValidateKeys()
            If Not Me.Find() Then
                Throw New Exception(String.Format(SolneZa.GameHosting.SDK.Resources.Objects.Game.Message_NotFound, gameId))
            End If
        End Sub

        Public Sub New(ByVal service As SolneZa.GameHosting.SDK.Objects.Service)
            ' The operating system comes from the cached server that hosts the service, so stored
            ' paths are fixed for that machine.
            Me.New(SolneZa.SDK.Objects.Server.GetServerFromCache(service.ServerId).OperatingSystem)
            Me.SetValue("serviceId", service.ServiceId)
            Me.ValidateKeys()
            If Not Me.Find() Then
                ' Me.ServiceId already equals service.ServiceId at this point, because the
                ' SetValue above assigned it.
                Throw New Exception(String.Format(SolneZa.GameHosting.SDK.Resources.Objects.Game.Message_NotFound, Me.ServiceId))
            End If
        End Sub

        Public ReadOnly Property OperatingSystem() As SolneZa.SDK.Objects.OperatingSystem
            Get
                Return Me._operatingSystem
            End Get
        End Property

        Public Property GameId() As Integer
            Get
                Return Me.GetIntegerValue("gameId")
            End Get
            Set(ByVal value As Integer)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("gameId")
                Else
                    Me.SetValue("gameId", value)
                End If
            End Set
        End Property

        Public Property ServiceId() As Integer
            Get
                Return Me.GetIntegerValue("serviceId")
            End Get
            Set(ByVal value As Integer)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("serviceId")
                Else
                    Me.SetValue("serviceId", value)
                End If
            End Set
        End Property

        Public Property EnablePunkbusterUpdate() As Boolean
            Get
                ' A stored value other than 1, or a missing value (which defaults to 0), reads as
                ' False.
                Return Me.GetIntegerValue("enablePunkBusterUpdate", 0) = 1
            End Get
            Set(ByVal value As Boolean)
                Me.SetValue("enablePunkBusterUpdate", IIf(value, 1, 0))
            End Set
        End Property

        Public Property PunkbusterRelativePath() As String
            Get
                ' FixRelativePath is applied on read as well as on write, so values stored in
                ' another form still come back normalised for this object's OperatingSystem.
                Return SolneZa.SDK.Misc.FileSystem.FixRelativePath(Me.GetStringValue("pbRelativePath"), Me.OperatingSystem)
            End Get
            Set(ByVal value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("pbRelativePath")
                Else
                    value = SolneZa.SDK.Misc.FileSystem.FixRelativePath(value, Me.OperatingSystem)
                    Me.SetValue("pbRelativePath", value)
                End If
            End Set
        End Property

        Public Property PunkbusterDownloadUrl() As String
            Get
                Return Me.GetStringValue("pbDownloadURL")
            End Get
            Set(ByVal value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("pbDownloadURL")
                Else
                    Me.SetValue("pbDownloadURL", value)
                End If
            End Set
        End Property

        Public Property ExecuteAfterCreate() As Boolean
            Get
                Return Me.GetIntegerValue("executeAfterCreate", 0) = 1
            End Get
            Set(ByVal value As Boolean)
                Me.SetValue("executeAfterCreate", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Exactly one key must be positive and the other must be zero. For example, gameId 5 with
        ''' serviceId 0 passes. gameId 5 with serviceId 3 throws for serviceId. Both keys 0, a
        ''' negative gameId with serviceId 0, or gameId -1 with serviceId 3 all throw for gameId.
        ''' </summary>
        Protected Overrides Sub ValidateKeys()
            If (Me.GameId > 0) Then
                If (Me.ServiceId <> 0) Then
                    Throw New ArgumentOutOfRangeException("serviceId")
                End If
            ElseIf (Me.ServiceId > 0) Then
                If (Me.GameId <> 0) Then
                    Throw New ArgumentOutOfRangeException("gameId")
                End If
            Else
                Throw New ArgumentOutOfRangeException("gameId")
            End If
        End Sub
    End Class
End Namespace
