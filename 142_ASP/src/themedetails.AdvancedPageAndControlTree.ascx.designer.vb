Option Strict On
Option Explicit On


Namespace ASP
    Partial Public Class interface_base_usercontrols_themedetails_ascx
        Inherits Global.Web.Base.ThemeDetails

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelConsoleBackgroundColor() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            LabelConsoleBackgroundColor = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelConsoleBackgroundColor"
            ctrl.Text = "Console Background Color:"
            ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 29643, 157, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control173() As Global.System.Web.UI.LiteralControl
            Dim ctrl As New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 29800, 84, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxConsoleBackgroundColor() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxConsoleBackgroundColor = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxConsoleBackgroundColor"
            ctrl.ToolTip = "The background color of the console window used for features like Steam update and log viewer. Leave blank to use the default background color."
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 29884, 262, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control174() As Global.System.Web.UI.LiteralControl
            Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"" >")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30146, 133, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelConsoleTextColor() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            LabelConsoleTextColor = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelConsoleTextColor"
            ctrl.Text = "Console Text Color:"
            ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30279, 145, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control175() As Global.System.Web.UI.LiteralControl
            Dim ctrl As New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30424, 84, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxConsoleTextColor() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxConsoleTextColor = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxConsoleTextColor"
            ctrl.ToolTip = "The text color of the console window used for features like Steam update and log viewer. Leave blank to use the default text color."
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30508, 244, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control176() As Global.System.Web.UI.LiteralControl
            Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"" >")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30752, 133, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelTextEditorTheme() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            LabelTextEditorTheme = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelTextEditorTheme"
            ctrl.Text = "Text Editor Theme:"
            ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30885, 143, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control177() As Global.System.Web.UI.LiteralControl
            Dim ctrl As New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31028, 84, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxTextEditorTheme() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxTextEditorTheme = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxTextEditorTheme"
            ctrl.ToolTip = "The theme used by the codemirror text editor. The .css should be in the theme's folder or in SolneZa2\ControlPanel.MVC\3rdParty\codemirror-5.53.2\theme"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31112, 263, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control178() As Global.System.Web.UI.LiteralControl
            Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName""></td>" & vbCrLf & "                        <td class=""FieldValue"">")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31375, 186, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxEnableCDN() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxEnableCDN = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxEnableCDN"
            ctrl.Text = "Enable CDN"
            ctrl.ToolTip = "If checked, SolneZa will use CDN for Kendo and other js/css files."
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31561, 174, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control179() As Global.System.Web.UI.LiteralControl
            Dim ctrl As New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31735, 54, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPlaceHolderMvcBackground() As Global.SolneZa.SDK.Web.UI.PlaceHolder
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
            PlaceHolderMvcBackground = ctrl
            ctrl.ID = "PlaceHolderMvcBackground"
            ctrl.Visible = False
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control162())
            parser.AddParsedSubObject(__BuildControlLabelBackground())
            parser.AddParsedSubObject(__BuildControl__control163())
            parser.AddParsedSubObject(__BuildControlRadioButtonNoBackground())
            parser.AddParsedSubObject(__BuildControlRadioButtonCustomBackground())
            parser.AddParsedSubObject(__BuildControlRadioButtonRandomBackground())
            parser.AddParsedSubObject(__BuildControl__control164())
            parser.AddParsedSubObject(__BuildControlLabelCustomBackground())
            parser.AddParsedSubObject(__BuildControl__control165())
            parser.AddParsedSubObject(__BuildControlFileUploadCustomMvcBackground())
            parser.AddParsedSubObject(__BuildControlCheckBoxDeleteCustomBackground())
            parser.AddParsedSubObject(__BuildControl__control166())
            parser.AddParsedSubObject(__BuildControlLabelBackgroundLocation())
            parser.AddParsedSubObject(__BuildControl__control167())
            parser.AddParsedSubObject(__BuildControlRadioButtonBackgroundSideBar())
            parser.AddParsedSubObject(__BuildControlRadioButtonBackgroundContent())
            parser.AddParsedSubObject(__BuildControlRadioButtonBackgroundBoth())
            parser.AddParsedSubObject(__BuildControl__control168())
            parser.AddParsedSubObject(__BuildControlLabelBackgroundTransparency())
            parser.AddParsedSubObject(__BuildControl__control169())
            parser.AddParsedSubObject(__BuildControlLabelBackgroundTransparencyValue())
            parser.AddParsedSubObject(__BuildControlSliderBackgroundTransparency())
            parser.AddParsedSubObject(__BuildControl__control170())
            parser.AddParsedSubObject(__BuildControlLabelPageIcons())
            parser.AddParsedSubObject(__BuildControl__control171())
            parser.AddParsedSubObject(__BuildControlRadioButtonOriginalIcons())
            parser.AddParsedSubObject(__BuildControlRadioButtonFontColored())
            parser.AddParsedSubObject(__BuildControlRadioButtonFont())
            parser.AddParsedSubObject(__BuildControl__control172())
            parser.AddParsedSubObject(__BuildControlLabelConsoleBackgroundColor())
            parser.AddParsedSubObject(__BuildControl__control173())
            parser.AddParsedSubObject(__BuildControlTextBoxConsoleBackgroundColor())
            parser.AddParsedSubObject(__BuildControl__control174())
            parser.AddParsedSubObject(__BuildControlLabelConsoleTextColor())
            parser.AddParsedSubObject(__BuildControl__control175())
            parser.AddParsedSubObject(__BuildControlTextBoxConsoleTextColor())
            parser.AddParsedSubObject(__BuildControl__control176())
            parser.AddParsedSubObject(__BuildControlLabelTextEditorTheme())
            parser.AddParsedSubObject(__BuildControl__control177())
            parser.AddParsedSubObject(__BuildControlTextBoxTextEditorTheme())
            parser.AddParsedSubObject(__BuildControl__control178())
            parser.AddParsedSubObject(__BuildControlCheckBoxEnableCDN())
            parser.AddParsedSubObject(__BuildControl__control179())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 25271, 6543, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control180() As Global.System.Web.UI.LiteralControl
            Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </table>" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31814, 36, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPageViewAdvanced() As Global.Telerik.Web.UI.RadPageView
            Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
            PageViewAdvanced = ctrl
            ctrl.SkinID = "RadPageView"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PageViewAdvanced"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control135())
            parser.AddParsedSubObject(__BuildControlPlaceHolderHtmlHeaderAndFooter())
            parser.AddParsedSubObject(__BuildControl__control144())
            parser.AddParsedSubObject(__BuildControlLabelCustomCss())
            parser.AddParsedSubObject(__BuildControl__control145())
            parser.AddParsedSubObject(__BuildControlFileUploadCustomCss())
            parser.AddParsedSubObject(__BuildControl__control146())
            parser.AddParsedSubObject(__BuildControlCheckBoxDeleteCustomCss())
            parser.AddParsedSubObject(__BuildControl__control147())
            parser.AddParsedSubObject(__BuildControlTRCustomMvcCss())
            parser.AddParsedSubObject(__BuildControl__control154())
            parser.AddParsedSubObject(__BuildControlTRCustomMvcJavascript())
            parser.AddParsedSubObject(__BuildControl__control161())
            parser.AddParsedSubObject(__BuildControlPlaceHolderMvcBackground())
            parser.AddParsedSubObject(__BuildControl__control180())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 20911, 10961, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control181() As Global.System.Web.UI.LiteralControl
            Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31872, 6, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadMultiPageThemeDetails() As Global.Telerik.Web.UI.RadMultiPage
            Dim ctrl As New Global.Telerik.Web.UI.RadMultiPage()
            RadMultiPageThemeDetails = ctrl
            ctrl.SkinID = "RadMultiPage"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "RadMultiPageThemeDetails"
            ctrl.SelectedIndex = 0
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control6())
            parser.AddParsedSubObject(__BuildControlPageViewThemeInfo())
            parser.AddParsedSubObject(__BuildControl__control82())
            parser.AddParsedSubObject(__BuildControlPageViewThemeOptions())
            parser.AddParsedSubObject(__BuildControl__control134())
            parser.AddParsedSubObject(__BuildControlPageViewAdvanced())
            parser.AddParsedSubObject(__BuildControl__control181())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1326, 30575, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control182() As Global.System.Web.UI.LiteralControl
            Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31901, 2, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
            PanelContainer = ctrl
            ctrl.SkinID = "Panel"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PanelContainer"
            ctrl.IsHeaderContainer = True
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control2())
            parser.AddParsedSubObject(__BuildControlRadTabStripLanguageDetails())
            parser.AddParsedSubObject(__BuildControl__control4())
            parser.AddParsedSubObject(__BuildControlTabToolBar1())
            parser.AddParsedSubObject(__BuildControl__control5())
            parser.AddParsedSubObject(__BuildControlRadMultiPageThemeDetails())
            parser.AddParsedSubObject(__BuildControl__control182())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 483, 31439, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlKendoIframe() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("iframe")
            KendoIframe = ctrl
            ctrl.ID = "KendoIframe"
            CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("src", "")
            CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "visibility:hidden;")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31924, 83, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_themedetails_ascx)
            Dim scriptBlock As Global.Telerik.Web.UI.RadScriptBlock = __BuildControlRadScriptBlock1()
            Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(scriptBlock)
            parser.AddParsedSubObject(__BuildControlPanelContainer())
            parser.AddParsedSubObject(__BuildControlKendoIframe())
            __ctrl.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf __Render__control1))
        End Sub

    End Class
End Namespace
