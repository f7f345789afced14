Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails
    
    '''<summary>
    '''__BuildControl__control1127 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1127() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1128()
        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        Dim __ctrl4 As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl5 As Global.System.Web.UI.LiteralControl
        Dim __ctrl6 As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl7 As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlNumericTextBoxCustomPort44()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control1129()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = Me.__BuildControlTextBoxCustomPort44Comments()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControl__control1130()
        __parser.AddParsedSubObject(__ctrl5)
        __ctrl6 = Me.__BuildControlLinkButtonAddAnotherPort44()
        __parser.AddParsedSubObject(__ctrl6)
        __ctrl7 = Me.__BuildControl__control1131()
        __parser.AddParsedSubObject(__ctrl7)
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(164605,Integer), CType(673,Integer), False)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1123 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control1123(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        
        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl1 = Me.__BuildControl__control1124()
        __ctrl.Add(__ctrl1)
        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl2 = Me.__BuildControl__control1127()
        __ctrl.Add(__ctrl2)
        
    End Sub
    
    '''<summary>
    '''__BuildControlTRCustomPort44 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlTRCustomPort44() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow
        
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRCustomPort44 = __ctrl
        __ctrl.ID = "TRCustomPort44"
        __ctrl.Visible = False
        Me.__BuildControl__control1123(__ctrl.Cells)
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(164278,Integer), CType(1027,Integer), False)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1132 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1132() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(165305,Integer), CType(22,Integer), True)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1135 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1135() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(165430,Integer), CType(30,Integer), True)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''LabelCustomPort45 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlLabelCustomPort45() As Global.SolneZa.SDK.Web.UI.Label
        
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomPort45 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomPort45"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 45:"
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(165460,Integer), CType(137,Integer), False)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1136 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1136() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(165597,Integer), CType(26,Integer), True)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1134 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1134() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1135()
        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlLabelCustomPort45()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control1136()
        __parser.AddParsedSubObject(__ctrl3)
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(165408,Integer), CType(220,Integer), False)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1138 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1138() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(165677,Integer), CType(30,Integer), True)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''NumericTextBoxCustomPort45 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlNumericTextBoxCustomPort45() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
        
        __ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxCustomPort45 = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxCustomPort45"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(165707,Integer), CType(249,Integer), False)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1139 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1139() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl(" ")
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(165956,Integer), CType(1,Integer), True)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''TextBoxCustomPort45Comments control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlTextBoxCustomPort45Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        
        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCustomPort45Comments = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomPort45Comments"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        __ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(165957,Integer), CType(180,Integer), False)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1140 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1140() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl(" ")
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(166137,Integer), CType(1,Integer), True)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''LinkButtonAddAnotherPort45 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlLinkButtonAddAnotherPort45() As Global.SolneZa.SDK.Web.UI.LinkButton
        
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton
        
        __ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonAddAnotherPort45 = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.Visible = False
        __ctrl.ID = "LinkButtonAddAnotherPort45"
        __ctrl.Text = "[ Add Another Port ]"
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(166138,Integer), CType(158,Integer), False)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1141 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1141() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(166296,Integer), CType(26,Integer), True)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1137 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1137() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1138()
        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        Dim __ctrl4 As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl5 As Global.System.Web.UI.LiteralControl
        Dim __ctrl6 As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl7 As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlNumericTextBoxCustomPort45()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control1139()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = Me.__BuildControlTextBoxCustomPort45Comments()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControl__control1140()
        __parser.AddParsedSubObject(__ctrl5)
        __ctrl6 = Me.__BuildControlLinkButtonAddAnotherPort45()
        __parser.AddParsedSubObject(__ctrl6)
        __ctrl7 = Me.__BuildControl__control1141()
        __parser.AddParsedSubObject(__ctrl7)
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(165654,Integer), CType(673,Integer), False)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1133 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control1133(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        
        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl1 = Me.__BuildControl__control1134()
        __ctrl.Add(__ctrl1)
        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl2 = Me.__BuildControl__control1137()
        __ctrl.Add(__ctrl2)
        
    End Sub
    
    '''<summary>
    '''__BuildControlTRCustomPort45 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlTRCustomPort45() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow
        
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRCustomPort45 = __ctrl
        __ctrl.ID = "TRCustomPort45"
        __ctrl.Visible = False
        Me.__BuildControl__control1133(__ctrl.Cells)
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(165327,Integer), CType(1027,Integer), False)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1142 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1142() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(166354,Integer), CType(22,Integer), True)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1145 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1145() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(166479,Integer), CType(30,Integer), True)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''LabelCustomPort46 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlLabelCustomPort46() As Global.SolneZa.SDK.Web.UI.Label
        
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomPort46 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomPort46"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 46:"
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(166509,Integer), CType(137,Integer), False)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1146 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1146() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(166646,Integer), CType(26,Integer), True)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1144 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1144() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1145()
        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlLabelCustomPort46()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control1146()
        __parser.AddParsedSubObject(__ctrl3)
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(166457,Integer), CType(220,Integer), False)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1148 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1148() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(166726,Integer), CType(30,Integer), True)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''NumericTextBoxCustomPort46 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlNumericTextBoxCustomPort46() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
        
        __ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxCustomPort46 = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxCustomPort46"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(166756,Integer), CType(249,Integer), False)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1149 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1149() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl(" ")
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(167005,Integer), CType(1,Integer), True)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''TextBoxCustomPort46Comments control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlTextBoxCustomPort46Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        
        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCustomPort46Comments = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomPort46Comments"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        __ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(167006,Integer), CType(180,Integer), False)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1150 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1150() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl(" ")
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(167186,Integer), CType(1,Integer), True)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''LinkButtonAddAnotherPort46 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlLinkButtonAddAnotherPort46() As Global.SolneZa.SDK.Web.UI.LinkButton
        
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton
        
        __ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonAddAnotherPort46 = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.Visible = False
        __ctrl.ID = "LinkButtonAddAnotherPort46"
        __ctrl.Text = "[ Add Another Port ]"
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(167187,Integer), CType(158,Integer), False)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1151 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1151() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(167345,Integer), CType(26,Integer), True)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1147 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1147() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1148()
        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        Dim __ctrl4 As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl5 As Global.System.Web.UI.LiteralControl
        Dim __ctrl6 As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl7 As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlNumericTextBoxCustomPort46()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control1149()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = Me.__BuildControlTextBoxCustomPort46Comments()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControl__control1150()
        __parser.AddParsedSubObject(__ctrl5)
        __ctrl6 = Me.__BuildControlLinkButtonAddAnotherPort46()
        __parser.AddParsedSubObject(__ctrl6)
        __ctrl7 = Me.__BuildControl__control1151()
        __parser.AddParsedSubObject(__ctrl7)
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(166703,Integer), CType(673,Integer), False)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1143 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control1143(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        
        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl1 = Me.__BuildControl__control1144()
        __ctrl.Add(__ctrl1)
        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl2 = Me.__BuildControl__control1147()
        __ctrl.Add(__ctrl2)
        
    End Sub
    
    '''<summary>
    '''__BuildControlTRCustomPort46 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlTRCustomPort46() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow
        
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRCustomPort46 = __ctrl
        __ctrl.ID = "TRCustomPort46"
        __ctrl.Visible = False
        Me.__BuildControl__control1143(__ctrl.Cells)
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(166376,Integer), CType(1027,Integer), False)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1152 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1152() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(167403,Integer), CType(22,Integer), True)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1155 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1155() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(167528,Integer), CType(30,Integer), True)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''LabelCustomPort47 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlLabelCustomPort47() As Global.SolneZa.SDK.Web.UI.Label
        
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomPort47 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomPort47"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 47:"
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(167558,Integer), CType(137,Integer), False)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control1156 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1156() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        __PageInspector_SetTraceData(__ctrl, Nothing, CType(167695,Integer), CType(26,Integer), True)
        Return __ctrl
        
    End Function
    
End Class
End Namespace
