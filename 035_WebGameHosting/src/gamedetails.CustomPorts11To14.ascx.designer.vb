Option Strict On
Option Explicit On

Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort11() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        TRCustomPort11 = row
        row.ID = "TRCustomPort11"
        row.Visible = False
        __BuildControl__control793(row.Cells)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = row
        traceData(1) = Nothing
        traceData(2) = 129661
        traceData(3) = 1027
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = row
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control802() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 130688
        traceData(3) = 22
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control805() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 130813
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort12() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelCustomPort12 = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCustomPort12"
        label.EnableViewState = False
        label.Text = "Custom Port 12:"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = label
        traceData(1) = Nothing
        traceData(2) = 130843
        traceData(3) = 137
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = label
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control806() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 130980
        traceData(3) = 26
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control804() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As LiteralControl = __BuildControl__control805()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        label = __BuildControlLabelCustomPort12()
        parser.AddParsedSubObject(label)
        trailingLiteral = __BuildControl__control806()
        parser.AddParsedSubObject(trailingLiteral)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 130791
        traceData(3) = 220
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control808() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 131060
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort12() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim result As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim numericTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxCustomPort12 = numericTextBox
        numericTextBox.SkinID = "NumericTextBoxUInt"
        numericTextBox.ApplyStyleSheetSkin(Me.Page)
        numericTextBox.ID = "NumericTextBoxCustomPort12"
        numericTextBox.EmptyMessage = "0"
        numericTextBox.ToolTip = "Use the custom ports for any additional ports you might need."
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = numericTextBox
        traceData(1) = Nothing
        traceData(2) = 131090
        traceData(3) = 249
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = numericTextBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control809() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(" ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 131339
        traceData(3) = 1
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort12Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxCustomPort12Comments = textBox
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxCustomPort12Comments"
        DirectCast(textBox, IAttributeAccessor).SetAttribute("placeholder", "Comments")
        textBox.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = textBox
        traceData(1) = Nothing
        traceData(2) = 131340
        traceData(3) = 180
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = textBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control810() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(" ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 131520
        traceData(3) = 1
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort12() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim result As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim linkButton As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonAddAnotherPort12 = linkButton
        linkButton.SkinID = "LinkButton"
        linkButton.ApplyStyleSheetSkin(Me.Page)
        linkButton.Visible = False
        linkButton.ID = "LinkButtonAddAnotherPort12"
        linkButton.Text = "[ Add Another Port ]"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = linkButton
        traceData(1) = Nothing
        traceData(2) = 131521
        traceData(3) = 158
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = linkButton
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control811() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 131679
        traceData(3) = 26
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control807() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = __BuildControl__control808()
        Dim numericTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim firstSpacer As LiteralControl
        Dim commentsTextBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim secondSpacer As LiteralControl
        Dim linkButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        numericTextBox = __BuildControlNumericTextBoxCustomPort12()
        parser.AddParsedSubObject(numericTextBox)
        firstSpacer = __BuildControl__control809()
        parser.AddParsedSubObject(firstSpacer)
        commentsTextBox = __BuildControlTextBoxCustomPort12Comments()
        parser.AddParsedSubObject(commentsTextBox)
        secondSpacer = __BuildControl__control810()
        parser.AddParsedSubObject(secondSpacer)
        linkButton = __BuildControlLinkButtonAddAnotherPort12()
        parser.AddParsedSubObject(linkButton)
        trailingLiteral = __BuildControl__control811()
        parser.AddParsedSubObject(trailingLiteral)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 131037
        traceData(3) = 673
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control803(__ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control804()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control807()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort12() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        TRCustomPort12 = row
        row.ID = "TRCustomPort12"
        row.Visible = False
        __BuildControl__control803(row.Cells)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = row
        traceData(1) = Nothing
        traceData(2) = 130710
        traceData(3) = 1027
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = row
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control812() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 131737
        traceData(3) = 22
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control815() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 131862
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort13() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelCustomPort13 = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCustomPort13"
        label.EnableViewState = False
        label.Text = "Custom Port 13:"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = label
        traceData(1) = Nothing
        traceData(2) = 131892
        traceData(3) = 137
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = label
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control816() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 132029
        traceData(3) = 26
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control814() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As LiteralControl = __BuildControl__control815()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        label = __BuildControlLabelCustomPort13()
        parser.AddParsedSubObject(label)
        trailingLiteral = __BuildControl__control816()
        parser.AddParsedSubObject(trailingLiteral)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 131840
        traceData(3) = 220
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control818() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 132109
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort13() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim result As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim numericTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxCustomPort13 = numericTextBox
        numericTextBox.SkinID = "NumericTextBoxUInt"
        numericTextBox.ApplyStyleSheetSkin(Me.Page)
        numericTextBox.ID = "NumericTextBoxCustomPort13"
        numericTextBox.EmptyMessage = "0"
        numericTextBox.ToolTip = "Use the custom ports for any additional ports you might need."
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = numericTextBox
        traceData(1) = Nothing
        traceData(2) = 132139
        traceData(3) = 249
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = numericTextBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control819() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(" ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 132388
        traceData(3) = 1
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort13Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxCustomPort13Comments = textBox
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxCustomPort13Comments"
        DirectCast(textBox, IAttributeAccessor).SetAttribute("placeholder", "Comments")
        textBox.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = textBox
        traceData(1) = Nothing
        traceData(2) = 132389
        traceData(3) = 180
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = textBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control820() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(" ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 132569
        traceData(3) = 1
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort13() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim result As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim linkButton As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonAddAnotherPort13 = linkButton
        linkButton.SkinID = "LinkButton"
        linkButton.ApplyStyleSheetSkin(Me.Page)
        linkButton.Visible = False
        linkButton.ID = "LinkButtonAddAnotherPort13"
        linkButton.Text = "[ Add Another Port ]"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = linkButton
        traceData(1) = Nothing
        traceData(2) = 132570
        traceData(3) = 158
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = linkButton
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control821() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 132728
        traceData(3) = 26
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control817() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = __BuildControl__control818()
        Dim numericTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim firstSpacer As LiteralControl
        Dim commentsTextBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim secondSpacer As LiteralControl
        Dim linkButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        numericTextBox = __BuildControlNumericTextBoxCustomPort13()
        parser.AddParsedSubObject(numericTextBox)
        firstSpacer = __BuildControl__control819()
        parser.AddParsedSubObject(firstSpacer)
        commentsTextBox = __BuildControlTextBoxCustomPort13Comments()
        parser.AddParsedSubObject(commentsTextBox)
        secondSpacer = __BuildControl__control820()
        parser.AddParsedSubObject(secondSpacer)
        linkButton = __BuildControlLinkButtonAddAnotherPort13()
        parser.AddParsedSubObject(linkButton)
        trailingLiteral = __BuildControl__control821()
        parser.AddParsedSubObject(trailingLiteral)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 132086
        traceData(3) = 673
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control813(__ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control814()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control817()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort13() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        TRCustomPort13 = row
        row.ID = "TRCustomPort13"
        row.Visible = False
        __BuildControl__control813(row.Cells)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = row
        traceData(1) = Nothing
        traceData(2) = 131759
        traceData(3) = 1027
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = row
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control822() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 132786
        traceData(3) = 22
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control825() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 132911
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort14() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelCustomPort14 = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCustomPort14"
        label.EnableViewState = False
        label.Text = "Custom Port 14:"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = label
        traceData(1) = Nothing
        traceData(2) = 132941
        traceData(3) = 137
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = label
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control826() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 133078
        traceData(3) = 26
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control824() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As LiteralControl = __BuildControl__control825()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        label = __BuildControlLabelCustomPort14()
        parser.AddParsedSubObject(label)
        trailingLiteral = __BuildControl__control826()
        parser.AddParsedSubObject(trailingLiteral)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 132889
        traceData(3) = 220
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control828() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 133158
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort14() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim result As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim numericTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxCustomPort14 = numericTextBox
        numericTextBox.SkinID = "NumericTextBoxUInt"
        numericTextBox.ApplyStyleSheetSkin(Me.Page)
        numericTextBox.ID = "NumericTextBoxCustomPort14"
        numericTextBox.EmptyMessage = "0"
        numericTextBox.ToolTip = "Use the custom ports for any additional ports you might need."
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = numericTextBox
        traceData(1) = Nothing
        traceData(2) = 133188
        traceData(3) = 249
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = numericTextBox
        Return result
    End Function

End Class
End Namespace
