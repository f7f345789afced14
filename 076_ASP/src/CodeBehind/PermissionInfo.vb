Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/PermissionInfo.ascx (ASP.interface_base_usercontrols_permissioninfo_ascx): one
    ''' permission of a permission group in the permissions builder: its module, its permission and a
    ''' check box per flag and custom flag.
    ''' </summary>
    Public Class PermissionInfo
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents DropDownListModule As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents PlaceHolderFlags As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents ButtonDeletePermission As SolneZa.SDK.Web.UI.Button
        Protected WithEvents DropDownListPermission As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents PlaceHolderCustomFlags As SolneZa.SDK.Web.UI.PlaceHolder

        Protected Overrides Sub OnInit(e As EventArgs)
            MyBase.OnInit(e)
            ' The flag boxes are built on every request, so the posted ticks find them.
            EnsureFlagBoxes()
            If Not IsPostBack Then
                Dim db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager()
                Try
                    For Each row As DataRow In db.Execute("SELECT DISTINCT ModuleId FROM CoreSecurityPermissions ORDER BY ModuleId").Rows
                        DropDownListModule.Items.Add(CStr(row("ModuleId")))
                    Next
                Finally
                    db.Disconnect()
                End Try
            End If
        End Sub

        ''' <summary>
        ''' A check box per flag in each flag place holder.
        ''' </summary>
        Private Sub EnsureFlagBoxes()
            If PlaceHolderFlags.Controls.OfType(Of CheckBox)().Any() Then Return
            For Each flag As SolneZa.SDK.Security.PermissionFlags In [Enum].GetValues(GetType(SolneZa.SDK.Security.PermissionFlags))
                If flag = SolneZa.SDK.Security.PermissionFlags.None Then Continue For
                PlaceHolderFlags.Controls.Add(New CheckBox() With {.ID = "Flag" & CInt(flag), .Text = flag.ToString()})
                PlaceHolderCustomFlags.Controls.Add(New CheckBox() With {.ID = "CustomFlag" & CInt(flag), .Text = flag.ToString()})
            Next
        End Sub

        ''' <summary>
        ''' The permission as the controls show it; setting it shows the permission in them.
        ''' </summary>
        Public Property Permission As SolneZa.SDK.Security.PermissionInfo
            Get
                Dim info As New SolneZa.SDK.Security.PermissionInfo()
                info.ModuleId = DropDownListModule.SelectedValue
                Integer.TryParse(DropDownListPermission.SelectedValue, info.PermissionId)
                info.Flags = ReadFlags(PlaceHolderFlags, "Flag")
                info.CustomFlags = ReadFlags(PlaceHolderCustomFlags, "CustomFlag")
                Return info
            End Get
            Set(value As SolneZa.SDK.Security.PermissionInfo)
                If Not String.IsNullOrEmpty(value.ModuleId) AndAlso DropDownListModule.Items.FindByValue(value.ModuleId) Is Nothing Then DropDownListModule.Items.Add(value.ModuleId)
                If Not String.IsNullOrEmpty(value.ModuleId) Then DropDownListModule.SelectedValue = value.ModuleId
                FillPermissions()
                If DropDownListPermission.Items.FindByValue(value.PermissionId.ToString()) Is Nothing Then DropDownListPermission.Items.Add(value.PermissionId.ToString())
                DropDownListPermission.SelectedValue = value.PermissionId.ToString()
                EnsureFlagBoxes()
                WriteFlags(PlaceHolderFlags, "Flag", value.Flags)
                WriteFlags(PlaceHolderCustomFlags, "CustomFlag", value.CustomFlags)
            End Set
        End Property

        ''' <summary>
        ''' The permission in the form the permission strings hold: {module,permission,flags,custom flags}.
        ''' </summary>
        Public Shared Function GetSource(info As SolneZa.SDK.Security.PermissionInfo) As String
            Return "{" & info.ModuleId & "," & info.PermissionId & "," & CInt(info.Flags) & "," & CInt(info.CustomFlags) & "}"
        End Function

        Private Sub DropDownListModule_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DropDownListModule.SelectedIndexChanged
            FillPermissions()
        End Sub

        ''' <summary>
        ''' The permissions of the selected module, by name.
        ''' </summary>
        Private Sub FillPermissions()
            DropDownListPermission.Items.Clear()
            Dim where As New SolneZa.Interfaces.Database.WhereList()
            where.Add("ModuleId", DropDownListModule.SelectedValue)
            Dim db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager()
            Try
                For Each row As DataRow In db.TableSelect(New SolneZa.Interfaces.Database.TableList("CoreSecurityPermissions"), where).Rows
                    DropDownListPermission.Items.Add(New ListItem(Convert.ToString(row("Name")), CStr(row("PermissionId"))))
                Next
            Finally
                db.Disconnect()
            End Try
        End Sub

        Private Shared Function ReadFlags(holder As Control, prefix As String) As SolneZa.SDK.Security.PermissionFlags
            Dim flags As SolneZa.SDK.Security.PermissionFlags = SolneZa.SDK.Security.PermissionFlags.None
            For Each box As CheckBox In holder.Controls.OfType(Of CheckBox)()
                If box.Checked Then flags = flags Or CType(CInt(box.ID.Substring(prefix.Length)), SolneZa.SDK.Security.PermissionFlags)
            Next
            Return flags
        End Function

        Private Shared Sub WriteFlags(holder As Control, prefix As String, flags As SolneZa.SDK.Security.PermissionFlags)
            For Each box As CheckBox In holder.Controls.OfType(Of CheckBox)()
                box.Checked = (CInt(flags) And CInt(box.ID.Substring(prefix.Length))) <> 0
            Next
        End Sub

    End Class
End Namespace
