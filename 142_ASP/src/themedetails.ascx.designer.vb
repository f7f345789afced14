Namespace ASP
    Partial Public Class interface_base_usercontrols_themedetails_ascx
        Inherits Web.Base.ThemeDetails

        '''<summary>
        '''__BuildControl__control44 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control44]() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            __ctrl.Attributes("class") = "FieldName"
            Dim __ctrl1 As SolneZa.SDK.Web.UI.Label
            __ctrl1 = Me.__BuildControlLabelThemeType
            __ctrl.Controls.Add(__ctrl1)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7674, 133, False})
            Return __ctrl
        End Function

        '''<summary>
        '''RadioButtonBasicTheme control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControlRadioButtonBasicTheme]() As SolneZa.SDK.Web.UI.RadioButton
            Dim __ctrl As SolneZa.SDK.Web.UI.RadioButton
            __ctrl = New SolneZa.SDK.Web.UI.RadioButton
            Me.RadioButtonBasicTheme = __ctrl
            __ctrl.SkinID = "RadioButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadioButtonBasicTheme"
            __ctrl.GroupName = "ThemeType"
            __ctrl.Checked = True
            __ctrl.Text = "Basic"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7856, 139, False})
            Return __ctrl
        End Function

        '''<summary>
        '''RadioButtonAdvancedTheme control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControlRadioButtonAdvancedTheme]() As SolneZa.SDK.Web.UI.RadioButton
            Dim __ctrl As SolneZa.SDK.Web.UI.RadioButton
            __ctrl = New SolneZa.SDK.Web.UI.RadioButton
            Me.RadioButtonAdvancedTheme = __ctrl
            __ctrl.SkinID = "RadioButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadioButtonAdvancedTheme"
            __ctrl.GroupName = "ThemeType"
            __ctrl.Text = "Advanced"
            __ctrl.Enabled = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7995, 146, False})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control45 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control45]() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            __ctrl.Attributes("class") = "FieldValue"
            Dim __ctrl1 As SolneZa.SDK.Web.UI.RadioButton
            __ctrl1 = Me.__BuildControlRadioButtonBasicTheme
            __ctrl.Controls.Add(__ctrl1)
            __ctrl1 = Me.__BuildControlRadioButtonAdvancedTheme
            __ctrl.Controls.Add(__ctrl1)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7833, 313, False})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control43 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub [__BuildControl__control43](ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl1 = Me.__BuildControl__control44
            __ctrl.Add(__ctrl1)
            __ctrl1 = Me.__BuildControl__control45
            __ctrl.Add(__ctrl1)
        End Sub

        '''<summary>
        '''__BuildControl__control42 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control42]() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl.Visible = False
            Me.__BuildControl__control43(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7613, 560, False})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control46 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control46]() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8173, 22, True})
            Return __ctrl
        End Function

        '''<summary>
        '''LabelKendoTheme control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControlLabelKendoTheme]() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label
            Me.LabelKendoTheme = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelKendoTheme"
            __ctrl.Text = "ThemeBuilder Theme:"
            __ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8284, 139, False})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control48 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control48]() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            __ctrl.Attributes("class") = "FieldName Top"
            Dim __ctrl1 As SolneZa.SDK.Web.UI.Label
            __ctrl1 = Me.__BuildControlLabelKendoTheme
            __ctrl.Controls.Add(__ctrl1)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8258, 170, False})
            Return __ctrl
        End Function

        '''<summary>
        '''DropDownListKendoThemes control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControlDropDownListKendoThemes]() As SolneZa.SDK.Web.UI.DropDownList
            Dim __ctrl As SolneZa.SDK.Web.UI.DropDownList
            __ctrl = New SolneZa.SDK.Web.UI.DropDownList
            Me.DropDownListKendoThemes = __ctrl
            __ctrl.SkinID = "DropDownList"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "DropDownListKendoThemes"
            __ctrl.AutoPostBack = True
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8481, 137, False})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control50 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control50]() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(" ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8618, 1, True})
            Return __ctrl
        End Function

        '''<summary>
        '''LinkButtonApplyAspx control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControlLinkButtonApplyAspx]() As SolneZa.SDK.Web.UI.LinkButton
            Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton
            __ctrl = New SolneZa.SDK.Web.UI.LinkButton
            Me.LinkButtonApplyAspx = __ctrl
            __ctrl.SkinID = "LinkButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LinkButtonApplyAspx"
            __ctrl.Text = "[ Apply these Colors ]"
            __ctrl.ToolTip = "Applies CSS from the selected ThemeBuilder theme to MVC and ASP.NET content in the" & _
                " Theme Options tab."
            __ctrl.OnClientClick = "ApplyCss();return false;"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8619, 290, False})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control51 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control51]() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        <div class=""StaticValidator"" style=""padding-top:5px;"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8909, 80, True})
            Return __ctrl
        End Function

        '''<summary>
        '''LabelInformation control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControlLabelInformation]() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label
            Me.LabelInformation = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelInformation"
            __ctrl.HtmlEncode = False
            __ctrl.Text = "You can create a personalized theme at <a href='https://themebuilder.telerik.com/a" & _
                "spnet-mvc' target='_blank'>https://themebuilder.telerik.com/aspnet-mvc</a> and i" & _
                "mport the .css in the themes list."
            __ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8989, 321, False})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control52 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control52]() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl("</div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9310, 32, True})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control49 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control49]() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            __ctrl.Attributes("class") = "FieldValue Top"
            Dim __ctrl1 As SolneZa.SDK.Web.UI.DropDownList
            __ctrl1 = Me.__BuildControlDropDownListKendoThemes
            __ctrl.Controls.Add(__ctrl1)
            Dim __ctrl11 As System.Web.UI.LiteralControl
            __ctrl11 = Me.__BuildControl__control50
            __ctrl.Controls.Add(__ctrl11)
            Dim __ctrl12 As SolneZa.SDK.Web.UI.LinkButton
            __ctrl12 = Me.__BuildControlLinkButtonApplyAspx
            __ctrl.Controls.Add(__ctrl12)
            Dim __ctrl13 As System.Web.UI.LiteralControl
            __ctrl13 = Me.__BuildControl__control51
            __ctrl.Controls.Add(__ctrl13)
            Dim __ctrl14 As SolneZa.SDK.Web.UI.Label
            __ctrl14 = Me.__BuildControlLabelInformation
            __ctrl.Controls.Add(__ctrl14)
            Dim __ctrl15 As System.Web.UI.LiteralControl
            __ctrl15 = Me.__BuildControl__control52
            __ctrl.Controls.Add(__ctrl15)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8454, 893, False})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control47 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub [__BuildControl__control47](ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl1 = Me.__BuildControl__control48
            __ctrl.Add(__ctrl1)
            __ctrl1 = Me.__BuildControl__control49
            __ctrl.Add(__ctrl1)
        End Sub

        '''<summary>
        '''TRKendoTheme control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControlTRKendoTheme]() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow
            Me.TRKendoTheme = __ctrl
            __ctrl.ID = "TRKendoTheme"
            Me.__BuildControl__control47(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8195, 1179, False})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control53 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control53]() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9374, 22, True})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control55 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control55]() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            __ctrl.Attributes("class") = "FieldName"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9469, 28, False})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control57 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control57]() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9546, 30, True})
            Return __ctrl
        End Function

        '''<summary>
        '''CheckBoxApplyPrimaryColorToSideBar control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControlCheckBoxApplyPrimaryColorToSideBar]() As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
            __ctrl = New SolneZa.SDK.Web.UI.CheckBox
            Me.CheckBoxApplyPrimaryColorToSideBar = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxApplyPrimaryColorToSideBar"
            __ctrl.Text = "Apply primary and secondary colors to sidebar"
            __ctrl.Attributes("onclick") = "ApplySideBarColorFilter()"
            __ctrl.Checked = True
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9576, 200, False})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control58 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control58]() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9776, 26, True})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control56 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control56]() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            __ctrl.Attributes("class") = "FieldValue"
            Dim __ctrl1 As System.Web.UI.LiteralControl
            __ctrl1 = Me.__BuildControl__control57
            __ctrl.Controls.Add(__ctrl1)
            Dim __ctrl11 As SolneZa.SDK.Web.UI.CheckBox
            __ctrl11 = Me.__BuildControlCheckBoxApplyPrimaryColorToSideBar
            __ctrl.Controls.Add(__ctrl11)
            Dim __ctrl12 As System.Web.UI.LiteralControl
            __ctrl12 = Me.__BuildControl__control58
            __ctrl.Controls.Add(__ctrl12)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9523, 284, False})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control54 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub [__BuildControl__control54](ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl1 = Me.__BuildControl__control55
            __ctrl.Add(__ctrl1)
            __ctrl1 = Me.__BuildControl__control56
            __ctrl.Add(__ctrl1)
        End Sub

        '''<summary>
        '''TRApplyColorsToSideBar control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControlTRApplyColorsToSideBar]() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow
            Me.TRApplyColorsToSideBar = __ctrl
            __ctrl.ID = "TRApplyColorsToSideBar"
            Me.__BuildControl__control54(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9396, 438, False})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control59 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control59]() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9834, 22, True})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control61 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control61]() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            __ctrl.Attributes("class") = "FieldName"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9936, 28, False})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control63 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control63]() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10013, 30, True})
            Return __ctrl
        End Function

        '''<summary>
        '''CheckBoxApplyPrimaryColorToSessionToolBar control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControlCheckBoxApplyPrimaryColorToSessionToolBar]() As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
            __ctrl = New SolneZa.SDK.Web.UI.CheckBox
            Me.CheckBoxApplyPrimaryColorToSessionToolBar = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxApplyPrimaryColorToSessionToolBar"
            __ctrl.Text = "Apply primary colors to session toolbar"
            __ctrl.Checked = True
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10043, 165, False})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control64 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control64]() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10208, 26, True})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control62 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control62]() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            __ctrl.Attributes("class") = "FieldValue"
            Dim __ctrl1 As System.Web.UI.LiteralControl
            __ctrl1 = Me.__BuildControl__control63
            __ctrl.Controls.Add(__ctrl1)
            Dim __ctrl11 As SolneZa.SDK.Web.UI.CheckBox
            __ctrl11 = Me.__BuildControlCheckBoxApplyPrimaryColorToSessionToolBar
            __ctrl.Controls.Add(__ctrl11)
            Dim __ctrl12 As System.Web.UI.LiteralControl
            __ctrl12 = Me.__BuildControl__control64
            __ctrl.Controls.Add(__ctrl12)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9990, 249, False})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control60 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub [__BuildControl__control60](ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl1 = Me.__BuildControl__control61
            __ctrl.Add(__ctrl1)
            __ctrl1 = Me.__BuildControl__control62
            __ctrl.Add(__ctrl1)
        End Sub

        '''<summary>
        '''TRApplyColorsToSessionToolBar control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControlTRApplyColorsToSessionToolBar]() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow
            Me.TRApplyColorsToSessionToolBar = __ctrl
            __ctrl.ID = "TRApplyColorsToSessionToolBar"
            Me.__BuildControl__control60(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9856, 410, False})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control65 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control65]() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10266, 22, True})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control67 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control67]() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            __ctrl.Attributes("class") = "FieldName"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10353, 27, False})
            Return __ctrl
        End Function

        '''<summary>
        '''CheckBoxColorizeLogo control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControlCheckBoxColorizeLogo]() As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
            __ctrl = New SolneZa.SDK.Web.UI.CheckBox
            Me.CheckBoxColorizeLogo = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxColorizeLogo"
            __ctrl.Checked = True
            __ctrl.Text = "Change logo color to match theme"
            __ctrl.ToolTip = "Change the logo's color to match the selected theme. For best results the logo mus" & _
                "t be black and white (not gray scale)."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10429, 268, False})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control68 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function [__BuildControl__control68]() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            __ctrl.Attributes("class") = "FieldValue"
            Dim __ctrl1 As SolneZa.SDK.Web.UI.CheckBox
            __ctrl1 = Me.__BuildControlCheckBoxColorizeLogo
            __ctrl.Controls.Add(__ctrl1)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10406, 296, False})
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control66 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub [__BuildControl__control66](ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl1 = Me.__BuildControl__control67
            __ctrl.Add(__ctrl1)
            __ctrl1 = Me.__BuildControl__control68
            __ctrl.Add(__ctrl1)
        End Sub

    End Class
End Namespace
