' Maps one row of tblGameScripts, keyed by ScriptId, onto typed properties over the base object's
' value store, where flags are stored as 1/0 integers and enums as their numbers. The loading
' constructor validates the key and reads the row, while shared helpers return all rows or the
' script picked by the request's query string, memoised for the page. Saving or deleting clears
' the "GlobalGameScripts" cache key, and a successful delete also removes the script's rows in
' tblPermissions. CurrentUserHasExecutePermission combines the service event, the caller's user
' type and the access flags to decide who may run a script. PredefinedCommandLine is a separate
' serializable holder for an id, a command line and a description.
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects
Imports System.Web
Imports SolneZa.SDK.Security

Namespace Objects
Public Class GlobalGameScript
    Inherits SolneZa.SDK.Objects.ObjectBase
    ''' <summary>
    ''' Builds an unsaved row. The base sort list gets ServiceEvent, ExecutionOrder and Description,
    ''' in that sequence.
    ''' </summary>
    Public Sub New()
        Me.TableName = "tblGameScripts"
        Me.KeyColumns = "ScriptId".Split(","c)
        ' A -1 placeholder key; ValidateKeys rejects anything at or below zero, so a new object
        ' fails key validation until a real id is assigned.
        Me.SetValue("ScriptId", -1)
        Me.AdvancedSort.Add("ServiceEvent")
        Me.AdvancedSort.Add("ExecutionOrder")
        Me.AdvancedSort.Add("Description")
        Me.RowStatus = RowStatus.[New]
        ' List caching is on only inside a web request whose query string has no "SearchFor"
        ' value. AndAlso keeps HttpContext.Current from being read outside the web.
        Me.EnableCacheForObjectList = SolneZa.SDK.Utility.IsWebEnvironment() AndAlso String.IsNullOrEmpty(HttpContext.Current.Request.QueryString("SearchFor"))
    End Sub

    ''' <summary>
    ''' Chains to the default setup, replaces the key, rejects ids at or below zero, then Find loads
    ''' the row; a missing row raises a not-found exception.
    ''' </summary>
    Public Sub New(ByVal scriptId As Integer)
        Me.New()
        Me.SetValue("ScriptId", scriptId)
        Me.ValidateKeys()
        If Not Me.Find() Then
            Throw New System.Exception(SolneZa.GameHosting.SDK.Resources.Objects.GameScript.Message_NotFoundFormat(0, scriptId))
        End If
    End Sub

    ''' <summary>
    ''' A constant 0; nothing is read from the row.
    ''' </summary>
    Public ReadOnly Property GameId As Integer
        Get
            Return 0
        End Get
    End Property

    Public Property ScriptId As Integer
        Get
            Return Me.GetIntegerValue("ScriptId", -1)
        End Get
        Set(value As Integer)
            Me.SetValue("ScriptId", value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the operating system that the game script is designed for.
    ''' </summary>
    Public Property OperatingSystem As SolneZa.SDK.Objects.OperatingSystem
        Get
            ' The stored number, or 1 when absent, goes through its string form into Enum.Parse.
            ' Numeric text parses even when no named member has that value, so an unknown number
            ' comes back as that number instead of throwing.
            Return [System].Enum.Parse(GetType(SolneZa.SDK.Objects.OperatingSystem), Me.GetIntegerValue("OperatingSystem", 1).ToString())
        End Get
        Set(value As SolneZa.SDK.Objects.OperatingSystem)
            ' Widening the enum to Integer stores its underlying number.
            Dim ival As Integer = value
            Me.SetValue("OperatingSystem", ival)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Script Engine the script will be executed with.
    ''' </summary>
    Public Property ScriptEngineId As Integer
        Get
            Return Me.GetIntegerValue("ScriptEngineId", 1)
        End Get
        Set(value As Integer)
            Me.SetValue("ScriptEngineId", value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the description of the script.
    ''' </summary>
    Public Property Description As String
        Get
            Return Me.GetStringValue("Description")
        End Get
        Set(value As String)
            ' Null and "" are both rejected here, unlike Name and ImageUrl, which store "" for
            ' null.
            If String.IsNullOrEmpty(value) Then
                Throw New System.ArgumentNullException("Description")
            Else
                Me.SetValue("Description", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gets or Sets the custom prompt message
    ''' </summary>
    Public Property CustomPrompt As String
        Get
            Return Me.GetStringValue("CustomPrompt")
        End Get
        Set(value As String)
            ' Only null is refused; "" is stored, so the prompt can be cleared.
            If value Is Nothing Then
                Throw New System.ArgumentNullException("CustomPrompt")
            End If
            Me.SetValue("CustomPrompt", value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the name of the script.
    ''' </summary>
    Public Property Name As String
        Get
            Return Me.GetStringValue("Name")
        End Get
        Set(value As String)
            If value Is Nothing Then
                value = String.Empty
            End If
            Me.SetValue("Name", value)
        End Set
    End Property

    ''' <summary>
    ''' Gets the description of the script followed by its operating system.
    ''' </summary>
    Public ReadOnly Property DescriptionWithOperatingSystem As String
        Get
            ' For example, Description "Backup" gives "Backup (<member name>)", using the enum's
            ' member name, or its number if undefined.
            Return Me.Description & " (" & Me.OperatingSystem.ToString() & ")"
        End Get
    End Property

    ''' <summary>
    ''' Gets of sets the Image URL of the global game script. This is used with custom menus.
    ''' </summary>
    Public Property ImageUrl As String
        Get
            Return Me.GetStringValue("ImageUrl")
        End Get
        Set(value As String)
            If value Is Nothing Then
                value = String.Empty
            End If
            Me.SetValue("ImageUrl", value)
        End Set
    End Property

    Public Property PromptVariables As Boolean
        Get
            ' Any stored value other than 1 reads as False.
            Return Me.GetIntegerValue("PromptVariables").Equals(1)
        End Get
        Set(value As Boolean)
            ' IIf returns Object, so SetValue receives a boxed 1 or 0; the same pattern is used by
            ' every flag below.
            Me.SetValue("PromptVariables", IIf(value, 1, 0))
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets if the game script is executed using the service's user.
    ''' </summary>
    Public Property ExecuteAsServiceUser As Boolean
        Get
            Return Me.GetIntegerValue("ExecuteAsServiceUser").Equals(1)
        End Get
        Set(value As Boolean)
            Me.SetValue("ExecuteAsServiceUser", IIf(value, 1, 0))
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the contents of the Game Script.
    ''' </summary>
    Public Property ScriptContents As String
        Get
            Return Me.GetStringValue("ScriptContents")
        End Get
        Set(value As String)
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("ScriptContents")
            End If
            Me.SetValue("ScriptContents", value)
        End Set
    End Property

    Public Property ServiceEvent As ServiceEvent
        Get
            ' The stored number defaults to 0 and is parsed into the enum the same way as
            ' OperatingSystem.
            Return [System].Enum.Parse(GetType(ServiceEvent), Me.GetIntegerValue("ServiceEvent", 0).ToString())
        End Get
        Set(value As ServiceEvent)
            Dim ival As Integer = value
            Me.SetValue("ServiceEvent", ival)
        End Set
    End Property

    Public Property ExecutionOrder As Integer
        Get
            ' Defaults to 0 when absent. ExecutionOrder is the second registered sort column.
            Return Me.GetIntegerValue("ExecutionOrder", 0)
        End Get
        Set(value As Integer)
            Me.SetValue("ExecutionOrder", value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the value indicating if errors should be ignored.
    ''' </summary>
    Public Property IgnoreErrors As Boolean
        Get
            Return Me.GetIntegerValue("IgnoreErrors", 0).Equals(1)
        End Get
        Set(value As Boolean)
            Me.SetValue("IgnoreErrors", IIf(value, 1, 0))
        End Set
    End Property

    ''' <summary>
    ''' Check if the server owner has access to execute this game script.
    ''' </summary>
    Public Property ServerOwnerAccess As Boolean
        Get
            Return Me.GetIntegerValue("ServerOwnerAccess", 0).Equals(1)
        End Get
        Set(value As Boolean)
            Me.SetValue("ServerOwnerAccess", IIf(value, 1, 0))
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the value informing if the SubAdmin has access to execute the game script.
    ''' </summary>
    Public Property SubAdminAccess As Boolean
        Get
            Return Me.GetIntegerValue("SubAdminAccess", 0).Equals(1)
        End Get
        Set(value As Boolean)
            Me.SetValue("SubAdminAccess", IIf(value, 1, 0))
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the value informing if the Reseller has access to execute the game script.
    ''' </summary>
    Public Property ResellerAccess As Boolean
        Get
            Return Me.GetIntegerValue("ResellerAccess", 0).Equals(1)
        End Get
        Set(value As Boolean)
            Me.SetValue("ResellerAccess", IIf(value, 1, 0))
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the value informing if the User has access to execute the game script.
    ''' </summary>
    Public Property UserAccess As Boolean
        Get
            Return Me.GetIntegerValue("UserAccess", 0).Equals(1)
        End Get
        Set(value As Boolean)
            Me.SetValue("UserAccess", IIf(value, 1, 0))
        End Set
    End Property

    Public Property StopService As Boolean
        Get
            Return Me.GetIntegerValue("StopService", 0).Equals(1)
        End Get
        Set(value As Boolean)
            Me.SetValue("StopService", IIf(value, 1, 0))
        End Set
    End Property

    Public Property AllowScheduling As Boolean
        Get
            Return Me.GetIntegerValue("AllowScheduling", 0).Equals(1)
        End Get
        Set(value As Boolean)
            Me.SetValue("AllowScheduling", IIf(value, 1, 0))
        End Set
    End Property


    Public Property ScheduledTasksIntervalLimit As Integer
        Get
            Return Me.GetIntegerValue("ScheduledTasksIntervalLimit", 0)
        End Get
        Set(value As Integer)
            ' Negative limits throw; 0 is accepted and is also the value read when the column is
            ' absent.
            If value < 0 Then
                Throw New ArgumentOutOfRangeException("ScheduledTasksProcessIntervalLimit")
            End If
            Me.SetValue("ScheduledTasksIntervalLimit", value)
        End Set
    End Property

    Public Property OutputFilters As String()
        Get
            ' The setter joins with ", "; each entry read back is trimmed, so "a, b" reads back as
            ' {"a", "b"}. A stored empty string reads back as one empty element.
            Return Array.ConvertAll(Me.GetStringValue("OutputFilters").Split(","c), Function(s) s.Trim())
        End Get
        Set(value As String())
            ' Entries are trimmed in place, so the caller's own array is changed too.
            If value IsNot Nothing Then
                For x As Integer = 0 To value.Length - 1
                    value(x) = value(x).Trim()
                Next
            End If
            ' For example, {" a", "b "} is stored as "a, b"; a null array is stored as "".
            Me.SetValue("OutputFilters", If(value Is Nothing, String.Empty, String.Join(", ", value)))
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the value informing if the game script will be executed in popup mode.
    ''' </summary>
    Public Property ExecuteInPopup As Boolean
        Get
            ' Compares with = 1, which reads the same as the Equals(1) form used by the other
            ' flags.
            Return Me.GetIntegerValue("ExecuteInPopup", 0) = 1
        End Get
        Set(value As Boolean)
            Me.SetValue("ExecuteInPopup", IIf(value, 1, 0))
        End Set
    End Property

    Protected Overrides Sub ValidateKeys()
        ' Both the -1 placeholder and 0 fail here.
        If Me.ScriptId <= 0 Then
            Throw New ArgumentOutOfRangeException("ScriptId")
        End If
    End Sub

    Public Shared Function GetGlobalGameScripts() As ObjectList
        Dim where As New SolneZa.Interfaces.Database.WhereList()
        ' An empty WhereList adds no conditions to the list query.
        Return New GlobalGameScript().GetObjectList(where)
    End Function

    Protected Overrides Sub PostSave()
        ' The base post-save step runs first, then the cache key is cleared. PostDelete clears the
        ' same key.
        MyBase.PostSave()
        SolneZa.SDK.Cache.ClearCache("GlobalGameScripts")
    End Sub

    Protected Overrides Sub PostDelete()
        MyBase.PostDelete()
        SolneZa.SDK.Cache.ClearCache("GlobalGameScripts")
    End Sub

    ''' <summary>
    ''' Memoised per request in PageLoadVariables. The first call reads GlobalGameScriptId, loads
    ''' the script and stores it, and later calls return the stored object.
    ''' </summary>
    Public Shared Function GetSelectedGlobalGameScript() As GlobalGameScript
        Dim pageVars As Hashtable = SolneZa.SDK.Utility.PageLoadVariables
        If pageVars("GlobalGameScript") Is Nothing Then
            Dim scriptId As String = HttpContext.Current.Request.QueryString("GlobalGameScriptId")
            ' A missing or non-numeric id returns Nothing and stores nothing, so each later call
            ' reads the query string again. IsNumeric also accepts text like "12.6", which CInt
            ' rounds to 13.
            If scriptId IsNot Nothing AndAlso IsNumeric(scriptId) Then
                ' Loading goes through the id constructor, so an unknown or non-positive id throws
                ' instead of returning Nothing.
                pageVars("GlobalGameScript") = New GlobalGameScript(CInt(scriptId))
                Return pageVars("GlobalGameScript")
            Else
                Return Nothing
            End If
        Else
            Return pageVars("GlobalGameScript")
        End If
    End Function

    ''' <summary>
    ''' Returns True only for scripts whose event is CustomAction or CustomIcon. After that the
    ''' branches are checked in order and the first match decides.
    ''' </summary>
    Public Function CurrentUserHasExecutePermission(ByVal server As SolneZa.SDK.Objects.Server, ByVal service As Service) As Boolean
        If Not (Me.ServiceEvent = Objects.ServiceEvent.CustomAction) And Not (Me.ServiceEvent = Objects.ServiceEvent.CustomIcon) Then
            Return False
        End If

        Dim user = SolneZa.SDK.Session.GetCurrentUser()
        ' Admins pass regardless of every access flag.
        If user.UserType = UserType.Admin Then
            Return True
        ElseIf user.UserId = server.OwnerId And Me.ServerOwnerAccess Then
            Return Me.ServerOwnerAccess
        ElseIf user.UserType = UserType.SubAdmin And user.OwnerId = 2 Then
            Return Me.SubAdminAccess
        ElseIf user.UserType = UserType.SubAdmin And SolneZa.SDK.Security.SecurityManager.UserHasPermission(user, SDK.Security.SecurityActions.ManageChildUserServices, 13) And service.UserPackageId <> 0 Then
            Return Me.ResellerAccess
        ElseIf user.IsSubUser Then
            ' AndAlso skips the per-service permission lookup when UserAccess is off. Both must
            ' hold for a sub user.
            Return Me.UserAccess AndAlso service.GetPermission(String.Format(SDK.Security.SecurityActions.UseGlobalGameScript, 0, Me.ScriptId)).UserHasPermission(user)
        Else
            Return Me.UserAccess
        End If
    End Function

    ''' <summary>
    ''' Permission rows are removed only after the base delete reports success. A failed base delete
    ''' returns False and leaves them untouched.
    ''' </summary>
    Public Overrides Function Delete() As Boolean

        If MyBase.Delete() Then
            Dim db = Me.GetDatabaseManager()
            If db Is Nothing Then
                ' Falls back to a freshly created manager when the object has none.
                db = DatabaseManager.CreateDatabaseManager()
            End If
            ' ScriptId is an Integer, so the formatted SQL text holds only digits in that
            ' position.
            db.ExecuteNonQuery(String.Format("DELETE FROM tblPermissions WHERE ItemType=0 AND ItemId1={0} AND ItemId2={1}", 0, Me.ScriptId))
            Return True
        End If

        Return False
    End Function
End Class

''' <summary>
''' A plain serializable value holder with no validation. CommandLine and Description start as "",
''' while Id starts as Nothing.
''' </summary>
<Serializable()>
Public Class PredefinedCommandLine
    Private _id As String
    Private _cmdline As String = String.Empty
    Private _description As String = String.Empty

    Public Property Id() As String
        Get
            Return _id
        End Get
        Set(ByVal value As String)
            _id = value
        End Set
    End Property

    Public Property CommandLine() As String
        Get
            Return _cmdline
        End Get
        Set(ByVal value As String)
            _cmdline = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            _description = value
        End Set
    End Property
End Class
End Namespace
