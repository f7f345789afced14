' Builds a user control whose children are a grid bound to a user data source class, followed by a
' line-break literal. FrameworkInitialize calls the tree builder, which creates each child and
' adds it in order through the parser accessor. Each built child is also handed to an optional
' tracing method. That method is looked up once by reflection into a shared field, and the call is
' skipped when the helper type cannot be loaded.
Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_users_ascx
Inherits Web.Base.Users1

Private Shared __initialized As Boolean

''' <summary>
''' Resolved once per class; it stays Nothing when the helper type is absent, so every trace call
''' becomes a no-op.
''' </summary>
Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

<System.Diagnostics.DebuggerNonUserCode()>
Public Sub New()
MyBase.New()
Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/Users.ascx"
If Not __initialized Then
__initialized = True
End If
End Sub

Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
Get
Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
End Get
End Property

Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
Get
' Returning False stops page events from being wired to handlers by method name for this control.
Return False
End Get
End Property

Protected ReadOnly Property ApplicationInstance() As global_asax
Get
Return CType(Me.Context.ApplicationInstance, global_asax)
End Get
End Property

<System.Diagnostics.DebuggerNonUserCode()>
Private Function __BuildControlGridUsers() As interface_base_usercontrols_grid_grid_ascx
Dim ctrl As interface_base_usercontrols_grid_grid_ascx = New interface_base_usercontrols_grid_grid_ascx()
' Stores the grid in the inherited GridUsers member so base-class code can reach this instance.
Me.GridUsers = ctrl
ctrl.InitializeAsUserControl(Me.Page)
ctrl.ID = "GridUsers"
ctrl.DataSourceClass = "SolneZa.SDK.Objects.User"
Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 181, 85, False})
Return ctrl
End Function

Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
' The two False arguments make GetType return Nothing instead of throwing when the type is
' missing, and match the name case-sensitively.
Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
If helperType IsNot Nothing Then
Return helperType.GetMethod(helperName)
Else
Return Nothing
End If
End Function

Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
If __PageInspector_SetTraceDataMethod IsNot Nothing Then
' The Nothing target means the resolved method must be static; the parameters array is passed
' through unchanged.
__PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
End If
End Sub

<System.Diagnostics.DebuggerNonUserCode()>
Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & vbCrLf)
Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 266, 4, True})
Return literal
End Function

<System.Diagnostics.DebuggerNonUserCode()>
Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_users_ascx)
Dim grid As interface_base_usercontrols_grid_grid_ascx = Me.__BuildControlGridUsers()
Dim literal As System.Web.UI.LiteralControl
Dim parser As System.Web.UI.IParserAccessor = __ctrl
' The grid is added before the literal, so it comes first in the child collection and in the
' rendered output.
parser.AddParsedSubObject(grid)
literal = Me.__BuildControl__control2()
parser.AddParsedSubObject(literal)
End Sub

<System.Diagnostics.DebuggerNonUserCode()>
Protected Overrides Sub FrameworkInitialize()
' Base initialization runs before the child tree is built on this instance.
MyBase.FrameworkInitialize()
Me.__BuildControlTree(Me)
End Sub
End Class
End Namespace
