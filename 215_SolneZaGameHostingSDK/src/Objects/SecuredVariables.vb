' Wraps a service's XML-stored variables and, during API requests for a service with a game id
' above zero, limits what non-admin users can read and write. A key is visible only when its
' variable is found among the game's custom variables or the Service default variables and the
' matching GameVariableConfig grants the current user permission for the parent service. The
' allowed-key list is computed once and reused until SetValue clears it. Writes in that mode are
' checked for existence and permission before reaching the base store.
Imports SolneZa.GameHosting.SDK.Objects.Extensions
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Session

Namespace Objects
Public Class SecuredVariables
    Inherits SolneZa.SDK.Database.XmlField

    Private _gameId As Integer
    Private _service As Service
    ''' <summary>
    ''' Nothing means the allowed keys have not been computed yet.
    ''' </summary>
    Private _cache As List(Of String) = Nothing

    Public Sub New(ByVal docData As String, ByVal service As Service)
        MyBase.New(docData)
        ' The game id is copied once here; later changes to the service's GameId are not picked
        ' up.
        Me.GameId = service.GameId
        Me.ParentService = service
    End Sub

    Private Property GameId As Integer
        Get
            Return _gameId
        End Get
        Set(value As Integer)
            _gameId = value
        End Set
    End Property

    Private Property ParentService As Service
        Get
            Return _service
        End Get
        Set(value As Service)
            _service = value
        End Set
    End Property

    Public Overrides ReadOnly Property Values As Dictionary(Of String, Object)
        Get
            ' Outside API requests, or when GameId is 0 or less, the base values are returned
            ' unfiltered for every user.
            If SolneZa.SDK.Utility.IsApiRequest() AndAlso Me.GameId > 0 Then
                ' only the system admin will see all of the variables...
                ' for web and tcpost.exe console or other methods that don't
                ' have explicit server/service updates
                If GetCurrentUser().UserType = UserType.Admin Then
                    Return MyBase.Values
                End If
                Dim allowedKeys As List(Of String) = GetAllowedKeys()
                Dim allValues As Dictionary(Of String, Object) = MyBase.Values
                ' Walks the keys by index from the end and drops each one not in the allowed list.
                For i As Integer = allValues.Keys.Count - 1 To 0 Step -1
                    Dim key As String = allValues.Keys.ElementAtOrDefault(i)
                    If Not allowedKeys.Contains(key) Then
                        allValues.Remove(key)
                    End If
                Next
                Return allValues
            End If
            Return MyBase.Values
        End Get
    End Property

    Public Overrides ReadOnly Property Keys As List(Of String)
        Get
            ' Mirrors Values: admins, non-API calls and game ids of 0 or less get the base keys.
            If SolneZa.SDK.Utility.IsApiRequest() AndAlso Me.GameId > 0 Then

                ' only the system admin will see all of the variables...
                ' for web and tcpost.exe console or other methods that don't
                ' have explicit server/service updates
                If GetCurrentUser().UserType = UserType.Admin Then
                    Return MyBase.Keys
                End If
                Return GetAllowedKeys()
            End If
            Return MyBase.Keys
        End Get
    End Property

    Private Function GetAllowedKeys() As List(Of String)
        ' Returns the same list instance each time, so callers share the cached object.
        If _cache IsNot Nothing Then
            Return _cache
        End If


        Dim allKeys As List(Of String) = MyBase.Keys
        Dim game As New Game(Me.GameId)

        ' All lookup sources are loaded once, before the loop.
        Dim cvCache As Object() = game.CustomVariables.ToArray()

        Dim dvCache As Object() = SolneZa.SDK.Objects.DefaultVariable.GetDefaultVariables(New String() {GetType(Service).ToString()}).ToArray()

        Dim objCache As ObjectList = GameVariableConfig.GetAllGameVariableConfigs()
        Dim gameObjCache As ObjectList = GameVariableConfig.GetAllGameVariableConfigs("tblGames")

        ' Iterating backwards lets Remove delete entries without shifting those still to be
        ' visited.
        For i As Integer = allKeys.Count - 1 To 0 Step -1
            Dim key As String = allKeys(i)
            Dim cv = CType(cvCache.FirstOrDefault(Function(v) CType(v, SolneZa.SDK.Objects.CustomVariable).Name = key), SolneZa.SDK.Objects.CustomVariable)
            Dim canSee = False
            ' Custom variables win over default variables with the same name. A key that matches
            ' neither, or whose config is not found, stays invisible.
            If cv IsNot Nothing Then
                Dim cvConfig = CType(objCache.FindByKey(cv.Source, cv.SourceId, cv.VariableId), GameVariableConfig)
                If cvConfig IsNot Nothing Then
                    canSee = cvConfig.CurrentUserHasPermission(Me.ParentService)
                End If
            Else
                Dim defaultVarValue = CType(dvCache.FirstOrDefault(Function(v) CType(v, SolneZa.SDK.Objects.DefaultVariable).Name = key), SolneZa.SDK.Objects.DefaultVariable)
                If defaultVarValue IsNot Nothing Then
                    ' Default-variable configs come from the tblGames set and are keyed by the
                    ' game id as text; for example, GameId 7 looks up "7".
                    Dim config = CType(gameObjCache.FindByKey(defaultVarValue.Source, String.Format("{0}", Me.GameId), defaultVarValue.VariableId), GameVariableConfig)
                    If config IsNot Nothing Then
                        canSee = config.CurrentUserHasPermission(Me.ParentService)
                    End If
                End If
            End If

            If Not canSee Then
                allKeys.Remove(key)
            End If
        Next
        _cache = allKeys

        Return _cache
    End Function

    Public Overrides Sub SetValue(key As String, value As Object)
        If SolneZa.SDK.Utility.IsApiRequest() AndAlso Me.GameId > 0 Then
            ' The global skip flag is saved and set while the lookups run. Finally restores the
            ' saved value even when a check throws.
            Dim skip = SolneZa.SDK.Objects.ObjectBase.GlobalSkipSecurityCheck
            SolneZa.SDK.Objects.ObjectBase.GlobalSkipSecurityCheck = True
            Try
                Dim exists = False
                GetCurrentUser()
                Dim game As New Game(Me.GameId)
                Dim cv As SolneZa.SDK.Objects.CustomVariable = CType(game.CustomVariables.ToArray().FirstOrDefault(Function(v) CType(v, SolneZa.SDK.Objects.CustomVariable).Name = key), SolneZa.SDK.Objects.CustomVariable)
                If cv IsNot Nothing Then
                    exists = True
                    If Not cv.GetVariableConfig().CurrentUserHasPermission(Me.ParentService) Then
                        Throw New SolneZa.SDK.Security.SecurityException(key & " " & SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied)
                    End If
                Else
                    Dim dv As SolneZa.SDK.Objects.DefaultVariable = CType(SolneZa.SDK.Objects.DefaultVariable.GetDefaultVariables(New String() {GetType(Service).ToString()}).ToArray().FirstOrDefault(Function(v) CType(v, SolneZa.SDK.Objects.DefaultVariable).Name = key), SolneZa.SDK.Objects.DefaultVariable)
                    If dv IsNot Nothing Then
                        exists = True
                        If Not dv.GetVariableConfig(Me.GameId).CurrentUserHasPermission(Me.ParentService) Then
                            Throw New SolneZa.SDK.Security.SecurityException(key & " " & SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied)
                        End If
                    End If
                End If

                ' In API mode a name that matches neither kind of variable is rejected; outside
                ' it, any key is written unchecked.
                If Not exists Then
                    Throw New ArgumentException(String.Format(SDK.Resources.Objects.Service.Message_VariableNameDoesNotExistFormat(), key))
                End If
            Finally
                SolneZa.SDK.Objects.ObjectBase.GlobalSkipSecurityCheck = skip
            End Try
        End If

        ' Clearing the cache forces GetAllowedKeys to recompute on the next read.
        _cache = Nothing
        MyBase.SetValue(key, value)
    End Sub
End Class
End Namespace
