' Builds the control tree and render output for a user control that shows a language grid, plus a
' panel for importing a language from an uploaded file. FrameworkInitialize calls
' __BuildControlTree, which creates the grid and the import panel through their builder functions
' and attaches them in a fixed order. It then installs __Render__control1 as the render delegate.
' That delegate writes the surrounding markup and a script that calls a client-side fade with the
' panel's client ID. Every builder reports to optional tracing helpers, which are looked up once
' by reflection and skipped when they are absent.
Option Strict On
Option Explicit On

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_usercontrols_languages_ascx
        Inherits Global.Web.Base.Languages1

        ''' <summary>
        ''' Shared by all instances, so only the first construction in the application domain finds
        ''' it False.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' These shared fields are initialised once, when the type loads; each holds Nothing if the
        ''' helper type or method cannot be found.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        Private Shared __PageInspector_BeginRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")

        Private Shared __PageInspector_EndRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' Sets the control's own application-relative path, which the control uses as the base
            ' when it resolves relative paths.
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/Languages.ascx"
            If (interface_base_usercontrols_languages_ascx.__initialized = False) Then
                interface_base_usercontrols_languages_ascx.__initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Casts the context profile; if the profile is not a DefaultProfile, CType throws
        ''' InvalidCastException instead of returning Nothing.
        ''' </summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False means handlers named like Page_Load are not bound to events
        ''' automatically, so any handler must be attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Shadows the base property with a typed version; like Profile, the cast throws if the
        ''' running application instance is of another type.
        ''' </summary>
        Protected Shadows ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlGrid1() As Global.ASP.interface_base_usercontrols_grid_grid_ascx
            Dim __ctrl As Global.ASP.interface_base_usercontrols_grid_grid_ascx
            __ctrl = New Global.ASP.interface_base_usercontrols_grid_grid_ascx()
            Me.Grid1 = __ctrl
            ' A user control created in code must be initialised against the page before its
            ' properties are set, so that its own child tree is built.
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "Grid1"
            __ctrl.DataSourceClass = "SolneZa.SDK.Objects.Language"
            __ctrl.CanAddNew = True
            ' The URL is a composite-format pattern with one placeholder; formatting it with 5
            ' gives ~/Interface/Base/EditLanguage.aspx?langid=5.
            __ctrl.OnRowClickUrl = "~/Interface/Base/EditLanguage.aspx?langid={0}"
            __ctrl.AddNewUrl = "~/Interface/Base/CreateLanguage.aspx"
            ' Passes the control and fixed position values to the optional trace helper; when the
            ' helper is absent, this does nothing.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 242, 213, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Looks up a public static helper method by name on the tracing helper type, returning
        ''' Nothing when the type or method is not present.
        ''' </summary>
        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
            ' Both False arguments mean a missing assembly gives Nothing rather than an exception,
            ' and that the type name is matched case-sensitively.
            Dim helperClass As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperClass IsNot Nothing Then
                Return helperClass.GetMethod(helperName)
            End If
            Return Nothing
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' A Nothing target invokes the method as static; the argument array must match
                ' that method's parameter list, or Invoke throws.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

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

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "    <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"" align=""center"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 560, 262, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelFile() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
            __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelFile = __ctrl
            ' SkinID is set before ApplyStyleSheetSkin because the skin is chosen by that ID;
            ' reversing the two lines would apply the default skin.
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelFile"
            __ctrl.Text = "File:"
            ' The label text is fixed in markup, so it is not kept in view state between
            ' postbacks.
            __ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 822, 119, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 941, 74, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlFileUploadLanguage() As System.Web.UI.WebControls.FileUpload
            Dim __ctrl As System.Web.UI.WebControls.FileUpload
            __ctrl = New System.Web.UI.WebControls.FileUpload()
            Me.FileUploadLanguage = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "FileUploadLanguage"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1015, 57, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1072, 158, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxUpdateifExists() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
            __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxUpdateifExists = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxUpdateifExists"
            ' The caption describes an import mode in which, for a language that already exists,
            ' only missing translations are imported; the import logic itself is not in this
            ' control.
            __ctrl.Text = "Update if exists (only missing translations will be imported)"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1230, 153, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""2"" class=""SolneZa_VerticalSpacer""></td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""Centered"" colspan=""2"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1383, 208, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLinkButtonImport() As Global.SolneZa.SDK.Web.UI.LinkButton
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton
            __ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton()
            Me.LinkButtonImport = __ctrl
            __ctrl.SkinID = "LinkButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LinkButtonImport"
            __ctrl.Text = "[ Import ]"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1591, 122, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(" ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1713, 1, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHyperLinkCancel() As Global.SolneZa.SDK.Web.UI.HyperLink
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.HyperLink
            __ctrl = New Global.SolneZa.SDK.Web.UI.HyperLink()
            Me.HyperLinkCancel = __ctrl
            __ctrl.SkinID = "HyperLinkCommand"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "HyperLinkCancel"
            ' Calls the same ShowImportDialog function that the render delegate writes into the
            ' page, so Cancel runs the same fade on the panel as the opening action.
            __ctrl.NavigateUrl = "javascript: void ShowImportDialog();"
            __ctrl.Text = "[ Cancel ]"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1714, 176, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""Centered SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1890, 168, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelImport() As Global.SolneZa.SDK.Web.UI.Panel
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Panel
            __ctrl = New Global.SolneZa.SDK.Web.UI.Panel()
            Me.PanelImport = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "PanelImport"
            ' Both CSS classes are applied together; how they show or hide the panel is up to the
            ' stylesheet.
            __ctrl.CssClass = "HiddenToolBarPopupPanel ToolBarPopupPanel"
            ' Literals and controls alternate, and each literal closes tags opened by the one
            ' before, so reordering these AddParsedSubObject calls would produce broken table
            ' markup.
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control2()
            ' AddParsedSubObject is used in place of Controls.Add, so the panel decides how each
            ' parsed child is added.
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelFile()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control3()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As System.Web.UI.WebControls.FileUpload = Me.__BuildControlFileUploadLanguage()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As System.Web.UI.LiteralControl = Me.__BuildControl__control4()
            __parser.AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxUpdateifExists()
            __parser.AddParsedSubObject(__ctrl6)
            Dim __ctrl7 As System.Web.UI.LiteralControl = Me.__BuildControl__control5()
            __parser.AddParsedSubObject(__ctrl7)
            Dim __ctrl8 As Global.SolneZa.SDK.Web.UI.LinkButton = Me.__BuildControlLinkButtonImport()
            __parser.AddParsedSubObject(__ctrl8)
            Dim __ctrl9 As System.Web.UI.LiteralControl = Me.__BuildControl__control6()
            __parser.AddParsedSubObject(__ctrl9)
            Dim __ctrl10 As Global.SolneZa.SDK.Web.UI.HyperLink = Me.__BuildControlHyperLinkCancel()
            __parser.AddParsedSubObject(__ctrl10)
            Dim __ctrl11 As System.Web.UI.LiteralControl = Me.__BuildControl__control7()
            __parser.AddParsedSubObject(__ctrl11)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 457, 1620, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_languages_ascx)
            Dim __ctrl1 As Global.ASP.interface_base_usercontrols_grid_grid_ascx = Me.__BuildControlGrid1()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            ' The grid is added first and the panel second; the render delegate relies on exactly
            ' this order when it indexes Controls(0) and Controls(1).
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Panel = Me.__BuildControlPanelImport()
            __parser.AddParsedSubObject(__ctrl2)
            ' With a render delegate set, rendering goes through __Render__control1 and does not
            ' walk the child list on its own.
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__Render__control1))
        End Sub

        ''' <summary>
        ''' Writes a relatively positioned wrapper div around the two children, then a script block
        ''' after it; each Write is bracketed by Begin and End trace calls that do nothing when the
        ''' helpers are missing.
        ''' </summary>
        Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/Languages.ascx", 183, 59, True})
            __w.Write(vbCrLf & "<div style=""width:100%;height:100%;position:relative;"">" & vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            ' Index 0 is Grid1 and index 1 is PanelImport, because of the insertion order in
            ' __BuildControlTree.
            parameterContainer.Controls(0).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/Languages.ascx", 455, 2, True})
            __w.Write(vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(1).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/Languages.ascx", 2077, 114, True})
            __w.Write(vbCrLf & "</div>" & vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "    function ShowImportDialog() {" & vbCrLf & "        SolneZa.LayoutManager.fade('")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/Languages.ascx", 2191, 26, False})
            ' ClientID is read at render time so that the script targets the panel's final
            ' client-side ID, including any naming-container prefix.
            __w.Write(Me.PanelImport.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/Languages.ascx", 2217, 21, True})
            __w.Write("');" & vbCrLf & "    }" & vbCrLf & "</script>")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
