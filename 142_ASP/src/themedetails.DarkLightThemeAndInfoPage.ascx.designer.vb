Option Strict Off
Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class interface_base_usercontrols_themedetails_ascx
    Inherits Global.Web.Base.ThemeDetails

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRColorizeLogo() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRColorizeLogo = row
        row.ID = "TRColorizeLogo"
        Me.__BuildControl__control66(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 10288, 441, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control69() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 10729, 22, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelMvcThemeType() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelMvcThemeType = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelMvcThemeType"
        label.Text = "This Theme Type:"
        label.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 10841, 138, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control71() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(Me.__BuildControlLabelMvcThemeType())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 10818, 166, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control73() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11033, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonLight() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim radio As New Global.SolneZa.SDK.Web.UI.RadioButton()
        RadioButtonLight = radio
        radio.SkinID = "RadioButton"
        radio.ApplyStyleSheetSkin(Me.Page)
        radio.ID = "RadioButtonLight"
        radio.Text = "Light"
        radio.GroupName = "ThemeType"
        radio.AutoPostBack = True
        radio.Checked = True
        Me.__PageInspector_SetTraceData(New Object() {radio, Nothing, 11063, 154, False})
        Return radio
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control74() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11217, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonDark() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim radio As New Global.SolneZa.SDK.Web.UI.RadioButton()
        RadioButtonDark = radio
        radio.SkinID = "RadioButton"
        radio.ApplyStyleSheetSkin(Me.Page)
        radio.ID = "RadioButtonDark"
        radio.Text = "Dark"
        radio.GroupName = "ThemeType"
        radio.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {radio, Nothing, 11247, 137, False})
        Return radio
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control75() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11384, 26, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control72() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(Me.__BuildControl__control73())
        parser.AddParsedSubObject(Me.__BuildControlRadioButtonLight())
        parser.AddParsedSubObject(Me.__BuildControl__control74())
        parser.AddParsedSubObject(Me.__BuildControlRadioButtonDark())
        parser.AddParsedSubObject(Me.__BuildControl__control75())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 11010, 405, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control70(ByVal cells As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control71()
        cells.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control72()
        cells.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRThemeDarkLight() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRThemeDarkLight = row
        row.ID = "TRThemeDarkLight"
        Me.__BuildControl__control70(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 10751, 691, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control76() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11442, 22, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelLightTheme() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelLightTheme = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.Visible = False
        label.ID = "LabelLightTheme"
        label.Text = "Switch to Light Theme:"
        label.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 11554, 158, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelDarkTheme() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelDarkTheme = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelDarkTheme"
        label.Text = "Switch to Dark Theme:"
        label.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 11712, 140, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control78() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(Me.__BuildControlLabelLightTheme())
        parser.AddParsedSubObject(Me.__BuildControlLabelDarkTheme())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 11532, 325, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListAlternateTheme() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim list As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListAlternateTheme = list
        list.SkinID = "DropDownList"
        list.ApplyStyleSheetSkin(Me.Page)
        list.ID = "DropDownListAlternateTheme"
        list.DataTextField = "ThemeName"
        list.DataValueField = "ThemeId"
        Me.__PageInspector_SetTraceData(New Object() {list, Nothing, 11906, 172, False})
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control79() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(Me.__BuildControlDropDownListAlternateTheme())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 11883, 200, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control77(ByVal cells As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control78()
        cells.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control79()
        cells.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRThemeDarkLight2() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRThemeDarkLight2 = row
        row.ID = "TRThemeDarkLight2"
        Me.__BuildControl__control77(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 11464, 646, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control80() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </table>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 12110, 40, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelThemeInfo() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelThemeInfo = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelThemeInfo"
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(Me.__BuildControl__control8())
        parser.AddParsedSubObject(Me.__BuildControlTRSystemTheme())
        parser.AddParsedSubObject(Me.__BuildControl__control12())
        parser.AddParsedSubObject(Me.__BuildControlLabelThemeLocation())
        parser.AddParsedSubObject(Me.__BuildControl__control13())
        parser.AddParsedSubObject(Me.__BuildControlLabelThemeLocationDisplay())
        parser.AddParsedSubObject(Me.__BuildControl__control14())
        parser.AddParsedSubObject(Me.__BuildControlTRMVCThemeLocation())
        parser.AddParsedSubObject(Me.__BuildControl__control18())
        parser.AddParsedSubObject(Me.__BuildControlTRThemeOwner())
        parser.AddParsedSubObject(Me.__BuildControl__control22())
        parser.AddParsedSubObject(Me.__BuildControlLabelName())
        parser.AddParsedSubObject(Me.__BuildControl__control23())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxName())
        parser.AddParsedSubObject(Me.__BuildControl__control24())
        parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidatorName())
        parser.AddParsedSubObject(Me.__BuildControl__control25())
        parser.AddParsedSubObject(Me.__BuildControlLabelPageTitle())
        parser.AddParsedSubObject(Me.__BuildControl__control26())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxPageTitle())
        parser.AddParsedSubObject(Me.__BuildControl__control27())
        parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidatorPageTitle())
        parser.AddParsedSubObject(Me.__BuildControl__control28())
        parser.AddParsedSubObject(Me.__BuildControlLabelHostName())
        parser.AddParsedSubObject(Me.__BuildControl__control29())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxHostName())
        parser.AddParsedSubObject(Me.__BuildControl__control30())
        parser.AddParsedSubObject(Me.__BuildControlLabelLogOutUrl())
        parser.AddParsedSubObject(Me.__BuildControl__control31())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxLogOutUrl())
        parser.AddParsedSubObject(Me.__BuildControl__control32())
        parser.AddParsedSubObject(Me.__BuildControlTRDefaultResellerTheme())
        parser.AddParsedSubObject(Me.__BuildControl__control36())
        parser.AddParsedSubObject(Me.__BuildControlTREnabled())
        parser.AddParsedSubObject(Me.__BuildControl__control40())
        parser.AddParsedSubObject(Me.__BuildControlCheckBoxDefault())
        parser.AddParsedSubObject(Me.__BuildControl__control41())
        parser.AddParsedSubObject(Me.__BuildControl__control42())
        parser.AddParsedSubObject(Me.__BuildControl__control46())
        parser.AddParsedSubObject(Me.__BuildControlTRKendoTheme())
        parser.AddParsedSubObject(Me.__BuildControl__control53())
        parser.AddParsedSubObject(Me.__BuildControlTRApplyColorsToSideBar())
        parser.AddParsedSubObject(Me.__BuildControl__control59())
        parser.AddParsedSubObject(Me.__BuildControlTRApplyColorsToSessionToolBar())
        parser.AddParsedSubObject(Me.__BuildControl__control65())
        parser.AddParsedSubObject(Me.__BuildControlTRColorizeLogo())
        parser.AddParsedSubObject(Me.__BuildControl__control69())
        parser.AddParsedSubObject(Me.__BuildControlTRThemeDarkLight())
        parser.AddParsedSubObject(Me.__BuildControl__control76())
        parser.AddParsedSubObject(Me.__BuildControlTRThemeDarkLight2())
        parser.AddParsedSubObject(Me.__BuildControl__control80())
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 1553, 10616, False})
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control81() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 12169, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPageViewThemeInfo() As Global.Telerik.Web.UI.RadPageView
        Dim pageView As New Global.Telerik.Web.UI.RadPageView()
        PageViewThemeInfo = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewThemeInfo"
        pageView.Selected = True
        Dim parser As IParserAccessor = pageView
        parser.AddParsedSubObject(Me.__BuildControl__control7())
        parser.AddParsedSubObject(Me.__BuildControlPanelThemeInfo())
        parser.AddParsedSubObject(Me.__BuildControl__control81())
        Me.__PageInspector_SetTraceData(New Object() {pageView, Nothing, 1443, 10758, False})
        Return pageView
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control82() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 12201, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control83() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & _
            "                <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & _
            "                    <tr>" & vbCrLf & _
            "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & _
            "                        </td>" & vbCrLf & _
            "                    </tr>" & vbCrLf & _
            "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 12294, 261, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control85() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & _
            "                                    <tr>" & vbCrLf & _
            "                                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & _
            "                                        </td>" & vbCrLf & _
            "                                    </tr>" & vbCrLf & _
            "                                    <tr>" & vbCrLf & _
            "                                        <td class=""Centered"" colspan=""2"">")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 12841, 338, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control86() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        label.TemplateControl = Me
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelThemeOptionsHeader"
        AddHandler label.DataBinding, AddressOf Me.__DataBinding__control86
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 13179, 197, False})
        Return label
    End Function

    Public Sub __DataBinding__control86(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Global.SolneZa.SDK.Web.UI.Label = CType(sender, Global.SolneZa.SDK.Web.UI.Label)
        Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Text = Convert.ToString(String.Format(Message_ThemeOptionsHeader, DataBinder.Eval(item, "DataItem.Name")), CultureInfo.CurrentCulture)
    End Sub
End Class
End Namespace
