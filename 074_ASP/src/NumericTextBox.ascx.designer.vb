Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_dynamicforms_formbuilder_numerictextbox_ascx
    Inherits Global.Web.Base.NumericTextBoxFormItem

    Private Shared _initialized As Boolean

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormBuilder/NumericTextBox.ascx"
        If Not _initialized Then
            _initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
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
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    Private Function BuildControlRadAjaxManagerProxy1() As Global.Telerik.Web.UI.RadAjaxManagerProxy
        Dim ctrl As New Global.Telerik.Web.UI.RadAjaxManagerProxy()
        Me.RadAjaxManagerProxy1 = ctrl
        ctrl.ID = "RadAjaxManagerProxy1"
        Return ctrl
    End Function

    Private Function BuildControlLabelNumericType() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelNumericType = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelNumericType"
        ctrl.EnableViewState = False
        ctrl.Text = "Type:"
        Return ctrl
    End Function

    Private Function BuildControlDropDownListNumericType() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListNumericType = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListNumericType"
        ctrl.EnumAssembly = "SolneZa.SDK.Web"
        ctrl.EnumType = "SolneZa.SDK.Web.Resources.DynamicForms.NumericType"
        ctrl.Enabled = False
        ctrl.ToolTip = "The type of formatting that will be applied to the value."
        Return ctrl
    End Function

    Private Function BuildControlLabelMinValue() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelMinValue = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelMinValue"
        ctrl.EnableViewState = False
        ctrl.Text = "Min Value:"
        Return ctrl
    End Function

    Private Sub BuildNumberFormatMinValue(ByVal format As Global.Telerik.Web.UI.NumberFormatSettings)
        format.DecimalDigits = 10
        format.AllowRounding = False
    End Sub

    Private Function BuildControlNumericTextBoxMinValue() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxMinValue = ctrl
        ctrl.SkinID = "NumericTextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxMinValue"
        ctrl.MaxValue = 70368744177664.0
        ctrl.MinValue = -70368744177664.0
        ctrl.Value = New Double?(0.0)
        ctrl.MaxLength = 15
        ctrl.EmptyMessage = "0"
        BuildNumberFormatMinValue(ctrl.NumberFormat)
        Return ctrl
    End Function

    Private Function BuildControlLabelMaxValue() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelMaxValue = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelMaxValue"
        ctrl.EnableViewState = False
        ctrl.Text = "Max Value:"
        Return ctrl
    End Function

    Private Sub BuildNumberFormatMaxValue(ByVal format As Global.Telerik.Web.UI.NumberFormatSettings)
        format.DecimalDigits = 10
        format.AllowRounding = False
    End Sub

    Private Function BuildControlNumericTextBoxMaxValue() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxMaxValue = ctrl
        ctrl.SkinID = "NumericTextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxMaxValue"
        ctrl.MaxValue = 70368744177664.0
        ctrl.MinValue = -70368744177664.0
        ctrl.Value = New Double?(65535.0)
        ctrl.EmptyMessage = "65535"
        ctrl.MaxLength = 15
        BuildNumberFormatMaxValue(ctrl.NumberFormat)
        Return ctrl
    End Function

    Private Function BuildControlLabelMaxLength() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelMaxLength = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelMaxLength"
        ctrl.EnableViewState = False
        ctrl.Text = "Max Length:"
        Return ctrl
    End Function

    Private Sub BuildNumberFormatMaxLength(ByVal format As Global.Telerik.Web.UI.NumberFormatSettings)
        format.DecimalDigits = 0
    End Sub

    Private Function BuildControlNumericTextBoxMaxLength() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxMaxLength = ctrl
        ctrl.SkinID = "NumericTextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxMaxLength"
        ctrl.MinValue = 0.0
        ctrl.Value = New Double?(0.0)
        ctrl.EmptyMessage = "0"
        ctrl.MaxLength = 14
        BuildNumberFormatMaxLength(ctrl.NumberFormat)
        Return ctrl
    End Function

    Private Function BuildControlLabelDedimalDigits() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelDedimalDigits = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelDedimalDigits"
        ctrl.EnableViewState = False
        ctrl.Text = "Decimal Digits:"
        Return ctrl
    End Function

    Private Sub BuildNumberFormatDecimalDigits(ByVal format As Global.Telerik.Web.UI.NumberFormatSettings)
        format.DecimalDigits = 0
    End Sub

    Private Function BuildControlNumericTextBoxDecimalDigits() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxDecimalDigits = ctrl
        ctrl.SkinID = "NumericTextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxDecimalDigits"
        ctrl.MaxValue = 99.0
        ctrl.MinValue = 0.0
        ctrl.Value = New Double?(2.0)
        ctrl.MaxLength = 2
        ctrl.EmptyMessage = "2"
        BuildNumberFormatDecimalDigits(ctrl.NumberFormat)
        Return ctrl
    End Function

    Private Function BuildControlLabelDecimalSeparator() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelDecimalSeparator = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelDecimalSeparator"
        ctrl.EnableViewState = False
        ctrl.Text = "Decimal Separator:"
        Return ctrl
    End Function

    Private Function BuildControlTextBoxDecimalSeparator() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxDecimalSeparator = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxDecimalSeparator"
        ctrl.Text = "."
        Return ctrl
    End Function

    Private Function BuildControlLabelGroupSeparator() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelGroupSeparator = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelGroupSeparator"
        ctrl.EnableViewState = False
        ctrl.Text = "Group Separator:"
        Return ctrl
    End Function

    Private Function BuildControlTextBoxGroupSeparator() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxGroupSeparator = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxGroupSeparator"
        ctrl.Text = ","
        Return ctrl
    End Function

    Private Function BuildControlLabelGroupSize() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelGroupSize = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelGroupSize"
        ctrl.EnableViewState = False
        ctrl.Text = "Group Size:"
        Return ctrl
    End Function

    Private Sub BuildNumberFormatGroupSize(ByVal format As Global.Telerik.Web.UI.NumberFormatSettings)
        format.DecimalDigits = 0
    End Sub

    Private Function BuildControlNumericTextBoxGroupSize() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxGroupSize = ctrl
        ctrl.SkinID = "NumericTextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxGroupSize"
        ctrl.MaxValue = 8.0
        ctrl.MinValue = 2.0
        ctrl.Value = New Double?(3.0)
        ctrl.MaxLength = 1
        ctrl.EmptyMessage = "3"
        BuildNumberFormatGroupSize(ctrl.NumberFormat)
        Return ctrl
    End Function

    Private Function BuildControlLabelNegativePattern() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelNegativePattern = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelNegativePattern"
        ctrl.EnableViewState = False
        ctrl.Text = "Negative Pattern:"
        Return ctrl
    End Function

    Private Function BuildControlTextBoxNegativePattern() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxNegativePattern = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxNegativePattern"
        ctrl.Text = "-n"
        Return ctrl
    End Function

    Private Function BuildControlLabelPositivePattern() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelPositivePattern = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelPositivePattern"
        ctrl.EnableViewState = False
        ctrl.Text = "Positive Pattern:"
        Return ctrl
    End Function

    Private Function BuildControlTextBoxPositivePattern() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxPositivePattern = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxPositivePattern"
        ctrl.Text = "n"
        Return ctrl
    End Function

    Private Function BuildControlLabelStepIncrement() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelStepIncrement = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelStepIncrement"
        ctrl.EnableViewState = False
        ctrl.Text = "Step Increment:"
        Return ctrl
    End Function

    Private Sub BuildNumberFormatStepIncrement(ByVal format As Global.Telerik.Web.UI.NumberFormatSettings)
        format.DecimalDigits = 10
        format.AllowRounding = False
    End Sub

    Private Function BuildControlNumericTextBoxStepIncrement() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxStepIncrement = ctrl
        ctrl.SkinID = "NumericTextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxStepIncrement"
        ctrl.MaxValue = 70368744177664.0
        ctrl.MinValue = -70368744177664.0
        ctrl.Value = New Double?(1.0)
        ctrl.MaxLength = 15
        ctrl.EmptyMessage = "1"
        BuildNumberFormatStepIncrement(ctrl.NumberFormat)
        Return ctrl
    End Function

    Private Function BuildControlCheckBoxShowSpinButtons() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxShowSpinButtons = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxShowSpinButtons"
        ctrl.Text = "Show spin buttons"
        Return ctrl
    End Function

    Private Function BuildControlCheckBoxWriteAllDecimals() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxWriteAllDecimals = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxWriteAllDecimals"
        ctrl.Text = "Write all decimals"
        Return ctrl
    End Function

    Private Function BuildControlCheckBoxAllowEmptyValue() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxAllowEmptyValue = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxAllowEmptyValue"
        ctrl.Text = "Allow empty value"
        Return ctrl
    End Function

    Private Function BuildPreviewLinkText() As LiteralControl
        Return New LiteralControl("[ Preview ]")
    End Function

    Private Function BuildControlLinkButtonPreview() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonPreview = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonPreview"
        Dim text As LiteralControl = BuildPreviewLinkText()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(text)
        Return ctrl
    End Function

    Private Function BuildPreviewNameIndent() As LiteralControl
        Return New LiteralControl(vbCrLf & "            ")
    End Function

    Private Function BuildControlLabelPreview() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelPreview = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelPreview"
        ctrl.EnableViewState = False
        ctrl.Text = "Preview:"
        Return ctrl
    End Function

    Private Function BuildPreviewNameCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim indent As LiteralControl = BuildPreviewNameIndent()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(indent)
        label = BuildControlLabelPreview()
        parser.AddParsedSubObject(label)
        Return cell
    End Function

    Private Function BuildPreviewValueIndent() As LiteralControl
        Return New LiteralControl(vbCrLf & "            ")
    End Function

    Private Function BuildControlNumericTextBoxPreview() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxPreview = ctrl
        ctrl.SkinID = "NumericTextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxPreview"
        Return ctrl
    End Function

    Private Function BuildPreviewValueCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim indent As LiteralControl = BuildPreviewValueIndent()
        Dim textBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(indent)
        textBox = BuildControlNumericTextBoxPreview()
        parser.AddParsedSubObject(textBox)
        Return cell
    End Function

    Private Sub BuildPreviewCells(ByVal cells As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = BuildPreviewNameCell()
        cells.Add(nameCell)
        Dim valueCell As HtmlTableCell = BuildPreviewValueCell()
        cells.Add(valueCell)
    End Sub

    Private Function BuildControlTRPreview() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.TRPreview = row
        row.ID = "TRPreview"
        row.Visible = False
        BuildPreviewCells(row.Cells)
        Return row
    End Function

    Private Sub BuildControlTree(ByVal ctrl As interface_base_usercontrols_dynamicforms_formbuilder_numerictextbox_ascx)
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(BuildControlRadAjaxManagerProxy1())
        parser.AddParsedSubObject(BuildControlLabelNumericType())
        parser.AddParsedSubObject(BuildControlDropDownListNumericType())
        parser.AddParsedSubObject(BuildControlLabelMinValue())
        parser.AddParsedSubObject(BuildControlNumericTextBoxMinValue())
        parser.AddParsedSubObject(BuildControlLabelMaxValue())
        parser.AddParsedSubObject(BuildControlNumericTextBoxMaxValue())
        parser.AddParsedSubObject(BuildControlLabelMaxLength())
        parser.AddParsedSubObject(BuildControlNumericTextBoxMaxLength())
        parser.AddParsedSubObject(BuildControlLabelDedimalDigits())
        parser.AddParsedSubObject(BuildControlNumericTextBoxDecimalDigits())
        parser.AddParsedSubObject(BuildControlLabelDecimalSeparator())
        parser.AddParsedSubObject(BuildControlTextBoxDecimalSeparator())
        parser.AddParsedSubObject(BuildControlLabelGroupSeparator())
        parser.AddParsedSubObject(BuildControlTextBoxGroupSeparator())
        parser.AddParsedSubObject(BuildControlLabelGroupSize())
        parser.AddParsedSubObject(BuildControlNumericTextBoxGroupSize())
        parser.AddParsedSubObject(BuildControlLabelNegativePattern())
        parser.AddParsedSubObject(BuildControlTextBoxNegativePattern())
        parser.AddParsedSubObject(BuildControlLabelPositivePattern())
        parser.AddParsedSubObject(BuildControlTextBoxPositivePattern())
        parser.AddParsedSubObject(BuildControlLabelStepIncrement())
        parser.AddParsedSubObject(BuildControlNumericTextBoxStepIncrement())
        parser.AddParsedSubObject(BuildControlCheckBoxShowSpinButtons())
        parser.AddParsedSubObject(BuildControlCheckBoxWriteAllDecimals())
        parser.AddParsedSubObject(BuildControlCheckBoxAllowEmptyValue())
        parser.AddParsedSubObject(BuildControlLinkButtonPreview())
        parser.AddParsedSubObject(BuildControlTRPreview())
        ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf RenderControlTree))
    End Sub

    Private Sub RenderControlTree(ByVal writer As HtmlTextWriter, ByVal container As Control)
        container.Controls(0).RenderControl(writer)
        writer.Write(vbCrLf)
        writer.Write(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        container.Controls(1).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        container.Controls(2).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        container.Controls(3).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        container.Controls(4).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        container.Controls(5).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        container.Controls(6).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        container.Controls(7).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        container.Controls(8).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        container.Controls(9).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">")
        container.Controls(10).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        container.Controls(11).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        container.Controls(12).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        container.Controls(13).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        container.Controls(14).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        container.Controls(15).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">")
        container.Controls(16).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        container.Controls(17).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        container.Controls(18).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        container.Controls(19).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        container.Controls(20).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        container.Controls(21).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        container.Controls(22).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        container.Controls(23).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        container.Controls(24).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        container.Controls(25).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        container.Controls(26).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    ")
        container.Controls(27).RenderControl(writer)
        writer.Write(vbCrLf)
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        BuildControlTree(Me)
    End Sub
End Class
End Namespace
