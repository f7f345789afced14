' Represents one client database entry on a TeamSpeak virtual server and keeps it in step with the
' server for protocol versions 2 and 3. The parsing constructor reads either a tab-separated
' version 2 line or a version 3 key/value reply. Save and Delete select the virtual server and
' then send the matching query commands over the owning service's connection. In version 2, Save
' creates the user when Id is 0 or less and edits it otherwise; in version 3 it only updates the
' description. Version 2 names and passwords are sent unescaped, so Save first checks them with
' HasQuerySeparator.
Imports SolneZa.SDK.Objects
Imports SolneZa.GameHosting.SDK.Objects
Namespace TeamSpeak
Public Class TeamSpeakUser
    Private _id As Integer

    Public ReadOnly Property Id() As Integer
        Get
            Return _id
        End Get
    End Property

    Private _serveradmin As Boolean

    Public Property ServerAdmin() As Boolean
        Get
            Return _serveradmin
        End Get
        Set(ByVal value As Boolean)
            _serveradmin = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as text: version 2 copies the server's field unchanged, and version 3 stores a
    ''' converted date through implicit conversion to String.
    ''' </summary>
    Private _createdon As String

    Public ReadOnly Property CreatedOn() As String
        Get
            Return _createdon
        End Get
    End Property

    Private _lastonline As String

    Public ReadOnly Property LastOnline() As String
        Get
            Return _lastonline
        End Get
    End Property

    Private _name As String

    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            ' Surrounding whitespace is trimmed, so " bob " is stored as "bob".
            _name = value.Trim
        End Set
    End Property
    Private _description As String

    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            _description = value.Trim
        End Set
    End Property

    Private _password As String

    ''' <summary>
    ''' Empty unless the caller sets it; a version 2 update sends a new password only when this is
    ''' not empty.
    ''' </summary>
    Public Property Password() As String
        Get
            Return _password
        End Get
        Set(ByVal value As String)
            _password = value
        End Set
    End Property

    Private _virtualserver As TeamSpeakService

    Public ReadOnly Property VirtualServer() As TeamSpeakService
        Get
            Return _virtualserver
        End Get
    End Property

    Public Sub New(ByVal service As TeamSpeakService)
        _virtualserver = service
    End Sub

    Public Sub New(ByVal service As TeamSpeakService, ByVal userInfo As String)
        _virtualserver = service

        Select Case Me._virtualserver.Connection.TeamspeakVersion
            Case 2
                ' The fields are, in order, id, admin flag, creation time, last online time and
                ' quoted name; only "n" means not an admin, so any other flag value counts as
                ' admin.
                Dim data As String() = userInfo.Split(vbTab)
                _id = data(0)
                _serveradmin = (data(1) <> "n")
                _createdon = data(2)
                _lastonline = data(3)
                ' Removes double quotes from both ends, so a field holding "bob" with its quotes
                ' becomes bob.
                _name = data(4).Trim(Chr(34))
                _description = String.Empty

            Case 3
                ' The epoch is converted into the local zone before the seconds are added, so both
                ' dates come out in local time, e.g. client_created 60 gives one minute past the
                ' converted epoch.
                Dim startDate As New DateTime(1970, 1, 1, 0, 0, 0, 0)
                startDate = DateTime.SpecifyKind(startDate, DateTimeKind.Utc)
                startDate = SolneZa.SDK.Misc.Dates.UniversalTimeToCurrentTimeZone(startDate)

                Dim props As Hashtable = _virtualserver.Connection.ParseSingleHashtable(userInfo)

                _id = props.Item("cldbid")
                ' This version 3 reply has no admin flag, so ServerAdmin is always cleared here.
                _serveradmin = False
                _createdon = startDate.AddSeconds(props.Item("client_created"))

                ' The reply may lack client_lastconnected, in which case LastOnline is left empty.
                If props.ContainsKey("client_lastconnected") Then
                    _lastonline = startDate.AddSeconds(props.Item("client_lastconnected"))
                Else
                    _lastonline = String.Empty
                End If

                _name = props.Item("client_nickname")
                _description = props.Item("client_description")
            Case Else
                Throw New NotImplementedException(SolneZa.Language.Strings.UnsupportedFeature)
        End Select
    End Sub

    Public Sub Delete()
        ' Version 2 raises a plain Exception on failure, while version 3 raises the connection's
        ' error; any other version does nothing.
        Select Case VirtualServer.Connection.TeamspeakVersion
            Case 2
                If VirtualServer.SelectServer = False Then Exit Sub

                Call VirtualServer.Connection.ExecuteCommand(String.Format("cldbdelete cldbid={0}", Me.Id))

                If Not (VirtualServer.Connection.LastCommandSuccess = True) Then
                    Throw New Exception("Unable to delete user from server")
                End If
            Case 3
                If VirtualServer.SelectServer = True Then
                    Call VirtualServer.Connection.ExecuteCommand(String.Format("clientdbdelete cldbid={0}", Me.Id))
                    If VirtualServer.Connection.LastCommandSuccess = False Then
                        VirtualServer.Connection.ThrowTS3Exception()
                    End If
                End If
        End Select
    End Sub

    Public Sub Save()
        Select Case VirtualServer.Connection.TeamspeakVersion
            Case 2
                If VirtualServer.SelectServer = True Then
                    ' A positive Id marks an entry that already exists on the server; the 0 left
                    ' by the service-only constructor leads to creation.
                    If Me.Id > 0 Then
                        'update user
                        If HasQuerySeparator(Me.Name) Then Throw New Exception("The username must not contain spaces or control characters")
                        Call VirtualServer.Connection.ExecuteCommand(String.Format("cldbedit cldbid={0} cldbadmin={1} cldbname={2}", Me.Id, IIf(Me.ServerAdmin = True, "y", "n"), Me.Name))
                        If Not (VirtualServer.Connection.LastCommandSuccess = True) Then
                            Throw New Exception("Unable to update user")
                        ElseIf Me.Password <> String.Empty Then
                            'set new password
                            If HasQuerySeparator(Me.Password) Then Throw New Exception("The password must not contain spaces or control characters")
                            ' Runs only after the edit has succeeded and only when Password is
                            ' set, so saving without a password leaves the stored one unchanged;
                            ' the same value goes into both ident fields.
                            Call VirtualServer.Connection.ExecuteCommand(String.Format("cldbsetuserpw cldbid={0} ident1={1} ident2={2}", Me.Id, Me.Password, Me.Password))
                            If Not (VirtualServer.Connection.LastCommandSuccess = True) Then
                                Throw New Exception("Unable to update password for user")
                            End If
                        End If
                    Else
                        'create new user
                        If Me.Name = String.Empty Then Throw New Exception("You must specify a username to create a new user")
                        If Me.Password = String.Empty Then Throw New Exception("You must specify a password to create a new user")
                        If HasQuerySeparator(Me.Name) Then Throw New Exception("The username must not contain spaces or control characters")
                        If HasQuerySeparator(Me.Password) Then Throw New Exception("The password must not contain spaces or control characters")

                        ' Names are compared case-insensitively against every user the service has
                        ' loaded, so "Bob" is refused when "bob" exists.
                        For Each k As Integer In VirtualServer.Users.Keys
                            If VirtualServer.Users.Item(k).Name.Equals(Me.Name, StringComparison.OrdinalIgnoreCase) = True Then
                                Throw New Exception(String.Format("A user with the same name already exists: {0}", Me.Name))
                            End If
                        Next

                        Call VirtualServer.Connection.ExecuteCommand(String.Format("cldbnewusr {0} password={1} admin={2}", Me.Name, Me.Password, IIf(Me.ServerAdmin = True, "y", "n")))
                        If Not (VirtualServer.Connection.LastCommandSuccess = True) Then
                            Throw New Exception("Unable to add new user")
                        Else
                            'get the new uid
                            Dim result As String() = VirtualServer.Connection.ExecuteCommand(String.Format("cldbsearchuser pattern={0}", Me.Name))
                            If Not (VirtualServer.Connection.LastCommandSuccess = True) Then
                                Throw New Exception("Unable to add new user")
                            Else
                                ' After creation the user's name is used as a search pattern, and
                                ' the first line of the search reply becomes the new id by
                                ' conversion to Integer.
                                _id = result(0)
                            End If

                        End If
                    End If
                End If
            Case 3
                If VirtualServer.SelectServer = True Then
                    ' Version 3 sends only the description, so changes to Name, ServerAdmin and
                    ' Password are not written and no new entry is created.
                    Call VirtualServer.Connection.ExecuteCommand(String.Format("clientdbedit cldbid={0} client_description={1}", Me.Id, VirtualServer.Connection.Escape(Me.Description)))
                    If VirtualServer.Connection.LastCommandSuccess = False Then
                        VirtualServer.Connection.ThrowTS3Exception()
                    End If
                End If
            Case Else
                Throw New NotImplementedException(SolneZa.Language.Strings.UnsupportedFeature)

        End Select
    End Sub

    ''' <summary>
    ''' Returns True when the value holds any whitespace or control character, e.g. "a b" or a tab;
    ''' Nothing and the empty string give False.
    ''' </summary>
    Private Shared Function HasQuerySeparator(ByVal value As String) As Boolean
        If value Is Nothing Then Return False
        For Each c As Char In value
            If Char.IsWhiteSpace(c) OrElse Char.IsControl(c) Then Return True
        Next
        Return False
    End Function
End Class
End Namespace
