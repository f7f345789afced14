' Builds a grid-column cell that shows Start, Restart and Stop command links and a Manage link,
' each made of a skinned image followed by a label. FrameworkInitialize calls __BuildControlTree,
' which creates the four children in a fixed order and installs __Render__control1 to write them
' out by position. On data binding, each command link takes the bound item's ServiceId as its
' CommandArgument. All three command links report clicks to LinkButtonClick, which can tell them
' apart by CommandName. The trace hooks are looked up once through reflection and do nothing when
' the helper type cannot be loaded.
Imports System.Web.UI

Namespace ASP
    ''' <summary>
    ''' Each builder stores the control it creates in its named member (ImageStart, LinkButtonStart
    ''' and so on), so other code in this class hierarchy can reach those controls after
    ''' FrameworkInitialize has run.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class interface_base_usercontrols_grid_gridcolumns_servicemanager_ascx
        Inherits Web.Base.ServiceManager

        ''' <summary>
        ''' Shared across every instance and set on the first construction; within this class it is
        ''' only written, never read.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' These shared fields are resolved once, when the type initializes, and hold Nothing when
        ''' the helper type or method is absent, which turns every later trace call into a no-op.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")
        Private Shared __PageInspector_BeginRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
        Private Shared __PageInspector_EndRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            ' Gives the control its application-relative location, which the control uses to
            ' resolve relative paths.
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/Grid/GridColumns/ServiceManager.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' The cast throws InvalidCastException if the context's profile is some other type; a
        ''' Nothing profile passes through as Nothing.
        ''' </summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False stops Page_Load-style methods from being wired by name, so this control
        ''' only reacts to events through explicit AddHandler calls such as the ones in the link
        ''' builders.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Like Profile, this is a direct cast and fails if the running application object is not
        ''' global_asax.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlImageStart() As SolneZa.SDK.Web.UI.Image
            Dim __ctrl As SolneZa.SDK.Web.UI.Image = New SolneZa.SDK.Web.UI.Image()
            ImageStart = __ctrl
            __ctrl.SkinID = "ImageStart"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "ImageStart"
            ' This passes the new control plus fixed arguments to the trace helper, and nothing
            ' happens when the helper was not found.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 410, 71, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Type.GetType is called with throwOnError False, so a missing assembly gives Nothing
        ''' instead of an exception. GetMethod also returns Nothing when no public method has that
        ''' name. This is why each caller checks for Nothing before invoking.
        ''' </summary>
        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
            Dim helperClass As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperClass IsNot Nothing Then
                Return helperClass.GetMethod(helperName)
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' Invoke with a Nothing target calls a static method, and the array elements become its
        ''' arguments in order.
        ''' </summary>
        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        ''' <summary>
        ''' Each call to this method is paired with a later __PageInspector_EndRenderTracing in the
        ''' render method, which marks off one segment of output.
        ''' </summary>
        Private Sub __PageInspector_BeginRenderTracing(ByVal parameters As Object())
            If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
                __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        Private Sub __PageInspector_EndRenderTracing(ByVal parameters As Object())
            If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
                __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelStart() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            LabelStart = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelStart"
            ' The script cancels the label's own click and stops it from bubbling, then calls the
            ' enclosing element's onclick directly. Clicking the label text therefore runs the
            ' same client handler as clicking the surrounding link.
            CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "event.cancel=true;event.returnValue=false;event.cancelBubble=true;this.parentNode.onclick();return false;")
            __ctrl.Text = "Start"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 482, 197, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLinkButtonStart() As SolneZa.SDK.Web.UI.LinkButton
            Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
            LinkButtonStart = __ctrl
            __ctrl.SkinID = "LinkButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LinkButtonStart"
            __ctrl.CommandName = "Start"
            __ctrl.DisableOnSubmit = False
            Dim __ctrl1 As SolneZa.SDK.Web.UI.Image = Me.__BuildControlImageStart()
            Dim __ctrl2 As SolneZa.SDK.Web.UI.Label
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            ' The image is added before the label, so it renders first inside the link.
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl2 = Me.__BuildControlLabelStart()
            __parser.AddParsedSubObject(__ctrl2)
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBindingLinkButtonStart
            ' Removing the handler before adding it means LinkButtonClick is subscribed at most
            ' once per control.
            RemoveHandler __ctrl.Click, AddressOf Me.LinkButtonClick
            AddHandler __ctrl.Click, AddressOf Me.LinkButtonClick
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 216, 487, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' This runs when the link is data-bound. Me.Eval reads "ServiceId" from the current data
        ''' item, so DataBind must happen inside a binding context such as a grid row. For example,
        ''' a row with ServiceId 42 gives CommandArgument "42", and a click then reaches
        ''' LinkButtonClick with command "Start" and argument "42".
        ''' </summary>
        Public Sub __DataBindingLinkButtonStart(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim dataBindingExpressionBuilderTarget As SolneZa.SDK.Web.UI.LinkButton = CType(sender, SolneZa.SDK.Web.UI.LinkButton)
            Dim Container As Control = dataBindingExpressionBuilderTarget.BindingContainer
            ' Convert.ToString turns a null data value into an empty string instead of throwing.
            dataBindingExpressionBuilderTarget.CommandArgument = System.Convert.ToString(Me.Eval("ServiceId"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlImageRestart() As SolneZa.SDK.Web.UI.Image
            Dim __ctrl As SolneZa.SDK.Web.UI.Image = New SolneZa.SDK.Web.UI.Image()
            ImageRestart = __ctrl
            __ctrl.SkinID = "ImageRestart"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "ImageRestart"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 902, 75, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelRestart() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            LabelRestart = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelRestart"
            CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "event.cancel=true;event.returnValue=false;event.cancelBubble=true;this.parentNode.onclick();return false;")
            __ctrl.Text = "Restart"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 978, 201, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLinkButtonRestart() As SolneZa.SDK.Web.UI.LinkButton
            Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
            LinkButtonRestart = __ctrl
            __ctrl.SkinID = "LinkButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LinkButtonRestart"
            __ctrl.CommandName = "Restart"
            __ctrl.DisableOnSubmit = False
            Dim __ctrl1 As SolneZa.SDK.Web.UI.Image = Me.__BuildControlImageRestart()
            Dim __ctrl2 As SolneZa.SDK.Web.UI.Label
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl2 = Me.__BuildControlLabelRestart()
            __parser.AddParsedSubObject(__ctrl2)
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBindingLinkButtonRestart
            RemoveHandler __ctrl.Click, AddressOf Me.LinkButtonClick
            AddHandler __ctrl.Click, AddressOf Me.LinkButtonClick
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 705, 498, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Works like the Start binding handler: it copies the row's ServiceId, converted with the
        ''' current culture, into the Restart link's CommandArgument.
        ''' </summary>
        Public Sub __DataBindingLinkButtonRestart(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim dataBindingExpressionBuilderTarget As SolneZa.SDK.Web.UI.LinkButton = CType(sender, SolneZa.SDK.Web.UI.LinkButton)
            Dim Container As Control = dataBindingExpressionBuilderTarget.BindingContainer
            dataBindingExpressionBuilderTarget.CommandArgument = System.Convert.ToString(Me.Eval("ServiceId"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlImageStop() As SolneZa.SDK.Web.UI.Image
            Dim __ctrl As SolneZa.SDK.Web.UI.Image = New SolneZa.SDK.Web.UI.Image()
            ImageStop = __ctrl
            __ctrl.SkinID = "ImageStop"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "ImageStop"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1399, 69, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelStop() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            LabelStop = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelStop"
            CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "event.cancel=true;event.returnValue=false;event.cancelBubble=true;this.parentNode.onclick();return false;")
            __ctrl.Text = "Stop"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1469, 196, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLinkButtonStop() As SolneZa.SDK.Web.UI.LinkButton
            Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
            LinkButtonStop = __ctrl
            __ctrl.SkinID = "LinkButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LinkButtonStop"
            __ctrl.CommandName = "Stop"
            __ctrl.DisableOnSubmit = False
            Dim __ctrl1 As SolneZa.SDK.Web.UI.Image = Me.__BuildControlImageStop()
            Dim __ctrl2 As SolneZa.SDK.Web.UI.Label
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl2 = Me.__BuildControlLabelStop()
            __parser.AddParsedSubObject(__ctrl2)
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBindingLinkButtonStop
            RemoveHandler __ctrl.Click, AddressOf Me.LinkButtonClick
            AddHandler __ctrl.Click, AddressOf Me.LinkButtonClick
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1205, 484, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Sets the Stop link's CommandArgument to the bound ServiceId, in the same way as the
        ''' Start and Restart handlers.
        ''' </summary>
        Public Sub __DataBindingLinkButtonStop(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim dataBindingExpressionBuilderTarget As SolneZa.SDK.Web.UI.LinkButton = CType(sender, SolneZa.SDK.Web.UI.LinkButton)
            Dim Container As Control = dataBindingExpressionBuilderTarget.BindingContainer
            dataBindingExpressionBuilderTarget.CommandArgument = System.Convert.ToString(Me.Eval("ServiceId"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlImageManage() As SolneZa.SDK.Web.UI.Image
            Dim __ctrl As SolneZa.SDK.Web.UI.Image = New SolneZa.SDK.Web.UI.Image()
            ImageManage = __ctrl
            __ctrl.SkinID = "ImageManage"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "ImageManage"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1794, 73, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelManage() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            LabelManage = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelManage"
            __ctrl.Text = "Manage"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1868, 83, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlHyperLinkManage() As SolneZa.SDK.Web.UI.HyperLink
            Dim __ctrl As SolneZa.SDK.Web.UI.HyperLink = New SolneZa.SDK.Web.UI.HyperLink()
            HyperLinkManage = __ctrl
            __ctrl.SkinID = "HyperLinkCommand"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "HyperLinkManage"
            __ctrl.NavigateUrl = "#"
            Dim __ctrl1 As SolneZa.SDK.Web.UI.Image = Me.__BuildControlImageManage()
            Dim __ctrl2 As SolneZa.SDK.Web.UI.Label
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl2 = Me.__BuildControlLabelManage()
            __parser.AddParsedSubObject(__ctrl2)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1691, 283, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_grid_gridcolumns_servicemanager_ascx)
            Dim __ctrl1 As SolneZa.SDK.Web.UI.LinkButton = Me.__BuildControlLinkButtonStart()
            Dim __ctrl2, __ctrl3 As SolneZa.SDK.Web.UI.LinkButton
            Dim __ctrl4 As SolneZa.SDK.Web.UI.HyperLink
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl2 = Me.__BuildControlLinkButtonRestart()
            __parser.AddParsedSubObject(__ctrl2)
            __ctrl3 = Me.__BuildControlLinkButtonStop()
            __parser.AddParsedSubObject(__ctrl3)
            __ctrl4 = Me.__BuildControlHyperLinkManage()
            __parser.AddParsedSubObject(__ctrl4)
            ' Replaces the default rendering of child controls, so only __Render__control1 decides
            ' what markup is written and in what order.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control1))
        End Sub

        ''' <summary>
        ''' When Theme.IsMobile() is true, the four links are wrapped in a no-wrap span so they stay
        ''' on one line. Otherwise they are written with only line breaks between them. The opening
        ''' tag and the closing tag each depend on a separate IsMobile check.
        ''' </summary>
        Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/Grid/GridColumns/ServiceManager.ascx", 125, 40, False})
            If SolneZa.SDK.Web.Theme.IsMobile() Then
                ' Inside the mobile branch, the open trace segment is closed and a new one begun,
                ' so the End call after End If still has a matching Begin.
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/Grid/GridColumns/ServiceManager.ascx", 165, 38, True})
                __w.Write(vbCrLf & "<span style=""white-space: nowrap"">" & vbCrLf)
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/Grid/GridColumns/ServiceManager.ascx", 203, 11, False})
            End If
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            ' On a mobile theme the output is a line break and the opening span, then Start, a
            ' line break, Restart, a line break, Stop, a line break, Manage and a line break, then
            ' the closing span. On other themes the same sequence is written without the span
            ' lines.
            parameterContainer.Controls(0).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/Grid/GridColumns/ServiceManager.ascx", 703, 2, True})
            __w.Write(vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(1).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/Grid/GridColumns/ServiceManager.ascx", 1203, 2, True})
            __w.Write(vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(2).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/Grid/GridColumns/ServiceManager.ascx", 1689, 2, True})
            __w.Write(vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(3).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/Grid/GridColumns/ServiceManager.ascx", 1974, 2, True})
            __w.Write(vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/Grid/GridColumns/ServiceManager.ascx", 1976, 40, False})
            ' This is the second IsMobile check. It must give the same answer as the first one for
            ' the span tags to come out matched.
            If SolneZa.SDK.Web.Theme.IsMobile() Then
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/Grid/GridColumns/ServiceManager.ascx", 2016, 11, True})
                __w.Write(vbCrLf & "</span>" & vbCrLf)
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/Grid/GridColumns/ServiceManager.ascx", 2027, 11, False})
            End If
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
