' Builds a web page that runs inside a master page and fills its main content area with a single
' user control framed by whitespace literals. The constructor records, once per process, the
' page's file dependencies in shared fields, which FrameworkInitialize later attaches to each
' instance. FrameworkInitialize applies the page settings and registers a template that builds the
' content only when the master page asks for it. Each built control is reported to an optional
' trace helper that is looked up by reflection and skipped when absent. A separate factory class
' creates page instances directly.
#Region "Namespace Imports"

Imports System.Web
Imports System.Web.UI

#End Region

#Region "Control Classes"

Namespace ASP
    '''<summary>
    '''interface_gamehosting_serviceexecutescript_aspx page.
    '''</summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_serviceexecutescript_aspx
        Inherits Global.Web.GameHosting.ServiceExecuteScript1
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.SessionState.IReadOnlySessionState

        ''' <summary>
        ''' Shared by all instances, so the dependency list is built only by the first page
        ''' constructed in the process.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Set in the constructor and read in FrameworkInitialize, so construction must come first
        ''' for the value to be present.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Resolved once, when the class is first used; it stays Nothing if the helper type or
        ''' method cannot be found.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/ServiceExecuteScript.aspx"
            If (interface_gamehosting_serviceexecutescript_aspx.__initialized = False) Then
                ' The upper bound 5 gives six slots, indexes 0 to 5, one for each file filled in
                ' below.
                Dim dependencies(5) As String
                dependencies(0) = "~/Interface/GameHosting/ServiceExecuteScript.aspx"
                dependencies(1) = "~/App_Themes_Code/Default/Main.master"
                dependencies(2) = "~/Interface/Base/UserControls/SessionInformation.ascx"
                dependencies(3) = "~/Interface/Base/UserControls/DynamicForms/FormViewer.ascx"
                dependencies(4) = "~/Interface/Base/UserControls/TabToolBar.ascx"
                dependencies(5) = "~/Interface/GameHosting/UserControls/ServiceExecuteScript.ascx"
                interface_gamehosting_serviceexecutescript_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                interface_gamehosting_serviceexecutescript_aspx.__initialized = True
            End If
            ' The timeout is in seconds, so this value effectively keeps long-running requests
            ' from being cut off.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        '''<summary>
        '''Profile property.
        '''</summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False stops the page from binding handlers to methods by their names, so any
        ''' handler must be attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        '''<summary>
        '''ApplicationInstance property.
        '''</summary>
        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "    ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 415, 6, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Type.GetType is told not to throw, so a missing assembly yields Nothing rather than an
        ''' exception.
        ''' </summary>
        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
            Dim helperClass As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperClass IsNot Nothing Then
                Return helperClass.GetMethod(helperName)
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' The helper method is shared, so it is invoked with no target object; when it was not
        ''' resolved, the trace call does nothing.
        ''' </summary>
        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlServiceExecuteScript1() As interface_gamehosting_usercontrols_serviceexecutescript_ascx
            Dim __ctrl As interface_gamehosting_usercontrols_serviceexecutescript_ascx = New interface_gamehosting_usercontrols_serviceexecutescript_ascx()
            ' Assigning the new control to the inherited field lets the base page class reach the
            ' control after the tree is built.
            Me.ServiceExecuteScript1 = __ctrl
            ' The control is bound to this page before its ID is set and before it is added to a
            ' parent.
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "ServiceExecuteScript1"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 421, 70, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf)
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 491, 2, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Children are added in render order: a leading line break and indent, then the user
        ''' control, then a closing line break.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control2()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As interface_gamehosting_usercontrols_serviceexecutescript_ascx = Me.__BuildControlServiceExecuteScript1()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As LiteralControl = Me.__BuildControl__control3()
            __parser.AddParsedSubObject(__ctrl3)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_serviceexecutescript_aspx)
            ' Master page, culture and page settings are applied before any content template is
            ' registered.
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/App_Themes_Code/Default/Main.master"
            CType(__ctrl, Global.SolneZa.SDK.Web.UI.Page).PageId = 67
            ' Always encrypts view state, whether or not any control asks for it.
            __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
            __ctrl.MaintainScrollPositionOnPostBack = True
            Me.InitializeCulture()
            ' Nothing is built here; the method runs later, when the master page creates the
            ' placeholder named ContentPlaceHolderMain.
            Me.AddContentTemplate("ContentPlaceHolderMain", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            ' Only this literal becomes a direct child of the page; the real content arrives
            ' through the template.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(interface_gamehosting_serviceexecutescript_aspx.__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1138034144
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class
End Namespace

#End Region

#Region "Global Class Factory File"

Namespace __ASP

    ''' <summary>
    ''' Creates the page by a direct constructor call instead of reflection; the private constructor
    ''' stops anyone from creating the factory itself.
    ''' </summary>
    Friend Class FastObjectFactory_app_web_serviceexecutescript_aspx_8495a772

        Private Sub New()
        End Sub

        Public Shared Function Create_ASP_interface_gamehosting_serviceexecutescript_aspx() As Object
            Return New Global.ASP.interface_gamehosting_serviceexecutescript_aspx()
        End Function

    End Class

End Namespace

#End Region
