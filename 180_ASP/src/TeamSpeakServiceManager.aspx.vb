' Builds a fixed page whose markup is a doctype and opening html tag, a head holding an empty
' title, a form named form1 wrapping an empty div, and the closing body and html tags, on top of
' the inherited TeamSpeakServiceManager1 class. The constructor records the page's own .aspx path
' as a file dependency once, in shared fields that all instances reuse. FrameworkInitialize then
' builds the control tree and attaches those dependencies. Each builder passes its new control to
' an optional tracing helper found by reflection, and the call is skipped when that helper cannot
' be loaded.
Option Strict On
Option Explicit On

Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP

    ''' <summary>
    ''' The two session marker interfaces together give each request read-only access to session
    ''' state.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_callbacks_teamspeakservicemanager_aspx
        Inherits Global.Web.GameHosting.TeamSpeakServiceManager1
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.SessionState.IReadOnlySessionState

        ''' <summary>
        ''' Shared by all instances; it stays False until the first constructor has filled
        ''' __fileDependencies.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Wrapped dependency list computed once in the constructor and attached to every instance
        ''' in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Resolved once when the class is first used; if it is Nothing, every
        ''' __PageInspector_SetTraceData call does nothing.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/CallBacks/TeamSpeakServiceManager.aspx"
            If Not __initialized Then
                Dim dependencies As String() = New String(0) {}
                dependencies(0) = "~/Interface/GameHosting/CallBacks/TeamSpeakServiceManager.aspx"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30000000 allows a request to run for about 347 days
            ' before it is stopped.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' DirectCast throws InvalidCastException if the context's profile is not a DefaultProfile.
        ''' </summary>
        Protected Overloads ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return DirectCast(MyBase.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False means handlers such as Page_Load are not wired up by method name.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        Protected Overloads ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
            Get
                Return CType(MyBase.Context.ApplicationInstance, Global.ASP.global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"" >" & vbCrLf)
            ' Trace array layout: element 0 is the control, 1 is Nothing, 2 and 3 are fixed
            ' integers, and 4 is True for the literal controls in this class and False for the
            ' others.
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 146
            traceData(3) = 175
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return ctrl
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
            ' The False arguments make GetType return Nothing instead of throwing when the
            ' assembly or type is missing, and keep the type-name match case-sensitive.
            Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' GetMethod returns Nothing when no public method has that name, which also
                ' disables tracing.
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' The target is Nothing, so the helper must be a Shared method, and the five array
                ' elements are passed as its arguments.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlTitle
            Dim ctrl As HtmlTitle = New HtmlTitle()
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 348
            traceData(3) = 15
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlHead
            Dim ctrl As HtmlHead = New HtmlHead("head")
            Dim title As HtmlTitle = Me.__BuildControl__control4()
            Dim parser As IParserAccessor = ctrl
            ' The title becomes the head's only child before the head itself is traced.
            parser.AddParsedSubObject(title)
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 321
            traceData(3) = 51
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 372
            traceData(3) = 14
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "    <div>" & vbCrLf & "    " & vbCrLf & "    </div>" & vbCrLf & "    ")
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 418
            traceData(3) = 35
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim ctrl As HtmlForm = New HtmlForm()
            ' Assigns the form1 field inherited from the base class, so the base class code can
            ' reach this form.
            form1 = ctrl
            ctrl.ID = "form1"
            ' The form's only child is the literal holding the empty div.
            Dim content As LiteralControl = Me.__BuildControl__control6()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(content)
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 386
            traceData(3) = 74
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 460
            traceData(3) = 20
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_callbacks_teamspeakservicemanager_aspx)
            ' View state is always encrypted, and scroll position is kept across postbacks.
            __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
            __ctrl.MaintainScrollPositionOnPostBack = True
            ' The culture is set before any child control is created.
            Me.InitializeCulture()
            Dim header As LiteralControl = Me.__BuildControl__control2()
            Dim head As HtmlHead
            Dim bodyStart As LiteralControl
            Dim form As HtmlForm
            Dim footer As LiteralControl
            ' The children are added in rendering order: header, head, body start, form, footer.
            ' Reordering these calls would produce malformed HTML.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(header)
            head = Me.__BuildControl__control3()
            parser.AddParsedSubObject(head)
            bodyStart = Me.__BuildControl__control5()
            parser.AddParsedSubObject(bodyStart)
            form = Me.__BuildControlform1()
            parser.AddParsedSubObject(form)
            footer = Me.__BuildControl__control7()
            parser.AddParsedSubObject(footer)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base setup runs first, and the dependencies are added after the tree is built.
            ' __fileDependencies is already set here because the constructor runs before this
            ' method.
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns the same fixed value for every instance.
            Return -1616687229
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes the request straight to the base class, which runs the page lifecycle.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
