' Builds and renders a dialog master page whose markup is assembled in code. FrameworkInitialize
' calls BuildControlTree, which creates the head (a Page-Enter meta tag, a title, a document-ready
' script and a code block that writes mobile and MVC flags) and then the form that wraps the main
' content placeholder. Each Build function creates its control, stores it in the matching
' WithEvents field where there is one, sets its ID and attaches its children through
' IParserAccessor. RenderMasterPage then writes the doctype and the html element with a computed
' class list, and renders the head and form by index, so the order in which children are added
' matters.
Imports System.Web.Profile
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI

Namespace ASP
Public Class app_themes_code_mvc_dialog_master
    Inherits SolneZa.SDK.Web.UI.MasterPage

    Protected WithEvents RadCodeBlockHeadScripts As RadCodeBlock

    Protected WithEvents Head1 As HtmlHead

    Protected WithEvents ContentPlaceHolderMain As ContentPlaceHolder

    ''' <summary>
    ''' Holds the content template for the main placeholder; when ContentTemplates is set,
    ''' BuildContentPlaceHolderMain replaces this value with that dictionary's
    ''' "ContentPlaceHolderMain" entry.
    ''' </summary>
    Private _templateContentPlaceHolderMain As ITemplate

    Protected WithEvents aspnetForm As HtmlForm

    <DebuggerNonUserCode>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/App_Themes_Code/MVC/Dialog.master"
        ' The name is registered in lowercase, while the control ID and the ContentTemplates key
        ' use mixed case.
        Me.ContentPlaceHolders.Add("contentplaceholdermain")
    End Sub

    Protected ReadOnly Property Profile As DefaultProfile
        Get
            ' CType throws InvalidCastException if the request profile is not a DefaultProfile.
            Return CType(Me.Context.Profile, DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <TemplateContainer(GetType(SolneZa.SDK.Web.UI.MasterPage))>
    <TemplateInstance(TemplateInstance.Single)>
    Public Overridable Property Template_ContentPlaceHolderMain As ITemplate
        Get
            Return _templateContentPlaceHolderMain
        End Get
        Set(value As ITemplate)
            _templateContentPlaceHolderMain = value
        End Set
    End Property

    <DebuggerNonUserCode>
    Private Function BuildPageEnterMeta() As HtmlMeta
        Dim meta As New HtmlMeta()
        ' The attribute is set through IAttributeAccessor, so the tag renders as meta
        ' http-equiv="Page-Enter" with the content below.
        CType(meta, IAttributeAccessor).SetAttribute("http-equiv", "Page-Enter")
        meta.Content = "Alpha(opacity=100)"
        Return meta
    End Function

    <DebuggerNonUserCode>
    Private Function BuildTitleLiteral() As LiteralControl
        ' The title element gets a single space as its only child.
        Dim literal As New LiteralControl(" ")
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function BuildTitle() As HtmlTitle
        Dim title As New HtmlTitle()
        Dim literal As LiteralControl = BuildTitleLiteral()
        Dim parser As IParserAccessor = title
        parser.AddParsedSubObject(literal)
        Return title
    End Function

    <DebuggerNonUserCode>
    Private Function BuildHeadScriptLiteral() As LiteralControl
        ' Sets window.documentReady once jQuery's ready event fires, so jQuery's $ must already be
        ' defined when this script runs.
        Dim literal As New LiteralControl(vbCrLf &
            "    <script type=""text/javascript"">" & vbCrLf &
            "        $(document).ready(function() {" & vbCrLf &
            "            window.documentReady = true;" & vbCrLf &
            "        });" & vbCrLf &
            "    </script>" & vbCrLf &
            "    ")
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function BuildRadCodeBlockHeadScripts() As RadCodeBlock
        Dim codeBlock As New RadCodeBlock()
        RadCodeBlockHeadScripts = codeBlock
        codeBlock.ID = "RadCodeBlockHeadScripts"
        ' The render delegate replaces the code block's normal rendering, so the theme flags are
        ' read each time the page renders, not when the tree is built.
        codeBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf RenderRadCodeBlockHeadScripts))
        Return codeBlock
    End Function

    Private Sub RenderRadCodeBlockHeadScripts(writer As HtmlTextWriter, parameterContainer As Control)
        writer.Write(vbCrLf &
            "        <script type=""text/javascript"">" & vbCrLf &
            "            window.MobileEnabled = ")
        ' CStr of a Boolean gives "True" or "False", and ToLower turns it into a JavaScript
        ' literal; for example, a mobile request writes "window.MobileEnabled = true;".
        writer.Write(CStr(SolneZa.SDK.Web.Theme.IsMobile()).ToLower())
        writer.Write(";" & vbCrLf &
            "            window.MVCEnabled = ")
        writer.Write(CStr(SolneZa.SDK.Web.Theme.SelectedThemeIsMVC()).ToLower())
        writer.Write(";" & vbCrLf &
            "        </script>" & vbCrLf &
            "    ")
    End Sub

    <DebuggerNonUserCode>
    Private Function BuildHead1() As HtmlHead
        Dim head As New HtmlHead("head")
        Head1 = head
        head.ID = "Head1"
        Dim meta As HtmlMeta = BuildPageEnterMeta()
        Dim title As HtmlTitle
        Dim scriptLiteral As LiteralControl
        Dim codeBlock As RadCodeBlock
        Dim parser As IParserAccessor = head
        ' Children render in the order they are added: meta, title, ready script, then the flag
        ' code block.
        parser.AddParsedSubObject(meta)
        title = BuildTitle()
        parser.AddParsedSubObject(title)
        scriptLiteral = BuildHeadScriptLiteral()
        parser.AddParsedSubObject(scriptLiteral)
        codeBlock = BuildRadCodeBlockHeadScripts()
        parser.AddParsedSubObject(codeBlock)
        Return head
    End Function

    <DebuggerNonUserCode>
    Private Function BuildFormLeadingLiteral() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function BuildPlaceHolderDefaultLiteral() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function BuildContentPlaceHolderMain() As ContentPlaceHolder
        Dim placeHolder As New ContentPlaceHolder()
        ContentPlaceHolderMain = placeHolder
        placeHolder.ID = "ContentPlaceHolderMain"
        ' With no ContentTemplates, any template already set through the
        ' Template_ContentPlaceHolderMain property is kept.
        If Me.ContentTemplates IsNot Nothing Then
            _templateContentPlaceHolderMain = CType(Me.ContentTemplates("ContentPlaceHolderMain"), ITemplate)
        End If
        Dim literal As LiteralControl
        Dim parser As IParserAccessor
        ' A content page's template is instantiated inside the placeholder; otherwise the
        ' placeholder renders only a whitespace literal.
        If _templateContentPlaceHolderMain IsNot Nothing Then
            Me.InstantiateInContentPlaceHolder(placeHolder, _templateContentPlaceHolderMain)
        Else
            literal = BuildPlaceHolderDefaultLiteral()
            parser = placeHolder
            parser.AddParsedSubObject(literal)
        End If
        Return placeHolder
    End Function

    <DebuggerNonUserCode>
    Private Function BuildFormTrailingLiteral() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function BuildaspnetForm() As HtmlForm
        Dim form As New HtmlForm()
        aspnetForm = form
        form.ID = "aspnetForm"
        Dim leadingLiteral As LiteralControl = BuildFormLeadingLiteral()
        Dim placeHolder As ContentPlaceHolder
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = form
        ' The placeholder sits between two whitespace literals, which only shape the indentation
        ' of the rendered form.
        parser.AddParsedSubObject(leadingLiteral)
        placeHolder = BuildContentPlaceHolderMain()
        parser.AddParsedSubObject(placeHolder)
        trailingLiteral = BuildFormTrailingLiteral()
        parser.AddParsedSubObject(trailingLiteral)
        Return form
    End Function

    <DebuggerNonUserCode>
    Private Sub BuildControlTree(container As app_themes_code_mvc_dialog_master)
        Dim head As HtmlHead = BuildHead1()
        Dim form As HtmlForm
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(head)
        form = BuildaspnetForm()
        parser.AddParsedSubObject(form)
        ' Because the master itself has a render delegate, RenderMasterPage writes the outer
        ' markup, and the head and form render only where it calls them.
        container.SetRenderMethodDelegate(New RenderMethod(AddressOf RenderMasterPage))
    End Sub

    Private Sub RenderMasterPage(writer As HtmlTextWriter, parameterContainer As Control)
        writer.Write(vbCrLf &
            "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf &
            "<html xmlns=""http://www.w3.org/1999/xhtml"" class=""")
        ' Builds the html class list, with each token followed by a space. For example, a mobile,
        ' non-MVC request for module 3, page 12 gives "MobileEnabled Dialog_MVCDisabled 3_12 ".
        ' The casts throw InvalidCastException if the page does not derive from
        ' SolneZa.SDK.Web.UI.Page.
        writer.Write(CStr(IIf(SolneZa.SDK.Web.Theme.IsMobile(), "MobileEnabled ", "MobileDisabled ")) &
            CStr(IIf(SolneZa.SDK.Web.Theme.SelectedThemeIsMVC(), "Dialog_MVCEnabled ", "Dialog_MVCDisabled ")) &
            String.Format("{0}_{1} ", CType(Me.Page, SolneZa.SDK.Web.UI.Page).ModuleId, CType(Me.Page, SolneZa.SDK.Web.UI.Page).PageId))
        writer.Write(""">" & vbCrLf)
        ' Controls(0) is the head and Controls(1) is the form, because BuildControlTree adds them
        ' in that order; adding another control before them would shift both indexes.
        parameterContainer.Controls(0).RenderControl(writer)
        writer.Write(vbCrLf &
            "<body class=""DialogMainBody"">" & vbCrLf &
            "    ")
        parameterContainer.Controls(1).RenderControl(writer)
        writer.Write(vbCrLf &
            "</body>" & vbCrLf &
            "</html>")
    End Sub

    <DebuggerNonUserCode>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The base initialization runs first, then the tree is built, so the head and form exist
        ' before later page stages use them.
        BuildControlTree(Me)
    End Sub
End Class
End Namespace
