' Fills the role filter drop-down of a grid. It builds an array of ListValues that starts with one
' blank entry. It then adds the current user's roles, fetched while security checks are switched
' off for a moment, and adds a system-admin entry for Admin users. Finally it sorts the array and
' sets it as the list's data source. When the page variable "AvailableInDemoMode" is true, the
' list keeps only a "not available" entry and is disabled.
Imports System.Web.UI.WebControls
Imports SolneZa.SDK.Objects

Namespace UI
	Public Class GridDropDownListRoles
		Inherits GridDropDownListBase

		Public Overrides Sub SetDataSource(DropDownListFilter As DropDownList)
			' One-element array; index 0 holds the entry that each branch starts from.
			Dim Values(0) As GridColumnBase.ListValues
			Dim Roles As ObjectList
			Dim AvailableInDemoMode As Boolean = False

			Values(0).DataText = String.Empty
			Values(0).DataValue = String.Empty

            If Utility.Page.GetVariable("AvailableInDemoMode") IsNot Nothing Then
                AvailableInDemoMode = CBool(Utility.Page.GetVariable("AvailableInDemoMode"))
            End If

            If AvailableInDemoMode Then
                Values(0).DataText = SDK.Resources.GlobalMessages.Message_NotAvailable
                DropDownListFilter.DataValueField = "DataValueField0"
                DropDownListFilter.Enabled = False
            Else
                DropDownListFilter.Enabled = True

                ' The shared flag is saved and restored in Finally, so an exception while fetching
                ' roles cannot leave security checks off for later code.
                Dim SkipSecurityCheck As Boolean = ObjectBase.GlobalSkipSecurityCheck
                Try
                    ObjectBase.GlobalSkipSecurityCheck = True
                    ' SubAdmin users get GetMyUserRoles; every other user type gets GetMyRoles.
                    If Session.GetCurrentUser().UserType = UserType.SubAdmin Then
                        Roles = Role.GetMyUserRoles()
                    Else
                        Roles = Role.GetMyRoles()
                    End If
                Finally
                    ObjectBase.GlobalSkipSecurityCheck = SkipSecurityCheck
                End Try

                If Roles IsNot Nothing Then
                    For Each RoleItem As Role In Roles
                        ' Setting the upper bound to the old length grows the array by one; a
                        ' length of 1 becomes 2 and the new slot is index 1.
                        ReDim Preserve Values(Values.Length)
                        Values(Values.Length - 1).DataValue = RoleItem.RoleId.ToString()
                        Values(Values.Length - 1).DataText = RoleItem.Name
                    Next
                End If

                If Session.GetCurrentUser().UserType = UserType.Admin Then
                    If Values Is Nothing Then
                        ReDim Values(0)
                    Else
                        ReDim Preserve Values(Values.Length)
                    End If
                    ' The system-admin entry uses the value "-1" and is appended after the roles,
                    ' before sorting.
                    Values(Values.Length - 1).DataValue = "-1"
                    Values(Values.Length - 1).DataText = SDK.Resources.GlobalMessages.__SYSADMIN
                End If

                DropDownListFilter.DataValueField = "DataValueFieldDefault"
            End If

            ' The blank entry is sorted together with the rest, so its position depends on the
            ' comparer from Misc.Arrays.SortArray.
            If Values IsNot Nothing Then Array.Sort(Values, Misc.Arrays.SortArray("DataValueFieldDefault"))

			' Only DataSource is set here; the list stays empty until DataBind runs on it.
			DropDownListFilter.ID = "DropDownListFilterRoles"
			DropDownListFilter.DataTextField = "DataValueFieldDefault"
			DropDownListFilter.DataSource = Values
		End Sub
	End Class
End Namespace
