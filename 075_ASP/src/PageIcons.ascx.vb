' Builds this user control's fixed child tree when the framework initializes it: a hidden header
' div holding a skinned label, a toolbar wrapped in a plain div, an empty span for extra rows, and
' a hidden footer div. Each BuildControl function creates one control or literal piece of markup,
' stores controls in the matching member such as LabelHeader or DivHeader, and returns it. The
' caller then appends it to its parent through IParserAccessor. BuildControlTree fixes the
' rendering order, and FrameworkInitialize calls it once the base initialization has run.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_pageicons_ascx
    Inherits Web.Base.PageIcons

    Private Shared initialized As Boolean

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Gives the control its application-relative location, so that relative URLs inside it
        ' resolve against the .ascx folder.
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/PageIcons.ascx"
        If Not initialized Then
            initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' False means handlers named by convention, such as Page_Load, are not wired automatically and
    ''' must be attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' CType throws InvalidCastException if the running application object is not of this type.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function BuildControlHeaderStart() As LiteralControl
        Return New LiteralControl(vbCrLf & "<div class=""IconTitleLine"">")
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlLabelHeader() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelHeader = label
        ' SkinID is set before ApplyStyleSheetSkin, because the skin lookup uses it.
        label.SkinID = "IconHeaderLabel"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelHeader"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlHeaderEnd() As LiteralControl
        Return New LiteralControl("</div>" & vbCrLf)
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlDivHeader() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        DivHeader = div
        ' Written as a raw attribute, so the inline style is output exactly as given.
        DirectCast(div, IAttributeAccessor).SetAttribute("style", "margin-bottom:10px;")
        div.ID = "DivHeader"
        ' Until other code sets Visible to True, the header renders nothing, and its label is
        ' hidden with it.
        div.Visible = False
        Dim parser As IParserAccessor = div
        ' The literals and the label are added in this order, so the label's output falls between
        ' the opening and closing IconTitleLine div tags.
        parser.AddParsedSubObject(BuildControlHeaderStart())
        parser.AddParsedSubObject(BuildControlLabelHeader())
        parser.AddParsedSubObject(BuildControlHeaderEnd())
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlToolBarStart() As LiteralControl
        Return New LiteralControl(vbCrLf & "<div>")
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlRadToolBarPageIcons() As Telerik.Web.UI.RadToolBar
        Dim toolBar As New Telerik.Web.UI.RadToolBar()
        RadToolBarPageIcons = toolBar
        ' The theme skin is applied before Skin and the other properties are set, so the explicit
        ' values below override any that the stylesheet theme supplies.
        toolBar.ApplyStyleSheetSkin(Me.Page)
        toolBar.ID = "RadToolBarPageIcons"
        toolBar.Skin = "SolneZaPageIcons"
        ' With embedded skins off, the "SolneZaPageIcons" skin must come from the application's
        ' own stylesheets or the toolbar renders unstyled.
        toolBar.EnableEmbeddedSkins = False
        ' These are names of browser-side JavaScript functions, and they must exist on the
        ' rendered page when a button is clicked.
        toolBar.OnClientButtonClicked = "SolneZa.ToolBar.OnClientButtonClicked"
        toolBar.OnClientButtonClicking = "SolneZa.ToolBar.OnClientButtonClicking"
        Return toolBar
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlToolBarEnd() As LiteralControl
        Return New LiteralControl("</div>" & vbCrLf)
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlExtraRows() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        ' An empty span with an ID, used as a container that other code can fill with controls at
        ' run time.
        ExtraRows = span
        span.ID = "ExtraRows"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlExtraRowsEnd() As LiteralControl
        Return New LiteralControl(vbCrLf)
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlFooterContent() As LiteralControl
        Return New LiteralControl(vbCrLf)
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlDivFooter() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        DivFooter = div
        DirectCast(div, IAttributeAccessor).SetAttribute("style", "margin-bottom:10px;")
        div.ID = "DivFooter"
        ' Hidden like the header, so the footer and its line break stay out of the output unless
        ' shown.
        div.Visible = False
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(BuildControlFooterContent())
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Sub BuildControlTree(ByVal ctrl As interface_base_usercontrols_pageicons_ascx)
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(BuildControlDivHeader())
        parser.AddParsedSubObject(BuildControlToolBarStart())
        parser.AddParsedSubObject(BuildControlRadToolBarPageIcons())
        parser.AddParsedSubObject(BuildControlToolBarEnd())
        parser.AddParsedSubObject(BuildControlExtraRows())
        parser.AddParsedSubObject(BuildControlExtraRowsEnd())
        parser.AddParsedSubObject(BuildControlDivFooter())
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization runs first, and only then is the child tree built.
        MyBase.FrameworkInitialize()
        BuildControlTree(Me)
    End Sub
End Class
End Namespace
