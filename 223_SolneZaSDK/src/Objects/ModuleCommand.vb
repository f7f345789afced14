' Reads module command rows from the ModuleCommands table through ObjectBase, exposing them as
' read-only properties. The constructor sets up ModuleID and CommandID as the key, orders results
' by ExecuteOrder and requests distinct rows. GetCommands is the lookup path: it returns the
' enabled commands for a sender class and command name.
Imports SolneZa.Interfaces.Database

Namespace Objects

Public Class ModuleCommand
    Inherits ObjectBase

    Public Sub New()
        Me.EnableCacheForObjectList = True
        Me.TableName = "ModuleCommands"
        ' Splitting on the comma gives the two key columns, ModuleID and CommandID.
        Me.KeyColumns = "ModuleID,CommandID".Split(",".ToCharArray())
        Me.SetValue("ModuleID", String.Empty)
        Me.SetValue("CommandID", -1)
        ' The -1 default makes IsCustom read False until a stored value of 1 is loaded.
        Me.SetValue("CustomCommand", -1)
        ' Results are sorted by ExecuteOrder, so commands found for one sender come back in
        ' execution order.
        Me.DefaultSortColumn = "ExecuteOrder"
        Me.RowStatus = RowStatus.[New]
        Dim si As SelectInfo
        ' The select info is filled locally and assigned back as a whole so that list queries ask
        ' for distinct rows.
        si.Distinct = True
        Me.SelectInfo = si
    End Sub

    Public ReadOnly Property ModuleId() As String
        Get
            Return Me.GetStringValue("ModuleID")
        End Get
    End Property

    Public ReadOnly Property CommandId() As Integer
        Get
            Return Me.GetIntegerValue("CommandID", -1)
        End Get
    End Property

    Public ReadOnly Property IsCustom() As Boolean
        Get
            ' Only a value of exactly 1 counts as true; 0, -1 or any other number gives False, and
            ' Enabled and CanDisable follow the same rule.
            Return Me.GetIntegerValue("CustomCommand").Equals(1)
        End Get
    End Property

#Region "Command"

    Public ReadOnly Property SenderClass() As String
        Get
            Return Me.GetStringValue("SenderClass")
        End Get
    End Property

    Public ReadOnly Property CommandName() As String
        Get
            Return Me.GetStringValue("CommandName")
        End Get
    End Property

    Public ReadOnly Property CommandClass() As String
        Get
            Return Me.GetStringValue("CommandClass")
        End Get
    End Property

#End Region

    Public ReadOnly Property ExecuteOrder() As Integer
        Get
            Return Me.GetIntegerValue("ExecuteOrder")
        End Get
    End Property

    Public ReadOnly Property Enabled() As Boolean
        Get
            Return Me.GetIntegerValue("Enabled").Equals(1)
        End Get
    End Property

    Public ReadOnly Property CanDisable() As Boolean
        Get
            Return Me.GetIntegerValue("AllowDisable").Equals(1)
        End Get
    End Property

    Public Shared Function GetCommands(ByVal senderClass As String, ByVal commandName As String) As ObjectList
        ' IsNothing only catches null; an empty string passes and is used as a filter value.
        If IsNothing(senderClass) Then
            Throw New ArgumentNullException("senderClass")
        End If
        If IsNothing(commandName) Then
            Throw New ArgumentNullException("commandName")
        End If

        Dim obj As New ModuleCommand
        Dim where As New WhereList
        where.Add("SenderClass", senderClass)
        where.Add("CommandName", commandName)
        ' Disabled commands are excluded, so callers only see rows with Enabled equal to 1.
        where.Add("Enabled", 1)
        Return obj.GetObjectList(where)
    End Function

End Class

End Namespace
