' Builds this configuration page's control tree in code rather than from markup.
' FrameworkInitialize calls BuildControlTree, which sets page options and then appends, in order,
' the doctype and html opening, a head, the body opening, a form and the closing tags. Each Build
' function creates one piece, stores it in its page field where it has one, and returns it to its
' caller. The head holds an inline script block, written at render time by RenderRadScriptBlock1,
' followed by an external resizer script. The form wraps the configuration user control. The
' file-dependency list is shared by every instance, built by the first constructor that runs and
' attached to each instance in FrameworkInitialize.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_configuration_default_aspx
        Inherits Global.Web.Configuration._Default
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared across all instances. The first constructor sets it so the dependency list is
        ''' built only once.
        ''' </summary>
        Private Shared initialized As Boolean
        ''' <summary>
        ''' Wrapped form of the page and user-control paths. FrameworkInitialize registers it as
        ''' file dependencies on every instance.
        ''' </summary>
        Private Shared fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/Configuration/Default.aspx"
            If Not initialized Then
                Dim dependencies(1) As String
                dependencies(0) = "~/Interface/Configuration/Default.aspx"
                dependencies(1) = "~/Interface/Configuration/UserControls/Configuration.ascx"
                fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' ScriptTimeout is measured in seconds. Unlike the dependency setup, this runs on
            ' every construction, not only the first.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False means handlers such as Page_Load are not bound by name, so any handler
        ''' must be attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function BuildDocumentStartLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"" >" & vbCrLf)
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRadScriptBlock1() As Telerik.Web.UI.RadScriptBlock
            Dim scriptBlock As New Telerik.Web.UI.RadScriptBlock()
            RadScriptBlock1 = scriptBlock
            scriptBlock.ID = "RadScriptBlock1"
            ' The block has no parsed children. Its content comes from RenderRadScriptBlock1 at
            ' render time, so the theme check is made on each request rather than once when the
            ' tree is built.
            scriptBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf RenderRadScriptBlock1))
            Return scriptBlock
        End Function

        Private Sub RenderRadScriptBlock1(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
            writer.Write(vbCrLf & "        <script type=""text/javascript"">" & vbCrLf & "            window.MVCEnabled = ")
            ' CStr of a Boolean gives "True" or "False", and ToLower makes it a JavaScript
            ' literal. For example, True is written as "window.MVCEnabled = true;".
            writer.Write(CStr(SolneZa.SDK.Web.Theme.SelectedThemeIsMVC()).ToLower())
            writer.Write(";" & vbCrLf & "        </script>" & vbCrLf & "    ")
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildResizerScriptLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    <script src=""https://cdnjs.cloudflare.com/ajax/libs/iframe-resizer/3.6.2/iframeResizer.contentWindow.min.js""></script>" & vbCrLf)
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildHead1() As HtmlHead
            Dim head As New HtmlHead("head")
            Head1 = head
            head.ID = "Head1"
            Dim scriptBlock As Telerik.Web.UI.RadScriptBlock = BuildRadScriptBlock1()
            Dim resizerScript As LiteralControl
            Dim accessor As IParserAccessor = head
            ' The order of AddParsedSubObject calls fixes the render order, so the inline script
            ' block is emitted before the resizer script tag.
            accessor.AddParsedSubObject(scriptBlock)
            resizerScript = BuildResizerScriptLiteral()
            accessor.AddParsedSubObject(resizerScript)
            Return head
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildBodyStartLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildFormStartLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildConfiguration1() As interface_configuration_usercontrols_configuration_ascx
            Dim configurationControl As New interface_configuration_usercontrols_configuration_ascx()
            ' The page field is typed as the base configuration class, hence the cast.
            ' InitializeAsUserControl binds the control to this page before it is added to the
            ' form.
            Configuration1 = CType(configurationControl, Global.Web.Configuration.Configuration)
            configurationControl.InitializeAsUserControl(Me.Page)
            configurationControl.ID = "Configuration1"
            Return configurationControl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildFormEndLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildAspnetForm() As HtmlForm
            Dim form As New HtmlForm()
            aspnetForm = form
            form.ID = "aspnetForm"
            ' Set through IAttributeAccessor, so autocomplete="off" is written as a raw attribute
            ' on the form tag.
            CType(form, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Dim formStart As LiteralControl = BuildFormStartLiteral()
            Dim configurationControl As interface_configuration_usercontrols_configuration_ascx
            Dim formEnd As LiteralControl
            Dim accessor As IParserAccessor = form
            accessor.AddParsedSubObject(formStart)
            configurationControl = BuildConfiguration1()
            accessor.AddParsedSubObject(configurationControl)
            formEnd = BuildFormEndLiteral()
            accessor.AddParsedSubObject(formEnd)
            Return form
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDocumentEndLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal pageControl As interface_configuration_default_aspx)
            ' RequiresAuthentication is declared on the base page type, so the cast is needed to
            ' reach it. It is set to False for this page before any children are built.
            CType(pageControl, SolneZa.SDK.Web.UI.Page).RequiresAuthentication = False
            pageControl.Title = "SolneZa Configuration Utility"
            ' Always encrypts view state whether or not any control asks for it.
            pageControl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
            pageControl.MaintainScrollPositionOnPostBack = True
            ' Runs before any child control is created, so culture settings are in place when the
            ' literals and the user control are built.
            Me.InitializeCulture()
            Dim documentStart As LiteralControl = BuildDocumentStartLiteral()
            Dim head As HtmlHead
            Dim bodyStart As LiteralControl
            Dim form As HtmlForm
            Dim documentEnd As LiteralControl
            ' Children are appended in document order: doctype, head, body opening, form, closing
            ' tags. Reordering these calls reorders the rendered HTML.
            Dim accessor As IParserAccessor = pageControl
            accessor.AddParsedSubObject(documentStart)
            head = BuildHead1()
            accessor.AddParsedSubObject(head)
            bodyStart = BuildBodyStartLiteral()
            accessor.AddParsedSubObject(bodyStart)
            form = BuildAspnetForm()
            accessor.AddParsedSubObject(form)
            documentEnd = BuildDocumentEndLiteral()
            accessor.AddParsedSubObject(documentEnd)
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs first. The tree is then built, and the shared
            ' dependencies are attached only after the page has its children.
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
            Me.AddWrappedFileDependencies(fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 472357056
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes the request straight to the base page handler with no extra work.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
