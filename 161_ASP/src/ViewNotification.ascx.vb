' Builds the control tree of a notification view user control during framework initialization. It
' creates a skinned panel that holds, in order, literal markup, a tab toolbar user control, more
' markup, a message placeholder and closing markup. FrameworkInitialize calls __BuildControlTree,
' which gets the panel from __BuildControlPanelContainer, and that method calls each child builder
' in turn. Each builder stores its control in a field such as TabToolBar1, PlaceHolderMessage or
' PanelContainer, then passes it to __PageInspector_SetTraceData. That call forwards to a helper
' found once by reflection and does nothing when the helper cannot be loaded.
Imports System.Reflection
Imports System.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_usercontrols_viewnotification_ascx
        Inherits Global.Web.Base.ViewNotification1

        Private Shared __initialized As Boolean
        ''' <summary>
        ''' This is resolved once, when the shared fields are first initialized. It stays Nothing if
        ''' the helper type or method is not found, and every trace call then does nothing.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/ViewNotification.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                ' CType throws InvalidCastException if the context profile is not a
                ' DefaultProfile.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False stops the base control from automatically wiring handlers by method
        ''' name, such as Page_Load.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                ' The cast fails with InvalidCastException if the running application instance is
                ' not global_asax.
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
            ' The array holds the control, Nothing, two integers and a flag. In this class the
            ' flag is True for literal markup and False for server controls.
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 299, 13, True})
            Return literal
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
            ' Passing False for throwOnError makes a missing assembly or type return Nothing
            ' instead of throwing. The second False keeps the name match case-sensitive.
            Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' GetMethod by name alone returns Nothing if no public method has that name. It
                ' throws AmbiguousMatchException if several overloads share the name.
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' The target is Nothing, so the helper must be a shared method whose parameters
                ' match the layout of the passed array.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
            Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
            TabToolBar1 = toolBar
            ' Initializing with the host page lets the nested user control build its own tree
            ' before it is added to the panel.
            toolBar.InitializeAsUserControl(Me.Page)
            toolBar.ID = "TabToolBar1"
            Me.__PageInspector_SetTraceData(New Object() {toolBar, Nothing, 312, 50, False})
            Return toolBar
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;padding:10px"">" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 362, 56, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPlaceHolderMessage() As Global.SolneZa.SDK.Web.UI.PlaceHolder
            Dim holder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
            PlaceHolderMessage = holder
            holder.ID = "PlaceHolderMessage"
            Me.__PageInspector_SetTraceData(New Object() {holder, Nothing, 418, 88, False})
            Return holder
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "</div>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 506, 10, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
            Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
            PanelContainer = panel
            ' SkinID must be set before ApplyStyleSheetSkin, so that the theme's skin named
            ' "Panel" is the one applied.
            panel.SkinID = "Panel"
            panel.ApplyStyleSheetSkin(Me.Page)
            panel.ID = "PanelContainer"
            ' Marks the panel as a header container for the panel type's own rendering or layout
            ' logic.
            panel.IsHeaderContainer = True
            Dim literal2 As LiteralControl = __BuildControl__control2()
            Dim toolBar As interface_base_usercontrols_tabtoolbar_ascx
            Dim literal3 As LiteralControl
            Dim holder As Global.SolneZa.SDK.Web.UI.PlaceHolder
            Dim literal4 As LiteralControl
            ' The order of the AddParsedSubObject calls fixes the render order: an opening div,
            ' the toolbar, a padded div, the placeholder, then the closing div.
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(literal2)
            toolBar = __BuildControlTabToolBar1()
            parser.AddParsedSubObject(toolBar)
            literal3 = __BuildControl__control3()
            parser.AddParsedSubObject(literal3)
            holder = __BuildControlPlaceHolderMessage()
            parser.AddParsedSubObject(holder)
            literal4 = __BuildControl__control4()
            parser.AddParsedSubObject(literal4)
            Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 206, 329, False})
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal ctrl As interface_base_usercontrols_viewnotification_ascx)
            Dim panel As Global.SolneZa.SDK.Web.UI.Panel = __BuildControlPanelContainer()
            Dim parser As IParserAccessor = ctrl
            ' The panel becomes the only child this control adds during the build.
            parser.AddParsedSubObject(panel)
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Base initialization runs first. The tree is then built, so child controls exist
            ' before the lifecycle events that follow.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
