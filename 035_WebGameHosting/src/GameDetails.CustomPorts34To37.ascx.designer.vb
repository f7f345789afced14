Option Strict On
Option Explicit On


Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    '''<summary>
    '''Control __BuildControl__control1031.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1031() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 154757, 26, True)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1027.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1027() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1028()
        Dim numericTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literal3 As Global.System.Web.UI.LiteralControl
        Dim linkButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim literal4 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)

        parser.AddParsedSubObject(literal1)
        numericTextBox = Me.__BuildControlNumericTextBoxCustomPort34()
        parser.AddParsedSubObject(numericTextBox)
        literal2 = Me.__BuildControl__control1029()
        parser.AddParsedSubObject(literal2)
        textBox = Me.__BuildControlTextBoxCustomPort34Comments()
        parser.AddParsedSubObject(textBox)
        literal3 = Me.__BuildControl__control1030()
        parser.AddParsedSubObject(literal3)
        linkButton = Me.__BuildControlLinkButtonAddAnotherPort34()
        parser.AddParsedSubObject(linkButton)
        literal4 = Me.__BuildControl__control1031()
        parser.AddParsedSubObject(literal4)
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 154115, 673, False)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1023.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control1023(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control1024()
        __ctrl.Add(nameCell)

        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control1027()
        __ctrl.Add(valueCell)

    End Sub

    '''<summary>
    '''Control TRCustomPort34.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlTRCustomPort34() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow

        Me.TRCustomPort34 = ctrl
        ctrl.ID = "TRCustomPort34"
        ctrl.Visible = False
        Me.__BuildControl__control1023(ctrl.Cells)
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 153788, 1027, False)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1032.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1032() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 154815, 22, True)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1035.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1035() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 154940, 30, True)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control LabelCustomPort35.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLabelCustomPort35() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label

        Me.LabelCustomPort35 = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCustomPort35"
        ctrl.EnableViewState = False
        ctrl.Text = "Custom Port 35:"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 154970, 137, False)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1036.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1036() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 155107, 26, True)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1034.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1034() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literal1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1035()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)

        parser.AddParsedSubObject(literal1)
        label = Me.__BuildControlLabelCustomPort35()
        parser.AddParsedSubObject(label)
        literal2 = Me.__BuildControl__control1036()
        parser.AddParsedSubObject(literal2)
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 154918, 220, False)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1038.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1038() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 155187, 30, True)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control NumericTextBoxCustomPort35.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlNumericTextBoxCustomPort35() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim result As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox = New Global.SolneZa.SDK.Web.UI.NumericTextBox

        Me.NumericTextBoxCustomPort35 = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxCustomPort35"
        ctrl.EmptyMessage = "0"
        ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 155217, 249, False)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1039.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1039() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(" ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 155466, 1, True)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control TextBoxCustomPort35Comments.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlTextBoxCustomPort35Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox

        Me.TextBoxCustomPort35Comments = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxCustomPort35Comments"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 155467, 180, False)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1040.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1040() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(" ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 155647, 1, True)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control LinkButtonAddAnotherPort35.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLinkButtonAddAnotherPort35() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim result As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton

        Me.LinkButtonAddAnotherPort35 = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Visible = False
        ctrl.ID = "LinkButtonAddAnotherPort35"
        ctrl.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 155648, 158, False)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1041.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1041() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 155806, 26, True)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1037.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1037() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1038()
        Dim numericTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literal3 As Global.System.Web.UI.LiteralControl
        Dim linkButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim literal4 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)

        parser.AddParsedSubObject(literal1)
        numericTextBox = Me.__BuildControlNumericTextBoxCustomPort35()
        parser.AddParsedSubObject(numericTextBox)
        literal2 = Me.__BuildControl__control1039()
        parser.AddParsedSubObject(literal2)
        textBox = Me.__BuildControlTextBoxCustomPort35Comments()
        parser.AddParsedSubObject(textBox)
        literal3 = Me.__BuildControl__control1040()
        parser.AddParsedSubObject(literal3)
        linkButton = Me.__BuildControlLinkButtonAddAnotherPort35()
        parser.AddParsedSubObject(linkButton)
        literal4 = Me.__BuildControl__control1041()
        parser.AddParsedSubObject(literal4)
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 155164, 673, False)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1033.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control1033(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control1034()
        __ctrl.Add(nameCell)

        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control1037()
        __ctrl.Add(valueCell)

    End Sub

    '''<summary>
    '''Control TRCustomPort35.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlTRCustomPort35() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow

        Me.TRCustomPort35 = ctrl
        ctrl.ID = "TRCustomPort35"
        ctrl.Visible = False
        Me.__BuildControl__control1033(ctrl.Cells)
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 154837, 1027, False)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1042.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1042() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 155864, 22, True)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1045.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1045() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 155989, 30, True)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control LabelCustomPort36.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLabelCustomPort36() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label

        Me.LabelCustomPort36 = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCustomPort36"
        ctrl.EnableViewState = False
        ctrl.Text = "Custom Port 36:"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 156019, 137, False)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1046.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1046() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 156156, 26, True)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1044.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1044() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literal1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1045()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)

        parser.AddParsedSubObject(literal1)
        label = Me.__BuildControlLabelCustomPort36()
        parser.AddParsedSubObject(label)
        literal2 = Me.__BuildControl__control1046()
        parser.AddParsedSubObject(literal2)
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 155967, 220, False)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1048.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1048() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 156236, 30, True)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control NumericTextBoxCustomPort36.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlNumericTextBoxCustomPort36() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim result As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox = New Global.SolneZa.SDK.Web.UI.NumericTextBox

        Me.NumericTextBoxCustomPort36 = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxCustomPort36"
        ctrl.EmptyMessage = "0"
        ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 156266, 249, False)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1049.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1049() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(" ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 156515, 1, True)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control TextBoxCustomPort36Comments.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlTextBoxCustomPort36Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox

        Me.TextBoxCustomPort36Comments = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxCustomPort36Comments"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 156516, 180, False)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1050.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1050() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(" ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 156696, 1, True)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control LinkButtonAddAnotherPort36.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLinkButtonAddAnotherPort36() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim result As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton

        Me.LinkButtonAddAnotherPort36 = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Visible = False
        ctrl.ID = "LinkButtonAddAnotherPort36"
        ctrl.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 156697, 158, False)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1051.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1051() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 156855, 26, True)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1047.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1047() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1048()
        Dim numericTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literal3 As Global.System.Web.UI.LiteralControl
        Dim linkButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim literal4 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)

        parser.AddParsedSubObject(literal1)
        numericTextBox = Me.__BuildControlNumericTextBoxCustomPort36()
        parser.AddParsedSubObject(numericTextBox)
        literal2 = Me.__BuildControl__control1049()
        parser.AddParsedSubObject(literal2)
        textBox = Me.__BuildControlTextBoxCustomPort36Comments()
        parser.AddParsedSubObject(textBox)
        literal3 = Me.__BuildControl__control1050()
        parser.AddParsedSubObject(literal3)
        linkButton = Me.__BuildControlLinkButtonAddAnotherPort36()
        parser.AddParsedSubObject(linkButton)
        literal4 = Me.__BuildControl__control1051()
        parser.AddParsedSubObject(literal4)
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 156213, 673, False)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1043.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control1043(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control1044()
        __ctrl.Add(nameCell)

        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control1047()
        __ctrl.Add(valueCell)

    End Sub

    '''<summary>
    '''Control TRCustomPort36.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlTRCustomPort36() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow

        Me.TRCustomPort36 = ctrl
        ctrl.ID = "TRCustomPort36"
        ctrl.Visible = False
        Me.__BuildControl__control1043(ctrl.Cells)
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 155886, 1027, False)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1052.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1052() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 156913, 22, True)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1055.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1055() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 157038, 30, True)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control LabelCustomPort37.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLabelCustomPort37() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label

        Me.LabelCustomPort37 = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCustomPort37"
        ctrl.EnableViewState = False
        ctrl.Text = "Custom Port 37:"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 157068, 137, False)
        result = ctrl
        Return result
    End Function

    '''<summary>
    '''Control __BuildControl__control1056.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control1056() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 157205, 26, True)
        result = ctrl
        Return result
    End Function
End Class
End Namespace
