' Builds the control tree for a dialog master page: a doctype and opening html literal, a head
' holding a meta tag, a title and a jQuery ready script, the body start, a server form wrapping
' the main content placeholder, and the closing tags. FrameworkInitialize calls
' __BuildControlTree, which runs each builder in document order and appends its result through
' IParserAccessor, so the call order fixes the rendered markup. The placeholder takes the content
' page's template when one is supplied, and otherwise a whitespace literal. Each built control is
' passed to an optional trace hook that is resolved once by reflection; when the helper cannot be
' loaded, the hook does nothing.
Imports SolneZa.SDK
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports System.Reflection

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class app_themes_code_default_dialog_master
    Inherits SolneZa.SDK.Web.UI.MasterPage

    Protected WithEvents Head1 As HtmlHead

    Protected WithEvents ContentPlaceHolderMain As ContentPlaceHolder

    Private __Template_ContentPlaceHolderMain As ITemplate

    Protected WithEvents aspnetForm As HtmlForm

    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Resolved once per type when the class is first used; stays Nothing when the tracing helper
    ''' type cannot be loaded, which turns every trace call into a no-op.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/App_Themes_Code/Default/Dialog.master"
        If Not __initialized Then
            __initialized = True
        End If
        ' Registers the placeholder key with the base master page so that content supplied for it
        ' can be matched to this placeholder.
        Me.ContentPlaceHolders.Add("contentplaceholdermain")
    End Sub

#Region "Properties"

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile

        Get

            ' The cast throws InvalidCastException if the current profile is not a DefaultProfile.
            Return CType(Context.Profile, System.Web.Profile.DefaultProfile)

        End Get

    End Property

    Protected ReadOnly Property ApplicationInstance() As global_asax

        Get

            Return CType(Context.ApplicationInstance, global_asax)

        End Get

    End Property

    ''' <summary>
    ''' TemplateInstance.Single lets controls inside the supplied template be reached directly
    ''' rather than per repeated instance.
    ''' </summary>
    <TemplateInstance(TemplateInstance.Single)>
    <TemplateContainer(GetType(SolneZa.SDK.Web.UI.MasterPage))>
    Public Overridable Property Template_ContentPlaceHolderMain() As ITemplate
        Get
            Return __Template_ContentPlaceHolderMain
        End Get
        Set(ByVal value As ITemplate)
            __Template_ContentPlaceHolderMain = value
        End Set
    End Property

#End Region

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        ' Opens the document; the matching closing html tag comes from __BuildControl__control11.
        Dim literal As New LiteralControl(vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 68, 170, True})
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
        ' With throwOnError set to False, a missing assembly or type yields Nothing instead of an
        ' exception.
        Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        End If
        Return Nothing
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            ' The helper method is shared, so there is no target instance, and the array elements
            ' become its arguments.
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlMeta
        Dim meta As New HtmlMeta()
        CType(meta, IAttributeAccessor).SetAttribute("http-equiv", "Page-Enter")
        meta.Content = "Alpha(opacity=100)"
        Me.__PageInspector_SetTraceData(New Object() {meta, Nothing, 276, 61, False})
        Return meta
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As LiteralControl
        Dim literal As New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 350, 1, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlTitle
        Dim title As New HtmlTitle()
        Dim literal As LiteralControl = Me.__BuildControl__control5()
        Dim parser As IParserAccessor = title
        ' The title gets a single-space child, so it renders as a non-empty title element.
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {title, Nothing, 343, 16, False})
        Return title
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As LiteralControl
        ' Sets window.documentReady once the DOM is ready; it uses jQuery's $, which must already
        ' be defined when this script runs.
        Dim literal As New LiteralControl(vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        $(document).ready(function() {" & vbCrLf & "            window.documentReady = true;" & vbCrLf & "        });" & vbCrLf & "    </script>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 359, 149, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As HtmlHead
        Dim head As New HtmlHead("head")
        Me.Head1 = head
        head.ID = "Head1"
        Dim meta As HtmlMeta = Me.__BuildControl__control3()
        Dim title As HtmlTitle
        Dim script As LiteralControl
        Dim parser As IParserAccessor = head
        ' The add order here (meta, title, script) is the order in which they render inside the
        ' head.
        parser.AddParsedSubObject(meta)
        title = Me.__BuildControl__control4()
        parser.AddParsedSubObject(title)
        script = Me.__BuildControl__control6()
        parser.AddParsedSubObject(script)
        Me.__PageInspector_SetTraceData(New Object() {head, Nothing, 238, 277, False})
        Return head
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "<body class=""DialogMainBody"">" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 515, 37, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 589, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 666, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlContentPlaceHolderMain() As ContentPlaceHolder
        Dim placeHolder As New ContentPlaceHolder()
        Me.ContentPlaceHolderMain = placeHolder
        placeHolder.ID = "ContentPlaceHolderMain"
        ' ContentTemplates is Nothing when no content page has supplied templates, and then the
        ' default literal is used.
        If Me.ContentTemplates IsNot Nothing Then
            ' The lookup yields Nothing when the content page has no Content block for this ID,
            ' which also selects the default branch.
            Me.__Template_ContentPlaceHolderMain = CType(Me.ContentTemplates("ContentPlaceHolderMain"), ITemplate)
        End If
        Dim literal As LiteralControl
        Dim parser As IParserAccessor
        If Me.__Template_ContentPlaceHolderMain IsNot Nothing Then
            ' Instantiates the content page's template as the children of the placeholder.
            Me.InstantiateInContentPlaceHolder(placeHolder, Me.__Template_ContentPlaceHolderMain)
        Else
            literal = Me.__BuildControl__control9()
            parser = placeHolder
            parser.AddParsedSubObject(literal)
        End If
        Me.__PageInspector_SetTraceData(New Object() {placeHolder, Nothing, 599, 102, False})
        Return placeHolder
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 701, 6, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlaspnetForm() As HtmlForm
        Dim form As New HtmlForm()
        Me.aspnetForm = form
        form.ID = "aspnetForm"
        ' Leading whitespace, then the placeholder, then trailing whitespace, so all content-page
        ' output sits inside this single server form.
        Dim leading As LiteralControl = Me.__BuildControl__control8()
        Dim placeHolder As ContentPlaceHolder
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(leading)
        placeHolder = Me.__BuildControlContentPlaceHolderMain()
        parser.AddParsedSubObject(placeHolder)
        trailing = Me.__BuildControl__control10()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {form, Nothing, 552, 162, False})
        Return form
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 714, 18, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As app_themes_code_default_dialog_master)
        ' Top-level order: doctype and html opener, head, body start, form, closing tags; changing
        ' it reorders the page markup.
        Dim header As LiteralControl = Me.__BuildControl__control2()
        Dim head As HtmlHead
        Dim bodyStart As LiteralControl
        Dim form As HtmlForm
        Dim footer As LiteralControl
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(header)
        head = Me.__BuildControlHead1()
        parser.AddParsedSubObject(head)
        bodyStart = Me.__BuildControl__control7()
        parser.AddParsedSubObject(bodyStart)
        form = Me.__BuildControlaspnetForm()
        parser.AddParsedSubObject(form)
        footer = Me.__BuildControl__control11()
        parser.AddParsedSubObject(footer)
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization runs first, then the tree is built so that the controls exist
        ' before later page lifecycle stages.
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub

End Class
End Namespace
