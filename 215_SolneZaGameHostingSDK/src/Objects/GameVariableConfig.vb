' Maps a row of SDKGameVariableConfigs that describes how one variable behaves on a dynamic form.
' A row is keyed by a source type name, a source id and a variable id. Flags record whether the
' value feeds the command line, scripts or Docker, and which user roles may see the variable.
' Static helpers query configs by source, with the Game type's name as the default source.
' ReplaceVariablesWithCustomTemplates feeds each variable's custom template into an InputParser.
' CurrentUserHasPermission combines the session user, the selected service and its server with the
' per-role access flags.
Imports System.Web
Imports SolneZa.Interfaces.Database
Imports SolneZa.Interfaces.Enums
Imports SolneZa.SDK
Imports SolneZa.SDK.Db
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Scripting
Imports SolneZa.SDK.Security

Namespace Objects
    ''' <summary>
    ''' Represents a game variable configuration, used for managing dynamic form items.
    ''' </summary>
    Public Class GameVariableConfig
        Inherits ObjectBase

        Public Sub New()
            ' Unlike GameUpdate, this row does not use the application data field.
            UseApplicationDataField = False
            TableName = "SDKGameVariableConfigs"
            ' The key has three columns, so the same VariableId may appear once for each Source
            ' and SourceId pair.
            KeyColumns = "Source,SourceId,VariableId".Split(","c)
            ' The key defaults are written directly with SetValue. This avoids the Source and
            ' SourceId setters, which would reject an empty string.
            SetValue("Source", String.Empty)
            SetValue("SourceId", String.Empty)
            SetValue("VariableId", -1)
            AdvancedSort.Add("Source")
            AdvancedSort.Add("SourceId")
            AdvancedSort.Add("VariableId")
            RowStatus = RowStatus.[New]

            ' Object-list caching stays on outside the web. Inside a request, any non-empty
            ' SkipGameVarsCache query value turns it off for that instance. OrElse keeps
            ' HttpContext.Current from being read when there is no web environment.
            EnableCacheForObjectList = Not Utility.IsWebEnvironment() OrElse String.IsNullOrEmpty(
                HttpContext.Current.Request.QueryString("SkipGameVarsCache"))

        End Sub

        ''' <summary>
        ''' Configuration Source
        ''' </summary>
        Public Property Source As String
            Get
                Return GetStringValue("Source")
            End Get
            Set(value As String)
                ' Nothing throws ArgumentNullException, while empty or whitespace-only text such
                ' as "  " throws ArgumentOutOfRangeException.
                If value Is Nothing Then Throw New ArgumentNullException(NameOf(value))
                If value.Trim.Equals(String.Empty) Then Throw New ArgumentOutOfRangeException(NameOf(value))
                SetValue("Source", value)
            End Set
        End Property

        ''' <summary>
        ''' Configuration Source Id
        ''' </summary>
        Public Property SourceId As String
            Get
                Return GetStringValue("SourceId")
            End Get
            Set(value As String)
                ' The same two checks as Source apply. A key part may not be null or blank.
                If value Is Nothing Then Throw New ArgumentNullException(NameOf(value))
                If value.Trim.Equals(String.Empty) Then Throw New ArgumentOutOfRangeException(NameOf(value))
                SetValue("SourceId", value)
            End Set
        End Property

        ''' <summary>
        ''' Variable Id
        ''' </summary>
        Public Property VariableId As Integer
            Get
                Return GetIntegerValue("VariableId")
            End Get
            Set(value As Integer)
                SetValue("VariableId", value)
            End Set
        End Property

        ''' <summary>
        ''' Command Line Parameter
        ''' </summary>
        Public Property CmdLineParameter As Boolean
            Get
                ' Only a stored 1 reads as True. The setter writes 1 or 0, so anything else in the
                ' column reads as False.
                Return GetIntegerValue("CmdLineParameter", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("CmdLineParameter", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Sync to Command Line Parameter
        ''' </summary>
        Public Property SyncCmdLineParameter As Boolean
            Get
                Return GetIntegerValue("SyncCmdLineParameter", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("SyncCmdLineParameter", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Parameter can be used in a script file to retain variable values
        ''' </summary>
        Public Property ScriptParameter As Boolean
            Get
                Return GetIntegerValue("ScriptParameter", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("ScriptParameter", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Save value back from script
        ''' </summary>
        Public Property SaveValueFromScript As Boolean
            Get
                Return GetIntegerValue("SaveValueFromScript", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("SaveValueFromScript", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Whether the variable is used as a Docker parameter
        ''' </summary>
        Public Property DockerParameter As Boolean
            Get
                Return GetIntegerValue("DockerParameter", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("DockerParameter", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Admin Access
        ''' </summary>
        Public Property AdminAccess As Boolean
            Get
                ' The stored UserAccess integer is passed as the default. A row with no
                ' AdminAccess value of its own therefore inherits it, so UserAccess 1 with no
                ' AdminAccess reads as True.
                Return GetIntegerValue("AdminAccess", GetIntegerValue("UserAccess", 0)).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("AdminAccess", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' SubAdmin Access
        ''' </summary>
        Public Property SubAdminAccess As Boolean
            Get
                ' The same fallback to UserAccess applies as for AdminAccess.
                Return GetIntegerValue("SubAdminAccess", GetIntegerValue("UserAccess", 0)).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("SubAdminAccess", IIf(value, 1, 0))
            End Set
        End Property


        ''' <summary>
        ''' Reseller Access
        ''' </summary>
        Public Property ResellerAccess As Boolean
            Get
                ' The same fallback to UserAccess applies as for AdminAccess.
                Return GetIntegerValue("ResellerAccess", GetIntegerValue("UserAccess", 0)).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("ResellerAccess", IIf(value, 1, 0))
            End Set
        End Property


        ''' <summary>
        ''' User Access
        ''' </summary>
        Public Property UserAccess As Boolean
            Get
                Return GetIntegerValue("UserAccess", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("UserAccess", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' ServerOwner Access
        ''' </summary>
        Public Property ServerOwnerAccess As Boolean
            Get
                ' Unlike the role flags, this flag has no fallback to UserAccess.
                ' CurrentUserHasPermission checks it before any role check.
                Return GetIntegerValue("ServerOwnerAccess", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("ServerOwnerAccess", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Value Required
        ''' </summary>
        Public Property ValueRequired As Boolean
            Get
                Return GetIntegerValue("ValueRequired", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("ValueRequired", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Value Required Message
        ''' </summary>
        Public Property RequiredMessage As String
            Get
                Return GetStringValue("RequiredMessage")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("RequiredMessage", value)
            End Set
        End Property

        ''' <summary>
        ''' Item Type
        ''' </summary>
        Public Property ItemType As DynamicFormItemType
            Get
                ' The enum is stored as an integer and parsed back from its decimal text, with
                ' TextBox as the default. Enum.Parse also accepts a number with no named member
                ' and returns it as that numeric value.
                Return [Enum].Parse(GetType(DynamicFormItemType), GetIntegerValue("ItemType", DynamicFormItemType.TextBox).ToString())
            End Get
            Set(value As DynamicFormItemType)
                ' The enum is widened to its integer value so that the column holds a number
                ' rather than a name.
                Dim itemId As Integer = value
                SetValue("ItemType", itemId)
            End Set
        End Property

        ''' <summary>
        ''' Variable Source for parent variable
        ''' </summary>
        Public Property ParentVariableSource As String
            Get
                Return GetStringValue("ParentVariableSource")
            End Get
            Set(value As String)
                ' These parent fields take Nothing unchanged, unlike most text setters here, which
                ' coerce it to an empty string.
                SetValue("ParentVariableSource", value)
            End Set
        End Property

        ''' <summary>
        ''' Variable Source Id for parent variable
        ''' </summary>
        Public Property ParentVariableSourceId As String
            Get
                Return GetStringValue("ParentVariableSourceId")
            End Get
            Set(value As String)
                SetValue("ParentVariableSourceId", value)
            End Set
        End Property

        ''' <summary>
        ''' Parent Variable Id
        ''' </summary>
        Public Property ParentVariableId As Integer
            Get
                ' -1 is returned when no parent id is stored. The setter rejects any negative
                ' value, so -1 cannot be written back through this property.
                Return GetIntegerValue("ParentVariableId", -1)
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException(NameOf(value))
                SetValue("ParentVariableId", value)
            End Set
        End Property

        ''' <summary>
        ''' Parent Variable Value
        ''' </summary>
        Public Property ParentVariableValue As String
            Get
                Return GetStringValue("ParentVariableValue")
            End Get
            Set(value As String)
                SetValue("ParentVariableValue", value)
            End Set
        End Property


        ''' <summary>
        ''' Configuration Label
        ''' </summary>
        Public Property Label As String
            Get
                Return GetStringValue("Label")
            End Get
            Set(value As String)
                ' Label, Description and Configuration refuse Nothing but accept an empty string.
                If value Is Nothing Then Throw New ArgumentNullException(NameOf(value))
                SetValue("Label", value)
            End Set
        End Property

        ''' <summary>
        ''' Configuration Description
        ''' </summary>
        Public Property Description As String
            Get
                Return GetStringValue("Description")
            End Get
            Set(value As String)
                If value Is Nothing Then Throw New ArgumentNullException(NameOf(value))
                SetValue("Description", value)
            End Set
        End Property

        ''' <summary>
        ''' Configuration Value
        ''' </summary>
        Public Property Configuration As String
            Get
                Return GetStringValue("Configuration")
            End Get
            Set(value As String)
                If value Is Nothing Then Throw New ArgumentNullException(NameOf(value))
                SetValue("Configuration", value)
            End Set
        End Property

        ''' <summary>
        ''' Custom Command Line Template, values from Configuration will be used for replace
        ''' </summary>
        Public Property CustomCmdLineTemplate As String
            Get
                Return GetStringValue("CustomCmdLineTemplate")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("CustomCmdLineTemplate", value)
            End Set
        End Property


        ''' <summary>
        ''' Skip If Not Selected
        ''' </summary>
        Public Property SkipIfNotSelected As Boolean
            Get
                Return GetIntegerValue("SkipIfNotSelected", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("SkipIfNotSelected", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Disable Space in Configuration value (Option type dynamic Form)
        ''' </summary>
        Public Property DisableSpace As Boolean
            Get
                ' This compares with = 1 instead of Equals, which gives the same 1-only truth rule
                ' as the other flags.
                Return GetIntegerValue("DisableSpace", 0) = 1
            End Get
            Set(value As Boolean)
                SetValue("DisableSpace", IIf(value, 1, 0))
            End Set
        End Property

        Public Property ViewOrder As Integer
            Get
                Return GetIntegerValue("ViewOrder", 0)
            End Get
            Set(value As Integer)
                SetValue("ViewOrder", value)
            End Set
        End Property

        ''' <summary>
        ''' The Game type's ToString (its full type name) is used as the Source, and the integer
        ''' game id becomes the SourceId.
        ''' </summary>
        Public Shared Function GetGameVariableConfigs(gameId As Integer) As ObjectList
            Dim u = New GameVariableConfig
            Dim criteria = New WhereList From {
                {"Source", GetType(Game).ToString()},
                {"SourceId", gameId}
            }
            Return u.GetObjectList(criteria)
        End Function

        ''' <summary>
        ''' This is the general form for any source. Both key parts must match exactly.
        ''' </summary>
        Public Shared Function GetGameVariableConfigs(source As String, sourceId As String) As ObjectList
            Dim u = New GameVariableConfig
            Dim criteria = New WhereList From {
                {"Source", source},
                {"SourceId", sourceId}
            }
            Return u.GetObjectList(criteria)
        End Function

        ''' <summary>
        ''' Every config whose Source is the Game type is returned, across all games.
        ''' </summary>
        Public Shared Function GetAllGameVariableConfigs() As ObjectList
            Dim u = New GameVariableConfig
            Dim criteria = New WhereList From {
                {"Source", GetType(Game).ToString()}
            }
            Return u.GetObjectList(criteria)
        End Function

        Public Shared Function GetAllGameVariableConfigs(source As String) As ObjectList
            Dim u = New GameVariableConfig
            Dim criteria = New WhereList From {
                {"Source", source}
            }
            Return u.GetObjectList(criteria)
        End Function

        ''' <summary>
        ''' Only variables whose config has a non-empty CustomCmdLineTemplate get their value in the
        ''' parser replaced by that template. All others keep whatever the parser already has, and
        ''' the rewritten command line comes from GetOutput.
        ''' </summary>
        Public Shared Function ReplaceVariablesWithCustomTemplates(customVariables As ObjectList, cmdline As String) As String
            Dim p = New InputParser(cmdline)
            For Each var As CustomVariable In customVariables
                Dim customConfig = Extensions.CustomVariable.GetVariableConfig(var).CustomCmdLineTemplate
                If Not String.IsNullOrEmpty(customConfig) Then
                    p.SetCustomVariableValue(var.Name, customConfig)
                End If
            Next

            Return p.GetOutput()
        End Function

        ''' <summary>
        ''' Checks whether the current logged-in user has permission to the given Configuration.
        ''' </summary>
        ''' <param name="service"></param>
        ''' <returns></returns>
        Public Function CurrentUserHasPermission(Optional service As Service = Nothing) As Boolean
            ' Outside an HTTP request there is no user to check, so access is granted.
            If HttpContext.Current Is Nothing Then
                Return True
            End If

            If Session.GetCurrentUser() Is Nothing Then
                Return False
            End If

            Dim currentUser = Session.GetCurrentUser()

            ' When no service is passed, the service selected in the current request is used.
            If service Is Nothing Then
                service = Service.GetSelectedService()
            End If


            ' The selected server is preferred. If there is none, the server is looked up from the
            ' service's ServerId.
            Dim selectedServer = SolneZa.SDK.Objects.Server.GetSelectedServer()
            If selectedServer Is Nothing And Not service Is Nothing Then
                selectedServer = Server.GetServerFromCache(service.ServerId)
            End If
            ' The owner of the resolved server passes when ServerOwnerAccess is set, before any
            ' role is considered. For example, a User-type owner with UserAccess 0 but
            ' ServerOwnerAccess 1 is allowed.
            If Not selectedServer Is Nothing AndAlso currentUser.UserId = selectedServer.OwnerId And ServerOwnerAccess Then Return True
            Select Case currentUser.UserType
                Case UserType.Admin
                    ' Unlike GameUpdate, admins do not pass automatically. They are governed by
                    ' AdminAccess, which falls back to UserAccess.
                    Return AdminAccess
                Case UserType.SubAdmin
                    If currentUser.OwnerId = 2 Then
                        Return SubAdminAccess
                    Else
                        Return UserAccess
                    End If
                Case UserType.SubAdmin
                    If SecurityManager.UserHasPermission(currentUser, "UserPackages", SolneZa.Interfaces.Security.AccessRight.FullControl) Then
                        If Utility.IsWebEnvironment() AndAlso
                           Not Service.GetSelectedService() Is Nothing _
                           AndAlso
                           Not service Is Nothing AndAlso service.UserPackageId = 0 Then Return UserAccess
                        Return ResellerAccess
                    Else
                        Return UserAccess
                    End If
                Case UserType.User
                    ' Plain users see the variable only when UserAccess is set.
                    Return UserAccess
            End Select
            ' Any user type not matched above is denied.
            Return False
        End Function
    End Class
End Namespace
