Option Strict On
Option Explicit On


Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class interface_base_kendostyles_aspx
    Inherits Global.KendoStyles
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.SessionState.IReadOnlySessionState

    Private Shared __initialized As Boolean

    Private Shared __fileDependencies As Object

    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = interface_base_kendostyles_aspx.__PageInspector_LoadHelper("SetTraceData")

    Private Shared __PageInspector_BeginRenderTracingMethod As System.Reflection.MethodInfo = interface_base_kendostyles_aspx.__PageInspector_LoadHelper("BeginRenderTracing")

    Private Shared __PageInspector_EndRenderTracingMethod As System.Reflection.MethodInfo = interface_base_kendostyles_aspx.__PageInspector_LoadHelper("EndRenderTracing")

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/KendoStyles.aspx"
        If Not interface_base_kendostyles_aspx.__initialized Then
            Dim dependencies() As String = New String(0) {}
            dependencies(0) = "~/Interface/Base/KendoStyles.aspx"
            interface_base_kendostyles_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            interface_base_kendostyles_aspx.__initialized = True
        End If
        Me.Server.ScriptTimeout = 30000000
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 106, 68, True})
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        Dim method As System.Reflection.MethodInfo
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            method = helperType.GetMethod(helperName)
        Else
            method = Nothing
        End If
        Return method
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If interface_base_kendostyles_aspx.__PageInspector_SetTraceDataMethod IsNot Nothing Then
            interface_base_kendostyles_aspx.__PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    Private Sub __PageInspector_BeginRenderTracing(ByVal parameters As Object())
        If interface_base_kendostyles_aspx.__PageInspector_BeginRenderTracingMethod IsNot Nothing Then
            interface_base_kendostyles_aspx.__PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    Private Sub __PageInspector_EndRenderTracing(ByVal parameters As Object())
        If interface_base_kendostyles_aspx.__PageInspector_EndRenderTracingMethod IsNot Nothing Then
            interface_base_kendostyles_aspx.__PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As System.Web.UI.HtmlControls.HtmlHead
        Dim head As System.Web.UI.HtmlControls.HtmlHead = New System.Web.UI.HtmlControls.HtmlHead("head")
        head.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__Render__control3))
        Me.__PageInspector_SetTraceData(New Object() {head, Nothing, 174, 21, False})
        Return head
    End Function

    Private Sub __Render__control3(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/KendoStyles.aspx", 195, 18, True})
        __w.Write(vbCrLf & "    <base href=""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/KendoStyles.aspx", 213, 100, False})
        __w.Write(System.Web.HttpUtility.HtmlEncode(Me.ResolveClientUrl("~/") + String.Format("../Content/kendo/{0}/", Me.Request.QueryString("ver"))))
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/KendoStyles.aspx", 313, 20, True})
        __w.Write(""">" & vbCrLf & "    <link href=""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/KendoStyles.aspx", 333, 127, False})
        __w.Write(System.Web.HttpUtility.HtmlEncode(Me.ResolveClientUrl("~/") + String.Format("../Content/kendo/{0}/{1}", Me.Request.QueryString("ver"), "kendo.common.min.css")))
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/KendoStyles.aspx", 460, 55, True})
        __w.Write(""" rel=""stylesheet"" type=""text/css"" />" & vbCrLf & "    <link href=""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/KendoStyles.aspx", 515, 131, False})
        __w.Write(System.Web.HttpUtility.HtmlEncode(Me.ResolveClientUrl("~/") + String.Format("../Content/kendo/{0}/{1}", Me.Request.QueryString("ver"), Me.Request.QueryString("css"))))
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/KendoStyles.aspx", 646, 56, True})
        __w.Write(""" rel=""stylesheet"" type=""text/css"" />" & vbCrLf & "    <script src=""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/KendoStyles.aspx", 702, 53, False})
        __w.Write(Me.ResolveClientUrl("~/") + "../bundles/jquery")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/KendoStyles.aspx", 755, 30, True})
        __w.Write("""></script>" & vbCrLf & "    <script src=""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/KendoStyles.aspx", 785, 116, False})
        __w.Write(System.Web.HttpUtility.HtmlEncode(Me.ResolveClientUrl("~/") + String.Format("../Scripts/kendo/{0}/kendo.all.min.js", Me.Request.QueryString("ver"))))
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/KendoStyles.aspx", 901, 13, True})
        __w.Write("""></script>" & vbCrLf)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/KendoStyles.aspx", 914, 7, False})
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
        Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf &
            "<body class=""k-content"" id=""body1"">" & vbCrLf &
            "    <div id=""button1"" class=""k-button k-primary"" style=""width:200px;height:200px;"">Text color</div>" & vbCrLf &
            "    <div id=""button2"" class=""k-button"" style=""width:200px;height:200px;"">Text color</div>" & vbCrLf &
            "<div class=""k-calendar"">" & vbCrLf &
            "    <div class=""k-footer"">" & vbCrLf &
            "        <a id=""link1"" href=""https://www.product.example"" class=""k-link k-link k-calendar k-footer k-nav-today"">hyperlink</a>" & vbCrLf &
            "    </div>" & vbCrLf &
            "</div>" & vbCrLf &
            vbCrLf &
            "<ul id=""menu"">" & vbCrLf &
            "    <li id=""menu1"">" & vbCrLf &
            "        <span id=""menutext1"">Products</span>" & vbCrLf &
            "        <ul>" & vbCrLf &
            "            <li>" & vbCrLf &
            "                Furniture" & vbCrLf &
            "                <ul>" & vbCrLf &
            "                    <li>Tables & Chairs</li>" & vbCrLf &
            "                    <li>Sofas</li>" & vbCrLf &
            "                    <li>Occasional Furniture</li>" & vbCrLf &
            "                    <li>Children's Furniture</li>" & vbCrLf &
            "                    <li>Beds</li>" & vbCrLf &
            "                </ul>" & vbCrLf &
            "            </li>" & vbCrLf &
            "        </ul>" & vbCrLf &
            "    </li>" & vbCrLf &
            "    <li id=""menu2"">" & vbCrLf &
            "        <span id=""menutext2"">Products</span>" & vbCrLf &
            "        <ul>" & vbCrLf &
            "            <li>" & vbCrLf &
            "                Furniture" & vbCrLf &
            "                <ul>" & vbCrLf &
            "                    <li>Tables & Chairs</li>" & vbCrLf &
            "                    <li>Sofas</li>" & vbCrLf &
            "                    <li>Occasional Furniture</li>" & vbCrLf &
            "                    <li>Children's Furniture</li>" & vbCrLf &
            "                    <li>Beds</li>" & vbCrLf &
            "                </ul>" & vbCrLf &
            "            </li>" & vbCrLf &
            "        </ul>" & vbCrLf &
            "    </li>" & vbCrLf &
            "</ul>" & vbCrLf &
            vbCrLf &
            "<div id=""tabstrip"">" & vbCrLf &
            "    <ul id=""tab0"">" & vbCrLf &
            "        <li class=""k-state-active"" id=""tab1"">" & vbCrLf &
            "            Paris" & vbCrLf &
            "        </li>" & vbCrLf &
            "        <li id=""tab2"">" & vbCrLf &
            "            New York" & vbCrLf &
            "        </li>" & vbCrLf &
            "        <li>" & vbCrLf &
            "            London" & vbCrLf &
            "        </li>" & vbCrLf &
            "        <li>" & vbCrLf &
            "            Moscow" & vbCrLf &
            "        </li>" & vbCrLf &
            "    </ul>" & vbCrLf &
            "    <div>" & vbCrLf &
            "        <span class=""rainy"">&nbsp;</span>" & vbCrLf &
            "        <div class=""weather"">" & vbCrLf &
            "            <h2>17<span>&ordm;C</span></h2>" & vbCrLf &
            "            <p>Rainy weather in Paris.</p>" & vbCrLf &
            "        </div>" & vbCrLf &
            "    </div>" & vbCrLf &
            "    <div>" & vbCrLf &
            "        <span class=""sunny"">&nbsp;</span>" & vbCrLf &
            "        <div class=""weather"">" & vbCrLf &
            "            <h2>29<span>&ordm;C</span></h2>" & vbCrLf &
            "            <p>Sunny weather in New York.</p>" & vbCrLf &
            "        </div>" & vbCrLf &
            "    </div>" & vbCrLf &
            "    <div>" & vbCrLf &
            "        <span class=""sunny"">&nbsp;</span>" & vbCrLf &
            "        <div class=""weather"">" & vbCrLf &
            "            <h2>21<span>&ordm;C</span></h2>" & vbCrLf &
            "            <p>Sunny weather in London.</p>" & vbCrLf &
            "        </div>" & vbCrLf &
            "    </div>" & vbCrLf &
            "    <div>" & vbCrLf &
            "        <span class=""cloudy"">&nbsp;</span>" & vbCrLf &
            "        <div class=""weather"">" & vbCrLf &
            "            <h2>16<span>&ordm;C</span></h2>" & vbCrLf &
            "            <p>Cloudy weather in Moscow.</p>" & vbCrLf &
            "        </div>" & vbCrLf &
            "    </div>" & vbCrLf &
            "</div>" & vbCrLf &
            vbCrLf &
            "<div>" & vbCrLf &
            "    <div id=""info1"" class=""k-widget k-notification k-notification-info _6e0c1bf5-20d1-41ce-a2de-d2a5771e98cd"" data-role=""alert"" style=""display: block; opacity: 1;"">" & vbCrLf &
            "        <div class=""k-notification-wrap""><span class=""k-icon k-i-info"" title=""info""></span>" & vbCrLf &
            "            <div class=""k-notification-content"">information</div>" & vbCrLf &
            "            <span class=""k-icon k-i-close"" title=""Hide""></span></div>" & vbCrLf &
            "    </div>" & vbCrLf &
            "    <div id=""success1"" class=""k-widget k-notification k-notification-success _6e0c1bf5-20d1-41ce-a2de-d2a5771e98cd"" data-role=""alert"" style=""display: block; opacity: 1;"">" & vbCrLf &
            "        <div class=""k-notification-wrap""><span class=""k-icon k-i-success"" title=""success""></span>" & vbCrLf &
            "            <div class=""k-notification-content"">success</div>" & vbCrLf &
            "            <span class=""k-icon k-i-close"" title=""Hide""></span></div>" & vbCrLf &
            "    </div>" & vbCrLf &
            "    <div id=""warning1"" class=""k-widget k-notification k-notification-warning _6e0c1bf5-20d1-41ce-a2de-d2a5771e98cd"" data-role=""alert"" style=""display: block; opacity: 1;"">" & vbCrLf &
            "        <div class=""k-notification-wrap""><span class=""k-icon k-i-warning"" title=""warning""></span>" & vbCrLf &
            "            <div class=""k-notification-content"">warning</div>" & vbCrLf &
            "            <span class=""k-icon k-i-close"" title=""Hide""></span></div>" & vbCrLf &
            "    </div>" & vbCrLf &
            "    <div id=""error1"" class=""k-widget k-notification k-notification-error _6e0c1bf5-20d1-41ce-a2de-d2a5771e98cd"" data-role=""alert"" style=""display: block; opacity: 1;"">" & vbCrLf &
            "        <div class=""k-notification-wrap""><span class=""k-icon k-i-error"" title=""error""></span>" & vbCrLf &
            "            <div class=""k-notification-content"">error</div>" & vbCrLf &
            "            <span class=""k-icon k-i-close"" title=""Hide""></span></div>" & vbCrLf &
            "    </div>" & vbCrLf &
            "</div>" & vbCrLf &
            vbCrLf &
            "<div id=""toolbar""></div>" & vbCrLf &
            vbCrLf &
            "    <div id=""windowContainer"" style=""position: relative; height: 300px;"">" & vbCrLf &
            "        <div class=""k-widget k-window"" id=""window1"" data-role=""draggable"" style=""visibility: visible; display: flex; padding-top: 45px; min-width: 90px; min-height: 50px; height: 295px; top: 0px; left: 0px; z-index: 10004;"">" & vbCrLf &
            "            <div class=""k-window-titlebar"" id=""title1"" style=""margin-top: -45px;"">" & vbCrLf &
            "                <span class=""k-window-title"" id=""titletext1"">About Alvar Aalto</span><div class=""k-window-actions""><a role=""button"" href=""#"" class=""k-button k-flat k-button-icon k-window-action"" aria-label=""window-Minimize""><span class=""k-icon k-i-window-minimize""></span></a><a role=""button"" href=""#"" class=""k-button k-flat k-button-icon k-window-action"" aria-label=""window-Maximize""><span class=""k-icon k-i-window-maximize""></span></a><a role=""button"" href=""#"" class=""k-button k-flat k-button-icon k-window-action"" aria-label=""Close""><span class=""k-icon k-i-close""></span></a></div>" & vbCrLf &
            "            </div>" & vbCrLf &
            "            <div data-role=""window"" class=""k-window-content"" tabindex=""0"">" & vbCrLf &
            "                <div class=""armchair"">Artek Alvar Aalto - Armchair 402</div>" & vbCrLf &
            "                <p id=""windowcontent1"">Alvar Aalto is one of the greatest names in modern architecture and design. Glassblowers at the iittala factory still meticulously handcraft the legendary vases that are variations on one theme, fluid organic shapes that let the end user decide the use. Interpretations of the shape in new colors and materials add to the growing Alvar Aalto Collection that remains true to his original design.</p>" & vbCrLf &
            "                <p>Born Hugo Alvar Henrik Aalto (February 3, 1898 - May 11, 1976) in Kuortane, Finland, was noted for his humanistic approach to modernism. He studied architecture at the Helsinki University of Technology from 1916 to 1921. In 1924 he married architect Aino Marsio.</p>" & vbCrLf &
            "                <p>Alvar Aalto was one of the first and most influential architects of the Scandinavian modern movement, and a member of the Congres Internationaux d'Architecture Moderne. Major architectural works include the Finlandia Hall in Helsinki, Finland, and the campus of Helsinki University of Technology.</p>" & vbCrLf &
            "            </div>" & vbCrLf &
            "            <div class=""k-resize-handle k-resize-n""></div>" & vbCrLf &
            "            <div class=""k-resize-handle k-resize-e""></div>" & vbCrLf &
            "            <div class=""k-resize-handle k-resize-s""></div>" & vbCrLf &
            "            <div class=""k-resize-handle k-resize-w""></div>" & vbCrLf &
            "            <div class=""k-resize-handle k-resize-se""></div>" & vbCrLf &
            "            <div class=""k-resize-handle k-resize-sw""></div>" & vbCrLf &
            "            <div class=""k-resize-handle k-resize-ne""></div>" & vbCrLf &
            "            <div class=""k-resize-handle k-resize-nw""></div>" & vbCrLf &
            "        </div>" & vbCrLf &
            "    </div>" & vbCrLf &
            vbCrLf &
            "<div data-role=""grid"" class=""k-grid k-widget k-grid-display-block"" style=""height: 350px;"">" & vbCrLf &
            "    <div class=""k-grid-header"" style=""padding-right: 17px;"" id=""gridhead1"">" & vbCrLf &
            "        <div class=""k-grid-header-wrap k-auto-scrollable"">" & vbCrLf &
            "            <table role=""grid"">" & vbCrLf &
            "                <colgroup>" & vbCrLf &
            "                    <col>" & vbCrLf &
            "                </colgroup>" & vbCrLf &
            "                <thead role=""rowgroup"">" & vbCrLf &
            "                    <tr role=""row"">" & vbCrLf &
            "                        <th id=""colhead1"" scope=""col"" role=""columnheader"" data-field=""ProductName"" aria-haspopup=""true"" rowspan=""1"" data-index=""0"" id=""06ba96c9-b2f8-4cb3-9cfc-415e523ce243"" class=""k-header k-with-icon k-filterable"" data-role=""columnsorter""><a class=""k-grid-filter"" href=""#"" title=""Filter"" aria-label=""Filter"" tabindex=""-1""><span class=""k-icon k-i-filter""></span></a><a class=""k-link"" id=""coltext1"" href=""#"">ProductName</a></th>" & vbCrLf &
            "                    </tr>" & vbCrLf &
            "                </thead>" & vbCrLf &
            "            </table>" & vbCrLf &
            "        </div>" & vbCrLf &
            "    </div>" & vbCrLf &
            "    <div class=""k-grid-content k-auto-scrollable"" style=""height: 264px;"" id=""gridcontent1"">" & vbCrLf &
            "        <table role=""grid"" data-role=""selectable"" class=""k-selectable"" aria-multiselectable=""true"" style=""height: auto;"">" & vbCrLf &
            "            <colgroup>" & vbCrLf &
            "                <col>" & vbCrLf &
            "            </colgroup>" & vbCrLf &
            "            <tbody role=""rowgroup"">" & vbCrLf &
            "                <tr role=""row"" id=""row1"">" & vbCrLf &
            "                    <td data-field=""ProductName"" class="""" role=""gridcell"">Chai</td>" & vbCrLf &
            "                </tr>" & vbCrLf &
            "                <tr class=""k-alt"" role=""row"" id=""altrow1"">" & vbCrLf &
            "                    <td data-field=""ProductName"" class="""" role=""gridcell"">Chang</td>" & vbCrLf &
            "                </tr>" & vbCrLf &
            "            </tbody>" & vbCrLf &
            "        </table>" & vbCrLf &
            "    </div>" & vbCrLf &
            "    <div id=""footer1"" class=""k-pager-wrap k-grid-pager k-widget k-floatwrap"" data-role=""pager""><a href=""#"" aria-label=""Go to the first page"" title=""Go to the first page"" class=""k-link k-pager-nav k-pager-first k-state-disabled"" data-page=""1"" tabindex=""-1""><span class=""k-icon k-i-arrow-end-left""></span></a><a href=""#"" aria-label=""Go to the previous page"" title=""Go to the previous page"" class=""k-link k-pager-nav  k-state-disabled"" data-page=""1"" tabindex=""-1""><span class=""k-icon k-i-arrow-60-left""></span></a><span class=""k-pager-input k-label"">Page<input class=""k-textbox"" aria-label=""1"">of 4</span><a href=""#"" aria-label=""Go to the next page"" title=""Go to the next page"" class=""k-link k-pager-nav"" data-page=""2"" tabindex=""-1""><span class=""k-icon k-i-arrow-60-right""></span></a><a href=""#"" aria-label=""Go to the last page"" title=""Go to the last page"" class=""k-link k-pager-nav k-pager-last"" data-page=""4"" tabindex=""-1""><span class=""k-icon k-i-arrow-end-right""></span></a><span class=""k-pager-info k-label"">1 - 20 of 77 items</span></div>" & vbCrLf &
            "</div>" & vbCrLf &
            vbCrLf &
            "<div data-role=""pivotgrid"" class=""k-widget k-pivot"" style=""height: 350px;"">" & vbCrLf &
            "    <table class=""k-pivot-layout"">" & vbCrLf &
            "        <tbody>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td id=""grouppanel1"">" & vbCrLf &
            "                    <div class=""k-pivot-rowheaders"" style=""width: 176px;"">" & vbCrLf &
            "                        <div class=""k-pivot-toolbar k-header k-settings-measures k-pivot-setting"" data-role=""pivotsettingtarget"" style=""height: 32px;""><span tabindex=""0"" class=""k-button"" data-name=""Sum"">Sum<span class=""k-field-actions""><span class=""k-icon k-i-close k-setting-delete""></span></span></span></div>" & vbCrLf &
            "                        <div class=""k-pivot-toolbar k-header k-settings-rows k-pivot-setting"" data-role=""pivotsettingtarget"" style=""height: 94px;""><span tabindex=""0"" class=""k-button"" data-name=""Discontinued"">Discontinued<span class=""k-field-actions""><span class=""k-icon k-i-more-vertical k-setting-fieldmenu""></span><span class=""k-icon k-i-close k-setting-delete""></span></span></span></div>" & vbCrLf &
            "                        <div class=""k-grid k-widget k-alt"" style=""height: 171px;"">" & vbCrLf &
            "                            <table>" & vbCrLf &
            "                                <colgroup>" & vbCrLf &
            "                                    <col>" & vbCrLf &
            "                                    <col>" & vbCrLf &
            "                                </colgroup>" & vbCrLf &
            "                                <tbody>" & vbCrLf &
            "                                    <tr>" & vbCrLf &
            "                                        <td class=""k-first"" rowspan=""2""><span class=""k-icon k-i-collapse"" data-path=""[&quot;Discontinued&quot;]""></span><span>Discontinued</span></td>" & vbCrLf &
            "                                        <td class=""""><span>false</span></td>" & vbCrLf &
            "                                    </tr>" & vbCrLf &
            "                                    <tr>" & vbCrLf &
            "                                        <td class=""""><span>true</span></td>" & vbCrLf &
            "                                    </tr>" & vbCrLf &
            "                                    <tr>" & vbCrLf &
            "                                        <td class=""k-grid-footer k-first"" colspan=""2""><span>Discontinued</span></td>" & vbCrLf &
            "                                    </tr>" & vbCrLf &
            "                                </tbody>" & vbCrLf &
            "                            </table>" & vbCrLf &
            "                        </div>" & vbCrLf &
            "                    </div>" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    <div class=""k-pivot-table k-state-default"">" & vbCrLf &
            "                        <div class=""k-pivot-toolbar k-header k-settings-columns k-pivot-setting"" data-role=""pivotsettingtarget"" style=""height: 32px;""><span tabindex=""0"" class=""k-button"" data-name=""CategoryName"">CategoryName<span class=""k-field-actions""><span class=""k-icon k-i-more-vertical k-setting-fieldmenu""></span><span class=""k-icon k-i-close k-setting-delete""></span></span></span><span tabindex=""0"" class=""k-button"" data-name=""ProductName"">ProductName<span class=""k-field-actions""><span class=""k-icon k-i-more-vertical k-setting-fieldmenu""></span><span class=""k-icon k-i-close k-setting-delete""></span></span></span></div>" & vbCrLf &
            "                        <div class=""k-grid k-widget"">" & vbCrLf &
            "                            <div class=""k-grid-header"" style=""padding-right: 17px;"">" & vbCrLf &
            "                                <div class=""k-grid-header-wrap"" style=""height: 110px;"">" & vbCrLf &
            "                                    <table style=""width: 188%;"">" & vbCrLf &
            "                                        <colgroup>" & vbCrLf &
            "                                            <col>" & vbCrLf &
            "                                            <col>" & vbCrLf &
            "                                            <col>" & vbCrLf &
            "                                            <col>" & vbCrLf &
            "                                            <col>" & vbCrLf &
            "                                            <col>" & vbCrLf &
            "                                            <col>" & vbCrLf &
            "                                            <col>" & vbCrLf &
            "                                            <col>" & vbCrLf &
            "                                        </colgroup>" & vbCrLf &
            "                                        <tbody>" & vbCrLf &
            "                                            <tr>" & vbCrLf &
            "                                                <th class=""k-header"" colspan=""8""><span class=""k-icon k-i-collapse"" data-path=""[&quot;CategoryName&quot;]""></span><span>All Categories</span></th>" & vbCrLf &
            "                                                <th class=""k-header k-alt"" colspan=""1"" rowspan=""2""><span>All Categories</span></th>" & vbCrLf &
            "                                            </tr>" & vbCrLf &
            "                                            <tr>" & vbCrLf &
            "                                                <th class=""k-header""><span>Beverages</span></th>" & vbCrLf &
            "                                                <th class=""k-header""><span>Condiments</span></th>" & vbCrLf &
            "                                                <th class=""k-header""><span>Produce</span></th>" & vbCrLf &
            "                                                <th class=""k-header""><span>Meat/Poultry</span></th>" & vbCrLf &
            "                                                <th class=""k-header""><span>Seafood</span></th>" & vbCrLf &
            "                                                <th class=""k-header""><span>Dairy Products</span></th>" & vbCrLf &
            "                                                <th class=""k-header""><span>Confections</span></th>" & vbCrLf &
            "                                                <th class=""k-header""><span>Grains/Cereals</span></th>" & vbCrLf &
            "                                            </tr>" & vbCrLf &
            "                                            <tr>" & vbCrLf &
            "                                                <th class=""k-header""><span class=""k-icon k-i-expand"" data-path=""[&quot;CategoryName&amp;Beverages&quot;,&quot;ProductName&quot;]""></span><span>All Products</span></th>" & vbCrLf &
            "                                                <th class=""k-header""><span class=""k-icon k-i-expand"" data-path=""[&quot;CategoryName&amp;Condiments&quot;,&quot;ProductName&quot;]""></span><span>All Products</span></th>" & vbCrLf &
            "                                                <th class=""k-header""><span class=""k-icon k-i-expand"" data-path=""[&quot;CategoryName&amp;Produce&quot;,&quot;ProductName&quot;]""></span><span>All Products</span></th>" & vbCrLf &
            "                                                <th class=""k-header""><span class=""k-icon k-i-expand"" data-path=""[&quot;CategoryName&amp;Meat/Poultry&quot;,&quot;ProductName&quot;]""></span><span>All Products</span></th>" & vbCrLf &
            "                                                <th class=""k-header""><span class=""k-icon k-i-expand"" data-path=""[&quot;CategoryName&amp;Seafood&quot;,&quot;ProductName&quot;]""></span><span>All Products</span></th>" & vbCrLf &
            "                                                <th class=""k-header""><span class=""k-icon k-i-expand"" data-path=""[&quot;CategoryName&amp;Dairy Products&quot;,&quot;ProductName&quot;]""></span><span>All Products</span></th>" & vbCrLf &
            "                                                <th class=""k-header""><span class=""k-icon k-i-expand"" data-path=""[&quot;CategoryName&amp;Confections&quot;,&quot;ProductName&quot;]""></span><span>All Products</span></th>" & vbCrLf &
            "                                                <th class=""k-header""><span class=""k-icon k-i-expand"" data-path=""[&quot;CategoryName&amp;Grains/Cereals&quot;,&quot;ProductName&quot;]""></span><span>All Products</span></th>" & vbCrLf &
            "                                                <th class=""k-header""><span class=""k-icon k-i-expand"" data-path=""[&quot;CategoryName&quot;,&quot;ProductName&quot;]""></span><span>All Products</span></th>" & vbCrLf &
            "                                            </tr>" & vbCrLf &
            "                                        </tbody>" & vbCrLf &
            "                                    </table>" & vbCrLf &
            "                                </div>" & vbCrLf &
            "                            </div>" & vbCrLf &
            "                            <div class=""k-grid-content"" style=""height: 188px;"">" & vbCrLf &
            "                                <table style=""width: 188%;"">" & vbCrLf &
            "                                    <colgroup>" & vbCrLf &
            "                                        <col>" & vbCrLf &
            "                                        <col>" & vbCrLf &
            "                                        <col>" & vbCrLf &
            "                                        <col>" & vbCrLf &
            "                                        <col>" & vbCrLf &
            "                                        <col>" & vbCrLf &
            "                                        <col>" & vbCrLf &
            "                                        <col>" & vbCrLf &
            "                                        <col>" & vbCrLf &
            "                                    </colgroup>" & vbCrLf &
            "                                    <tbody>" & vbCrLf &
            "                                        <tr>" & vbCrLf &
            "                                            <td>$451.25</td>" & vbCrLf &
            "                                            <td>$255.40</td>" & vbCrLf &
            "                                            <td>$116.25</td>" & vbCrLf &
            "                                            <td>$31.45</td>" & vbCrLf &
            "                                            <td>$248.19</td>" & vbCrLf &
            "                                            <td>$287.30</td>" & vbCrLf &
            "                                            <td>$327.08</td>" & vbCrLf &
            "                                            <td>$127.75</td>" & vbCrLf &
            "                                            <td class=""k-alt"">$1,844.67</td>" & vbCrLf &
            "                                        </tr>" & vbCrLf &
            "                                        <tr>" & vbCrLf &
            "                                            <td>$4.50</td>" & vbCrLf &
            "                                            <td>$21.35</td>" & vbCrLf &
            "                                            <td>$45.60</td>" & vbCrLf &
            "                                            <td>$292.59</td>" & vbCrLf &
            "                                            <td>&nbsp;</td>" & vbCrLf &
            "                                            <td>&nbsp;</td>" & vbCrLf &
            "                                            <td>&nbsp;</td>" & vbCrLf &
            "                                            <td>$14.00</td>" & vbCrLf &
            "                                            <td class=""k-alt"">$378.04</td>" & vbCrLf &
            "                                        </tr>" & vbCrLf &
            "                                        <tr class=""k-grid-footer"">" & vbCrLf &
            "                                            <td>$455.75</td>" & vbCrLf &
            "                                            <td>$276.75</td>" & vbCrLf &
            "                                            <td>$161.85</td>" & vbCrLf &
            "                                            <td>$324.04</td>" & vbCrLf &
            "                                            <td>$248.19</td>" & vbCrLf &
            "                                            <td>$287.30</td>" & vbCrLf &
            "                                            <td>$327.08</td>" & vbCrLf &
            "                                            <td>$141.75</td>" & vbCrLf &
            "                                            <td class=""k-alt"">$2,222.71</td>" & vbCrLf &
            "                                        </tr>" & vbCrLf &
            "                                    </tbody>" & vbCrLf &
            "                                </table>" & vbCrLf &
            "                            </div>" & vbCrLf &
            "                        </div>" & vbCrLf &
            "                    </div>" & vbCrLf &
            "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "        </tbody>" & vbCrLf &
            "    </table>" & vbCrLf &
            "</div>" & vbCrLf &
            vbCrLf &
            "    <div class=""k-filemanager-view k-filemanager-view-list"" style=""height: 403px;"">" & vbCrLf &
            "        <div data-role=""listview"" class=""k-widget k-listview k-listview-bordered k-selectable k-filemanager-listview"" role=""listbox"" tabindex=""0"" aria-multiselectable=""true"">" & vbCrLf &
            "            <div class=""k-listview-content k-d-flex k-flex-row k-flex-wrap"">" & vbCrLf &
            "                <div id=""icon1"" class=""k-listview-item k-state-selected"" title=""Folder"" data-uid=""21e15111-fc70-4f65-a3d1-02c519e8087a"" role=""option"" aria-selected=""true"">" & vbCrLf &
            "                    <div class=""k-file-preview""><span class=""k-file-icon k-icon k-i-folder""></span></div>" & vbCrLf &
            "                    <div class=""k-file-name file-name"">Folder</div>" & vbCrLf &
            "                </div>" & vbCrLf &
            "                <div id=""icon2"" class=""k-listview-item"" title=""Folder"" data-uid=""21e15111-fc70-4f65-a3d1-02c519e8087a"" role=""option"">" & vbCrLf &
            "                    <div class=""k-file-preview""><span class=""k-file-icon k-icon k-i-folder""></span></div>" & vbCrLf &
            "                    <div class=""k-file-name file-name"">Folder</div>" & vbCrLf &
            "                </div>" & vbCrLf &
            "            </div>" & vbCrLf &
            "        </div>" & vbCrLf &
            "    </div>" & vbCrLf &
            vbCrLf &
            "<script>" & vbCrLf &
            "    window.parent.kendoloaded = false;" & vbCrLf &
            "    simulateCssEvent = function (id, type, parentToClone) {" & vbCrLf &
            "        if (type != ""stop"") {" & vbCrLf &
            "            idclone = $(""#"" + id).clone()" & vbCrLf &
            "            idclone.attr(""id"", id + ""_clone"");" & vbCrLf &
            "            id = idclone.attr(""id"");" & vbCrLf &
            "        } else {" & vbCrLf &
            "            id = id + ""_clone"";" & vbCrLf &
            "        }" & vbCrLf &
            "        var generateEvent = function (selector) {" & vbCrLf &
            "            var style = """";" & vbCrLf &
            "            for (var i in document.styleSheets) {" & vbCrLf &
            "                var rules = document.styleSheets[i].cssRules;" & vbCrLf &
            "                for (var r in rules) {" & vbCrLf &
            "                    if (rules[r].cssText && rules[r].selectorText) {" & vbCrLf &
            "                        if (rules[r].selectorText.indexOf(selector) > -1) {" & vbCrLf &
            "                            var regex = new RegExp(selector, ""g"")" & vbCrLf &
            "                            var text = rules[r].cssText.replace(regex, """");" & vbCrLf &
            "                            style += text + ""\n"";" & vbCrLf &
            "                        }" & vbCrLf &
            "                    }" & vbCrLf &
            "                }" & vbCrLf &
            "            }" & vbCrLf &
            "            $(""head"").append(""<style id="" + id + "">"" + style + ""</style>"");" & vbCrLf &
            "        };" & vbCrLf &
            vbCrLf &
            "        var stopEvent = function () {" & vbCrLf &
            "            $(""#"" + id).remove();" & vbCrLf &
            "        };" & vbCrLf &
            vbCrLf &
            "        switch (type) {" & vbCrLf &
            "            case ""hover"":" & vbCrLf &
            "                return generateEvent("":hover"");" & vbCrLf &
            "            case ""stop"":" & vbCrLf &
            "                return stopEvent();" & vbCrLf &
            "        }" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    var rgbToHex = function (rgb) {" & vbCrLf &
            "        var hex = Number(rgb).toString(16);" & vbCrLf &
            "        if (hex.length < 2) {" & vbCrLf &
            "            hex = ""0"" + hex;" & vbCrLf &
            "        }" & vbCrLf &
            "        return hex;" & vbCrLf &
            "    };" & vbCrLf &
            "    var fullColorHex = function (r, g, b) {" & vbCrLf &
            "        var red = rgbToHex(r);" & vbCrLf &
            "        var green = rgbToHex(g);" & vbCrLf &
            "        var blue = rgbToHex(b);" & vbCrLf &
            "        return red + green + blue;" & vbCrLf &
            "    };" & vbCrLf &
            vbCrLf &
            "    function rgbStringToArray(rgb) {" & vbCrLf &
            "        return rgb.replace(""rgb("", """").replace(""rgba("", """").replace("")"", """").replace("" "", """").replace("" "", """").replace("" "", """").split("","");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetColor(id, prop) {" & vbCrLf &
            "        var elem = document.getElementById(id);" & vbCrLf &
            "        cssObj = getComputedStyle(elem);" & vbCrLf &
            "        return cssObj.getPropertyValue(prop);" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetHoverColor(id, prop) {" & vbCrLf &
            "        $('#' + id).trigger('mouseover');" & vbCrLf &
            "        simulateCssEvent(id, ""hover"");" & vbCrLf &
            "        var elem = document.getElementById(id);" & vbCrLf &
            "        cssObj = getComputedStyle(elem);" & vbCrLf &
            "        value = cssObj.getPropertyValue(prop);" & vbCrLf &
            "        simulateCssEvent(id, ""stop"");" & vbCrLf &
            "        $('#' + id).trigger('mouseout');" & vbCrLf &
            "        return value;" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    /*primary*/" & vbCrLf &
            "    function GetBodyBackgroundColor() {" & vbCrLf &
            "        return GetColor(""body1"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetBodyTextColor() {" & vbCrLf &
            "        return GetColor(""body1"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetPrimaryBackgroundColor() {" & vbCrLf &
            "        return GetColor(""button1"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetPrimaryBackgroundColorRgbValues() {" & vbCrLf &
            "        return rgbStringToArray(GetColor(""button1"", ""background-color""));" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetPrimaryColorRgbValues() {" & vbCrLf &
            "        return rgbStringToArray(GetColor(""button1"", ""color""));" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetBorderRadius() {" & vbCrLf &
            "        radius = GetColor(""button1"", ""border-radius"");" & vbCrLf &
            "        if (radius == """") {" & vbCrLf &
            "            radius = GetColor(""button1"", ""border-top-left-radius"");" & vbCrLf &
            "        }" & vbCrLf &
            "        return radius;" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetPrimaryTextColor() {" & vbCrLf &
            "        return GetColor(""button1"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetPrimaryHoverBackgroundColor() {" & vbCrLf &
            "        return GetHoverColor(""button1"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    /*secondary*/" & vbCrLf &
            "    function GetSecondaryBackgroundColor() {" & vbCrLf &
            "        return GetColor(""button2"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetSecondaryTextColor() {" & vbCrLf &
            "        return GetColor(""button2"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetSecondaryBackgroundColor() {" & vbCrLf &
            "        return GetColor(""button2"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetSecondaryBorderColor() {" & vbCrLf &
            "        return GetColor(""button2"", ""border-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetSecondaryHoverBorderColor() {" & vbCrLf &
            "        return GetHoverColor(""button2"", ""border-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetSecondaryHoverBackgroundColor() {" & vbCrLf &
            "        return GetHoverColor(""button2"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetSecondaryHoverColor() {" & vbCrLf &
            "        return GetHoverColor(""button2"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetTextColor() {" & vbCrLf &
            "        return GetColor(""button2"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetHyperLinkTextColor() {" & vbCrLf &
            "        return GetColor(""link1"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetHyperLinkTextHoverColor() {" & vbCrLf &
            "        return GetHoverColor(""link1"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetRowBackgroundColor() {" & vbCrLf &
            "        return GetColor(""gridcontent1"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetRowTextColor() {" & vbCrLf &
            "        return GetColor(""row1"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetAltRowBackgroundColor() {" & vbCrLf &
            "        return GetColor(""altrow1"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetAltRowTextColor() {" & vbCrLf &
            "        return GetColor(""altrow1"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetGridHeaderBackgroundColor() {" & vbCrLf &
            "        return GetColor(""gridhead1"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetGridHeaderBorderColor() {" & vbCrLf &
            "        return ""rgba(0,0,0,0.08)"";" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetGridHeaderTextColor() {" & vbCrLf &
            "        return GetColor(""coltext1"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetGroupPanelBackgroundColor() {" & vbCrLf &
            "        return GetColor(""grouppanel1"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetGroupPanelBorderColor() {" & vbCrLf &
            "        return ""rgba(0,0,0,0.08)"";" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetGroupPanelTextColor() {" & vbCrLf &
            "        return GetColor(""grouppanel1"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetSortedRowBackgroundColor() {" & vbCrLf &
            "        return ""rgba(0,0,0,0.2)""" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetRowBackgroundHoverColor() {" & vbCrLf &
            "        return GetHoverColor(""row1"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetFooterBackgroundColor() {" & vbCrLf &
            "        return GetColor(""footer1"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetFooterTextColor() {" & vbCrLf &
            "        return GetColor(""footer1"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetIconTextColor() {" & vbCrLf &
            "        return GetColor(""icon2"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetIconHoverColor() {" & vbCrLf &
            "        rgb = rgbStringToArray(GetColor(""icon1"", ""background-color""));" & vbCrLf &
            "        return `rgba(${rgb[0]},${rgb[1]},${rgb[2]},0.08)`;" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetIconHoverTextColor() {" & vbCrLf &
            "        return GetColor(""icon1"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetSelectedTabTextColor() {" & vbCrLf &
            "        return GetColor(""tab1"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetTabTextColor() {" & vbCrLf &
            "        return GetColor(""tab2"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetSelectedTabBackgroundColor() {" & vbCrLf &
            "        return GetColor(""tab1"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetSelectedTabBorderColor() {" & vbCrLf &
            "        return GetColor(""tab1"", ""border-top-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetSelectedTabBackgroundImage() {" & vbCrLf &
            "        return GetColor(""tab1"", ""background-image"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetHoverTabBorderColor() {" & vbCrLf &
            "        return GetHoverColor(""tab2"", ""border-top-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetTabBorderColor() {" & vbCrLf &
            "        return GetColor(""tab2"", ""border-top-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetTabBackgroundColor() {" & vbCrLf &
            "        return GetColor(""tab2"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetTabBackgroundImage() {" & vbCrLf &
            "        bc = GetColor(""tab2"", ""background-image"");" & vbCrLf &
            "        if (bc == ""none"")" & vbCrLf &
            "            bc = GetColor(""tab0"", ""background-image"");" & vbCrLf &
            "        return bc;" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetHoverTabBackgroundImage() {" & vbCrLf &
            "        return GetHoverColor(""tab2"", ""background-image"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetToolBarBackgroundColor() {" & vbCrLf &
            "        return GetColor(""toolbar"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetToolBarBorderColor() {" & vbCrLf &
            "        return GetColor(""toolbar"", ""border-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetToolBarButtonTextColor() {" & vbCrLf &
            "        return GetColor(""tb1"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetToolBarButtonBackgroundColor() {" & vbCrLf &
            "        return GetColor(""tb1"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetToolBarButtonHoverColor() {" & vbCrLf &
            "        return GetHoverColor(""tb1"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetToolBarButtonTextHoverColor() {" & vbCrLf &
            "        return GetHoverColor(""tb1"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetWidgetHeaderBackgroundColor() {" & vbCrLf &
            "        return GetColor(""title1"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetWidgetBorderColor() {" & vbCrLf &
            "        return GetColor(""window1"", ""border-bottom-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetWidgetHeaderTextColor() {" & vbCrLf &
            "        return GetColor(""titletext1"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetWidgetBodyBackgroundColor() {" & vbCrLf &
            "        return GetColor(""window1"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetWidgetBodyTextColor() {" & vbCrLf &
            "        return GetColor(""windowcontent1"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetInfoTextColor() {" & vbCrLf &
            "        return GetColor(""info1"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetInfoBackgroundColor() {" & vbCrLf &
            "        return GetColor(""info1"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetSuccessTextColor() {" & vbCrLf &
            "        return GetColor(""success1"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetSuccessBackgroundColor() {" & vbCrLf &
            "        return GetColor(""success1"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetWarningTextColor() {" & vbCrLf &
            "        return GetColor(""warning1"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetWarningBackgroundColor() {" & vbCrLf &
            "        return GetColor(""warning1"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetErrorTextColor() {" & vbCrLf &
            "        return GetColor(""error1"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetErrorBackgroundColor() {" & vbCrLf &
            "        return GetColor(""error1"", ""background-color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetMenuColor() {" & vbCrLf &
            "        return GetColor(""menutext1"", ""color"");" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    function GetMenuHoverColor() {" & vbCrLf &
            "        color = GetColor(""menutext2"", ""color"");" & vbCrLf &
            "        return color;" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    $(document).ready(function () {" & vbCrLf &
            "        $(""#tabstrip"").kendoTabStrip({" & vbCrLf &
            "        });" & vbCrLf &
            vbCrLf &
            "        $(""#menu"").kendoMenu();" & vbCrLf &
            "        $('#menu2').trigger('mouseover');" & vbCrLf &
            vbCrLf &
            "        $(""#toolbar"").kendoToolBar({" & vbCrLf &
            "            items: [" & vbCrLf &
            "                { type: ""button"", text: ""Button"", id: ""tb1"" }," & vbCrLf &
            "                { type: ""button"", text: ""Toggle Button"", togglable: true }," & vbCrLf &
            "                {" & vbCrLf &
            "                    type: ""splitButton""," & vbCrLf &
            "                    text: ""Insert""," & vbCrLf &
            "                    menuButtons: [" & vbCrLf &
            "                        { text: ""Insert above"", icon: ""insert-up"" }," & vbCrLf &
            "                        { text: ""Insert between"", icon: ""insert-middle"" }," & vbCrLf &
            "                        { text: ""Insert below"", icon: ""insert-down"" }" & vbCrLf &
            "                    ]" & vbCrLf &
            "                }," & vbCrLf &
            "                { type: ""separator"" }," & vbCrLf &
            "                { template: ""<label for='dropdown'>Format:</label>"" }," & vbCrLf &
            "                {" & vbCrLf &
            "                    template: ""<input id='dropdown' style='width: 150px;' />""," & vbCrLf &
            "                    overflow: ""never""" & vbCrLf &
            "                }," & vbCrLf &
            "                { type: ""separator"" }," & vbCrLf &
            "                {" & vbCrLf &
            "                    type: ""buttonGroup""," & vbCrLf &
            "                    buttons: [" & vbCrLf &
            "                        { icon: ""align-left"", text: ""Left"", togglable: true, group: ""text-align"" }," & vbCrLf &
            "                        { icon: ""align-center"", text: ""Center"", togglable: true, group: ""text-align"" }," & vbCrLf &
            "                        { icon: ""align-right"", text: ""Right"", togglable: true, group: ""text-align"" }" & vbCrLf &
            "                    ]" & vbCrLf &
            "                }," & vbCrLf &
            "                {" & vbCrLf &
            "                    type: ""buttonGroup""," & vbCrLf &
            "                    buttons: [" & vbCrLf &
            "                        { icon: ""bold"", text: ""Bold"", togglable: true }," & vbCrLf &
            "                        { icon: ""italic"", text: ""Italic"", togglable: true }," & vbCrLf &
            "                        { icon: ""underline"", text: ""Underline"", togglable: true }" & vbCrLf &
            "                    ]" & vbCrLf &
            "                }," & vbCrLf &
            "                {" & vbCrLf &
            "                    type: ""button""," & vbCrLf &
            "                    text: ""Action""," & vbCrLf &
            "                    overflow: ""always""" & vbCrLf &
            "                }," & vbCrLf &
            "                {" & vbCrLf &
            "                    type: ""button""," & vbCrLf &
            "                    text: ""Another Action""," & vbCrLf &
            "                    overflow: ""always""" & vbCrLf &
            "                }," & vbCrLf &
            "                {" & vbCrLf &
            "                    type: ""button""," & vbCrLf &
            "                    text: ""Something else here""," & vbCrLf &
            "                    overflow: ""always""" & vbCrLf &
            "                }" & vbCrLf &
            "            ]" & vbCrLf &
            "        });" & vbCrLf &
            vbCrLf &
            "        window.parent.kendoloaded = true;" & vbCrLf &
            "    });" & vbCrLf &
            "</script>" & vbCrLf &
            "</body>" & vbCrLf &
            "</html>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 921, 33904, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_kendostyles_aspx)
        __ctrl.ViewStateEncryptionMode = System.Web.UI.ViewStateEncryptionMode.Always
        __ctrl.MaintainScrollPositionOnPostBack = True
        Me.InitializeCulture()
        Dim doctypeLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control2()
        Dim head As System.Web.UI.HtmlControls.HtmlHead
        Dim bodyLiteral As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(doctypeLiteral)
        head = Me.__BuildControl__control3()
        parser.AddParsedSubObject(head)
        bodyLiteral = Me.__BuildControl__control4()
        parser.AddParsedSubObject(bodyLiteral)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(interface_base_kendostyles_aspx.__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return -288804561
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
