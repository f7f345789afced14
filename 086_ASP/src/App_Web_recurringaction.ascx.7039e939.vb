' Builds the control tree of the recurring-action editor: a panel wrapping an HTML table with an
' action label and an auto-posting drop-down, a hidden server-selection row, a placeholder, Apply,
' Delete and Cancel buttons, and a message control. FrameworkInitialize calls __BuildControlTree,
' which adds the panel from __BuildControlPanelContainer, and that method calls every child
' builder in a fixed order. Literal markup fragments and server controls are interleaved, so the
' table HTML is only well formed when the pieces are added in that order. Each builder also stores
' its control in a member inherited from Web.TaskScheduler.RecurringAction, and passes it to an
' optional tracing hook that is looked up once by reflection. A small factory class creates new
' instances of the control.
Option Strict Off
Option Explicit On

Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()>  _
Public Class interface_taskscheduler_usercontrols_recurringaction_ascx
    Inherits Web.TaskScheduler.RecurringAction
    
    ''' <summary>
    ''' Shared flag that the constructor sets on first construction; it only ever goes from False to
    ''' True, and no other one-time work is tied to it in this class.
    ''' </summary>
    Private Shared __initialized As Boolean
    
    ''' <summary>
    ''' Resolved once when the type initializes; it stays Nothing when the helper type cannot be
    ''' loaded, and then every trace call below does nothing.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        ' Gives the control its app-relative path, so relative paths used inside it resolve
        ' against the folder of RecurringAction.ascx rather than the hosting page's folder.
        Me.AppRelativeVirtualPath = "~/Interface/TaskScheduler/UserControls/RecurringAction.ascx"
        If (Global.ASP.interface_taskscheduler_usercontrols_recurringaction_ascx.__initialized = false) Then
            Global.ASP.interface_taskscheduler_usercontrols_recurringaction_ascx.__initialized = true
        End If
    End Sub
    
    ''' <summary>
    ''' Typed view of the request's profile; CType throws InvalidCastException if the profile is
    ''' some other type, and returns Nothing when Context.Profile is Nothing.
    ''' </summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile,Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property
    
    ''' <summary>
    ''' With False, ASP.NET does not wire handlers such as Page_Load by name, so any lifecycle
    ''' handler in the base class must be hooked up explicitly to run.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return false
        End Get
    End Property
    
    ''' <summary>
    ''' Typed access to the application object; the cast throws if the running application instance
    ''' is not global_asax.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance,Global.ASP.global_asax)
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl()
        
         __ctrl.Text = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<table class=""Table GridEditItem"" cellpadding=""0"" cellspacing=""0"" border=""0"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "        <td class=""FieldName"">"
        
        ' Hands the new control and a fixed set of values to the tracing hook; the values are
        ' passed through unchanged and have no effect on how the control renders.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 305, 214, True})
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Type.GetType is called with throwOnError False, so a missing helper assembly gives Nothing
    ''' instead of an exception. GetMethod returns Nothing when no public method has that name, and
    ''' throws AmbiguousMatchException if the name is overloaded.
    ''' </summary>
    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As Global.System.Reflection.MethodInfo
        Dim helperType As Global.System.Type = Global.System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", false, false)
        If (helperType IsNot Nothing) Then
            Return helperType.GetMethod(helperName)
        End If
        Return Nothing
    End Function
    
    ''' <summary>
    ''' The method is invoked with a Nothing target, so it must be shared; any exception it throws
    ''' surfaces wrapped in a TargetInvocationException, and this method does not catch it.
    ''' </summary>
    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If (__PageInspector_SetTraceDataMethod IsNot Nothing) Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLabelUserControls() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
        
        Me.LabelUserControls = __ctrl
        
        Me.LabelUserControls.SkinID = "Label"
        
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        
        __ctrl.ID = "LabelUserControls"
        
        __ctrl.EnableViewState = false
        
        __ctrl.Text = "Action:"
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 519, 129, False})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control3() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl()
        
         ' Closes the action row's name cell and opens its value cell, which holds the drop-down
         ' that follows.
         __ctrl.Text = "</td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        <td class=""FieldValue"">"
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 648, 38, True})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlDropDownListUserControls() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList
        
        __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList()
        
        Me.DropDownListUserControls = __ctrl
        
        Me.DropDownListUserControls.SkinID = "DropDownList"
        
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        
        __ctrl.ID = "DropDownListUserControls"
        
        __ctrl.DataValueField = "UniqueKeyValue"
        
        __ctrl.DataTextField = "TabHeader"
        
        __ctrl.AutoPostBack = true
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 686, 196, False})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control4() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl()
        
         ' Closes the action row; the server row, built as a real control, comes next, followed by
         ' the whitespace from __BuildControl__control8.
         __ctrl.Text = "</td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    "
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 882, 22, True})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLabelServers() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
        
        Me.LabelServers = __ctrl
        
        Me.LabelServers.SkinID = "Label"
        
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        
        __ctrl.ID = "LabelServers"
        
        __ctrl.EnableViewState = false
        
        __ctrl.Text = "Server:"
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 985, 124, False})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control6() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControlLabelServers)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 963, 151, False})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlServers() As Global.ASP.interface_base_usercontrols_objectselection_servers_ascx
        Dim __ctrl As Global.ASP.interface_base_usercontrols_objectselection_servers_ascx
        
        __ctrl = New Global.ASP.interface_base_usercontrols_objectselection_servers_ascx()
        
        Me.Servers = __ctrl
        
        __ctrl.InitializeAsUserControl(Me.Page)
        
        __ctrl.ID = "Servers"
        
        CType(__ctrl,Global.Web.Base.ServerSelection).ToolTip = "Select the server where the action will be executed."
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1147, 106, False})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control7() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        
        ' Value cell of the server row, holding the server selector built just above.
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControlServers)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1124, 134, False})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control5(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        
        __ctrl.Add(Me.__BuildControl__control6)
        
        __ctrl.Add(Me.__BuildControl__control7)
        
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlTRServer() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow
        
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        
        Me.TRServer = __ctrl
        
        Me.TRServer.ID = "TRServer"
        
        __ctrl.Visible = false
        
        Me.__BuildControl__control5(__ctrl.Cells)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 904, 365, False})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control8() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl()
        
         ' Whitespace only, placed between the server row and the placeholder.
         __ctrl.Text = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    "
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1269, 6, True})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlPlaceHolderUserControl() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.PlaceHolder
        
        __ctrl = New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        
        Me.PlaceHolderUserControl = __ctrl
        
        __ctrl.ID = "PlaceHolderUserControl"
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1275, 98, False})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control9() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl()
        
         ' Writes a spacer row, then opens a centered cell spanning both columns for the three
         ' buttons; that cell is closed by __BuildControl__control12.
         __ctrl.Text = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "    <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        <td colspan=""2"" class=""Centered"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            "
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1373, 160, True})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlButtonApply() As Global.SolneZa.SDK.Web.UI.Button
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Button
        
        __ctrl = New Global.SolneZa.SDK.Web.UI.Button()
        
        Me.ButtonApply = __ctrl
        
        Me.ButtonApply.SkinID = "OKButton"
        
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        
        __ctrl.ID = "ButtonApply"
        
        __ctrl.Text = "Apply"
        
        __ctrl.CommandName = "Update"
        
        __ctrl.AvailableInDemoMode = true
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1533, 132, False})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control10() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl()
        
         ' Whitespace between the Apply and Delete buttons, so the buttons do not render touching
         ' one another.
         __ctrl.Text = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            "
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1665, 14, True})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlButtonDelete() As Global.SolneZa.SDK.Web.UI.Button
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Button
        
        __ctrl = New Global.SolneZa.SDK.Web.UI.Button()
        
        Me.ButtonDelete = __ctrl
        
        Me.ButtonDelete.SkinID = "DeleteButton"
        
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        
        __ctrl.ID = "ButtonDelete"
        
        __ctrl.Text = "Delete"
        
        __ctrl.CommandName = "Delete"
        
        __ctrl.AvailableInDemoMode = true
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1679, 138, False})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control11() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl()
        
         ' Whitespace between the Delete and Cancel buttons.
         __ctrl.Text = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            "
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1817, 14, True})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlButtonCancel() As Global.SolneZa.SDK.Web.UI.Button
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Button
        
        __ctrl = New Global.SolneZa.SDK.Web.UI.Button()
        
        Me.ButtonCancel = __ctrl
        
        Me.ButtonCancel.SkinID = "CancelButton"
        
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        
        __ctrl.ID = "ButtonCancel"
        
        __ctrl.Text = "Cancel"
        
        __ctrl.CommandName = "Cancel"
        
        __ctrl.AvailableInDemoMode = true
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1831, 138, False})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control12() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl()
        
         ' Closes the button row and opens a second full-width centered row, whose cell holds the
         ' message control.
         __ctrl.Text = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "         </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "            <td colspan=""2"" class=""Centered"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                "
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1969, 106, True})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlMessage1() As Global.SolneZa.SDK.Web.UI.Message
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Message
        
        __ctrl = New Global.SolneZa.SDK.Web.UI.Message()
        
        Me.Message1 = __ctrl
        
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        
        __ctrl.ID = "Message1"
        
        __ctrl.UseToolTip = true
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2075, 88, False})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control13() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl()
        
         ' Closes the message row, adds a trailing spacer row and closes the table opened by
         ' __BuildControl__control2.
         __ctrl.Text = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</table>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2163, 139, True})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Panel
        
        __ctrl = New Global.SolneZa.SDK.Web.UI.Panel()
        
        Me.PanelContainer = __ctrl
        
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        
        __ctrl.ID = "PanelContainer"
        
        Dim __parser0 As Global.System.Web.UI.IParserAccessor = __ctrl
        
        __parser0.AddParsedSubObject(Me.__BuildControl__control2)
        
        __parser0.AddParsedSubObject(Me.__BuildControlLabelUserControls)
        
        __parser0.AddParsedSubObject(Me.__BuildControl__control3)
        
        __parser0.AddParsedSubObject(Me.__BuildControlDropDownListUserControls)
        
        __parser0.AddParsedSubObject(Me.__BuildControl__control4)
        
        __parser0.AddParsedSubObject(Me.__BuildControlTRServer)
        
        __parser0.AddParsedSubObject(Me.__BuildControl__control8)
        
        __parser0.AddParsedSubObject(Me.__BuildControlPlaceHolderUserControl)
        
        __parser0.AddParsedSubObject(Me.__BuildControl__control9)
        
        __parser0.AddParsedSubObject(Me.__BuildControlButtonApply)
        
        __parser0.AddParsedSubObject(Me.__BuildControl__control10)
        
        __parser0.AddParsedSubObject(Me.__BuildControlButtonDelete)
        
        __parser0.AddParsedSubObject(Me.__BuildControl__control11)
        
        __parser0.AddParsedSubObject(Me.__BuildControlButtonCancel)
        
        __parser0.AddParsedSubObject(Me.__BuildControl__control12)
        
        __parser0.AddParsedSubObject(Me.__BuildControlMessage1)
        
        __parser0.AddParsedSubObject(Me.__BuildControl__control13)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 252, 2069, False})
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControlTree(ByVal __ctrl As Global.ASP.interface_taskscheduler_usercontrols_recurringaction_ascx)
        
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        
        __parser.AddParsedSubObject(Me.__BuildControlPanelContainer)
        
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize
        Me.__BuildControlTree(Me)
    End Sub
    
End Class
End Namespace

Namespace __ASP
''' <summary>
''' Factory for the control; the private constructor means it cannot be instantiated, and only its
''' shared method is used.
''' </summary>
Friend Class FastObjectFactory_app_web_recurringaction_ascx_7039e939
    
    Private Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Creates the control with a direct constructor call; the result is typed as Object, so
    ''' callers must cast it to the control type.
    ''' </summary>
    Public Shared Function Create_ASP_interface_taskscheduler_usercontrols_recurringaction_ascx() As Object
        Return New Global.ASP.interface_taskscheduler_usercontrols_recurringaction_ascx()
    End Function
    
End Class
End Namespace
