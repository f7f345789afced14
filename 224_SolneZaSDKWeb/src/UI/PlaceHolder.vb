' Extends the ASP.NET placeholder with ViewState-backed settings, a grid of checkboxes built from
' an enum's members, and loading of user controls listed by the SDK. On Load, if FlagType names an
' enum, LoadFlags builds one checkbox per member and lays them out in table rows by FlagColumns;
' RequiredPermissions may then hide the control. The Flags property reads the checked boxes back
' as a summed value through GetFlags, and writes one by calling LoadFlags again, which reuses the
' boxes already built. AddUserControlsFromDatabase separately adds dynamic user controls and
' registers them with the owning user control.
Imports System.ComponentModel
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace UI
    
    Public Class PlaceHolder
        Inherits System.Web.UI.WebControls.PlaceHolder
        
        ''' <summary>
        ''' The getter ignores the stored value and reports True, so theming stays on whatever is
        ''' assigned.
        ''' </summary>
        Public Overrides Property EnableTheming() As Boolean
            Get
                Return True
            End Get
            Set(ByVal value As Boolean)
                MyBase.EnableTheming = value
            End Set
        End Property
        
        ''' <summary>
        ''' Falls back to one column when nothing is stored; LoadFlags reads this for every box to
        ''' place it in a row.
        ''' </summary>
        <DefaultValue("1")> _
        Public Property FlagColumns() As Integer
            Get
                If (Me.ViewState("FlagColumns") Is Nothing) Then
                    Return 1
                Else
                    Return CInt(Me.ViewState("FlagColumns"))
                End If
            End Get
            Set(ByVal value As Integer)
                Me.ViewState("FlagColumns") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds an assembly-qualifiable type name resolved with Type.GetType; when it is empty,
        ''' Load builds no checkboxes and Flags reads as 0.
        ''' </summary>
        Public Property FlagType() As String
            Get
                Return CStr(Me.ViewState("FlagType"))
            End Get
            Set(ByVal value As String)
                Me.ViewState("FlagType") = value
            End Set
        End Property
        
        Public Property Flags() As Long
            Get
                If String.IsNullOrEmpty(Me.FlagType) Then Return 0
                ' Type.GetType is called with throwOnError True, so a name that cannot be resolved
                ' raises instead of returning Nothing.
                Return Me.GetFlags(Type.GetType(Me.FlagType, True))
            End Get
            Set(ByVal value As Long)
                ' Passing a real value, never -1, makes LoadFlags set each existing box's Checked
                ' state from it.
                LoadFlags(Type.GetType(Me.FlagType, True), value)
            End Set
        End Property
        
        <DefaultValue("")> _
        Public Property RequiredPermissions() As String
            Get
                If (Me.ViewState("RequiredPermissions") Is Nothing) Then
                    Return String.Empty
                Else
                    Return CStr(Me.ViewState("RequiredPermissions"))
                End If
            End Get
            Set(ByVal value As String)
                Me.ViewState("RequiredPermissions") = value
            End Set
        End Property
        
        Public Property ToolTip() As String
            Get
                If (Me.ViewState("ToolTip") Is Nothing) Then
                    Return String.Empty
                Else
                    Return CStr(Me.ViewState("ToolTip"))
                End If
            End Get
            Set(ByVal value As String)
                Me.ViewState("ToolTip") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns how many controls were added, and 0 when the placeholder is hidden.
        ''' </summary>
        Public Function AddUserControlsFromDatabase(ByVal userControl As UserControl, ByVal userControlType As String, ByVal parentTab As Telerik.Web.UI.RadTab) As Integer
            If (userControlType Is Nothing) Then Throw New ArgumentNullException("userControlType")
            
            If Not Utility.IsControlVisible(Me) Then
                Return 0
            End If
            
            Dim createdUserControlCount As Integer = 0
            ' Entries that are disabled or marked as tabs are skipped below, so the count can be
            ' lower than the list length.
            Dim dbAdminUserControls As SolneZa.SDK.Objects.ObjectList = SolneZa.SDK.Objects.UserControl.GetUserControls(userControlType)
            
            For Each userControlObj As SolneZa.SDK.Objects.UserControl In dbAdminUserControls
                
                If userControlObj.Enabled And Not userControlObj.IsTab Then
                    Dim dynamicUserControl As DynamicUserControl = Utility.Page.LoadControl(userControlObj.UserControlPath)
                    ' The ID joins the type, the module ID stripped of hyphens, the control ID and
                    ' the file name; for example type "Admin", module "ab-12", control 7 and path
                    ' "~/c/Settings.ascx" give "Admin_ab12_7_Settings". Because it is built from
                    ' stored data, it comes out the same on every request.
                    dynamicUserControl.ID = userControlType & "_" & userControlObj.ModuleId.Replace("-", String.Empty).ToString() & _
                        "_" & userControlObj.UserControlId & "_" & IO.Path.GetFileNameWithoutExtension(userControlObj.UserControlPath)
                    
                    dynamicUserControl.ParentTab = parentTab
                    dynamicUserControl.IsDynamicControl = True

                    ' The control goes into this placeholder's tree first and is then recorded
                    ' with the owning user control.
                    Controls.Add(dynamicUserControl)
                    userControl.AddDynamicControl(dynamicUserControl)
                    createdUserControlCount += 1
                End If

            Next
            
            Return createdUserControlCount
        End Function
        
        ''' <summary>
        ''' Rebuilds the flag checkboxes on each load, since they are created in code rather than
        ''' declared in markup.
        ''' </summary>
        Private Sub PlaceHolder_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not String.IsNullOrEmpty(FlagType) Then
                Dim flagEnum As Type = Type.GetType(Me.FlagType, True)
                ' Type.GetType with throwOnError True raises rather than returning Nothing, so
                ' this check is only a guard.
                If flagEnum IsNot Nothing Then
                    LoadFlags(flagEnum)
                End If
            End If

            ' Permissions only ever narrow visibility. Hidden placeholders and an empty group list
            ' leave Visible unchanged; anonymous requests hold no group permissions.
            If Visible Then
                Dim permString As New SolneZa.SDK.Security.PermissionsParser(Me.RequiredPermissions)
                If permString.Groups.Length > 0 Then
                    Visible = SolneZa.SDK.Session.IsAuthenticated() AndAlso SolneZa.SDK.Security.SecurityManager.UserHasGroupPermissions(SolneZa.SDK.Session.GetCurrentUser(), permString.Groups)
                End If
            End If
        End Sub


        ''' <summary>
        ''' Passing -1 builds or finds the boxes without touching their Checked state.
        ''' </summary>
        Public Sub LoadFlags(ByVal flagType As Type)
            LoadFlags(flagType, -1)
        End Sub

        Public Sub LoadFlags(ByVal flagType As Type, ByVal values As Long)
            If (flagType Is Nothing) Then Throw New ArgumentNullException("flagType")
            
            Dim counter As Integer = 0
            ' Used to tell when the current box is the last one, so the final row is closed.
            Dim countFlags As Integer = System.Enum.GetNames(flagType).Length
            For Each flagName As String In System.Enum.GetNames(flagType)
                
                counter += 1
                ' Each box is identified by the member's numeric value; for example ID "pf" and
                ' value 4 give "pf_chk_4". GetFlags parses that suffix back.
                Dim flagValue As Long = CLng(SolneZa.SDK.Misc.Strings.StringToEnum(flagName, flagType))
                Dim flagCheckBox As CheckBox = CType(Me.FindControl(String.Format("{0}_chk_", Me.ID) & flagValue.ToString()), CheckBox)
                
                ' Markup is emitted only for new boxes, so later calls, such as the Flags setter
                ' after Load, add no duplicate rows.
                If flagCheckBox Is Nothing Then
                    flagCheckBox = New CheckBox()
                    flagCheckBox.SkinID = "Global_CheckBox"
                    flagCheckBox.ID = String.Format("{0}_chk_{1}", Me.ID, flagValue)
                    flagCheckBox.Text = flagName
                    Dim modifier As Long = 0
                    
                    ' modifier is counter mod FlagColumns; with 3 columns, counters 1 to 6 give 1,
                    ' 2, 0, 1, 2, 0. A row opens at modifier 1 (at every box with one column) and
                    ' closes at modifier 0 or after the last box.
                    Math.DivRem(counter, FlagColumns, modifier)
                    
                    If modifier = 0 Then
                        ' With one column every counter divides evenly and lands in this branch,
                        ' so each box gets a row of its own.
                        If FlagColumns = 1 Then
                            Me.Controls.Add(New LiteralControl("<tr class='even'>"))
                        End If
                        Me.Controls.Add(New LiteralControl("<td>"))
                        Me.Controls.Add(flagCheckBox)
                        Me.Controls.Add(New LiteralControl("</td>"))
                        Me.Controls.Add(New LiteralControl("</tr>"))
                    ElseIf modifier = 1 Then
                        Me.Controls.Add(New LiteralControl("<tr class='odd'>"))
                        Me.Controls.Add(New LiteralControl("<td>"))
                        Me.Controls.Add(flagCheckBox)
                        Me.Controls.Add(New LiteralControl("</td>"))
                        If counter = countFlags Then
                            Me.Controls.Add(New LiteralControl("</tr>"))
                        End If
                    Else
                        ' Boxes beyond the first column only add a cell, and close the row when
                        ' they are the last box.
                        If counter = 1 Then
                            Me.Controls.Add(New LiteralControl("<tr>"))
                        End If
                        Me.Controls.Add(New LiteralControl("<td>"))
                        Me.Controls.Add(flagCheckBox)
                        Me.Controls.Add(New LiteralControl("</td>"))
                        If counter = countFlags Then
                            Me.Controls.Add(New LiteralControl("</tr>"))
                        End If
                    End If
                End If
                
                ' A zero-valued member is checked exactly when the whole value is 0, and cleared
                ' otherwise, whatever ContainsFlag reported for it.
                If values <> -1 Then
                    flagCheckBox.Checked = SolneZa.SDK.Misc.Flags.ContainsFlag(values, flagValue)
                    If flagValue = 0 And values = 0 Then
                        flagCheckBox.Checked = True
                    ElseIf flagValue = 0 And Not values = 0 Then
                        flagCheckBox.Checked = False
                    End If
                End If
                
                flagCheckBox.ToolTip = Me.ToolTip
            Next
        End Sub

        
        ''' <summary>
        ''' Adds up the numeric suffixes of checked boxes rather than OR-ing them; for example with
        ''' ID "pf", checked "pf_chk_1" and "pf_chk_4" give 5. A checked zero-valued box adds
        ''' nothing. Only direct child controls are examined.
        ''' </summary>
        Public Function GetFlags(ByVal flagType As Type) As Long
            Dim flagsValue As Long = 0
            For Each ctrl As Control In Controls
                If TypeOf ctrl Is CheckBox Then
                    Dim chk As CheckBox = CType(ctrl, CheckBox)
                    If chk.Checked Then
                        flagsValue += CLng(chk.ID.Replace(String.Format("{0}_chk_", Me.ID), String.Empty))
                    End If
                End If
            Next
            
            Return flagsValue
        End Function
    End Class
End Namespace
