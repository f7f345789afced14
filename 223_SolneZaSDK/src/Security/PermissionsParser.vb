Imports System.CodeDom.Compiler
Imports SolneZa.SDK.Objects
Imports System.Text.RegularExpressions

Namespace Security
Public Class PermissionsParser

	Private Shared GroupNameRegEx As New Regex("Group.*:\w+", RegexOptions.Compiled)
	Private Shared FunctionsRegEx As New Regex("\[(readonly|admin)\](((start(stop|all|subsystem)?)|(stop(start|all|subsystem)?)|(all(stop|start|subsystem)?)|(subsystem(stop|start|all)?)|(restart)|(advanced)|(console(start|stop|restart|command)?)|(controlpanel)|(use\w*))*)\[/\1\]", RegexOptions.Compiled Or RegexOptions.IgnoreCase)

	Public ReadOnly Property Groups As GroupInfo()

	Private Shared GroupRegEx As New Regex("\(([^()]*)\)", RegexOptions.Compiled)
	Private Shared PermissionRegEx As New Regex("\{([^{}]*)\}", RegexOptions.Compiled)

	''' <summary>
	''' Reads a permission string: each "(…)" is a group, and each "{moduleId,permissionId[,flags[,customFlags]]}"
	''' inside it is a permission of that group. Groups are alternatives; the permissions of a group
	''' must all hold (see SecurityManager.UserHasGroupPermissions).
	''' </summary>
	Public Sub New(ByVal permissions As String)
		Dim groupList As New List(Of GroupInfo)
		If Not String.IsNullOrEmpty(permissions) Then
			' A string with no "(…)" is one group of all its permissions.
			Dim groupTexts As New List(Of String)
			For Each groupMatch As Match In GroupRegEx.Matches(permissions)
				groupTexts.Add(groupMatch.Groups(1).Value)
			Next
			If groupTexts.Count = 0 AndAlso permissions.Contains("{") Then groupTexts.Add(permissions)
			For Each groupText As String In groupTexts
				Dim group As New GroupInfo
				group.Source = groupText
				Dim permissionList As New List(Of PermissionInfo)
				For Each permissionMatch As Match In PermissionRegEx.Matches(groupText)
					Dim parts As String() = permissionMatch.Groups(1).Value.Split(","c)
					Dim permission As New PermissionInfo
					permission.Source = permissionMatch.Value
					permission.ModuleId = parts(0).Trim()
					If parts.Length > 1 Then permission.PermissionId = CInt(parts(1).Trim())
					If parts.Length > 2 Then permission.Flags = CType(CInt(parts(2).Trim()), PermissionFlags)
					If parts.Length > 3 Then permission.CustomFlags = CType(CInt(parts(3).Trim()), PermissionFlags)
					permissionList.Add(permission)
				Next
				group.Permissions = permissionList.ToArray()
				groupList.Add(group)
			Next
		End If
		_Groups = groupList.ToArray()
	End Sub

End Class
End Namespace
