' Builds three table rows where a user enters custom ports 12, 13 and 14 for a game service, as
' part of the game details user control's control tree. Each row builder creates an HtmlTableRow,
' hides it, and has a helper fill its cells with a name cell (a skinned caption label) and then a
' value cell (a skinned numeric text box followed by a "[ Check ]" link button). Each leaf builder
' stores its control in the matching page field before configuring it, so the GameDetails
' code-behind works on the same instance that is placed in the tree. Each builder hands the
' control it made, in a five-slot array, to __PageInspector_SetTraceData before returning it.
Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
    Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
        Inherits Global.Web.GameHosting.GameDetails

        ''' <summary>
        ''' Returns a new literal holding a line break plus indentation. Whitespace literals like
        ''' this sit between elements so the rendered HTML keeps the line layout of the markup; they
        ''' carry no behaviour and can be reordered only at the cost of formatting.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control188() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                        ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            ' The trace array always has five slots: the built control, an empty second slot, two
            ' integers and a flag. The flag is True for every whitespace literal in this file and
            ' False for every label, text box, link button, cell and row.
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 31499
            traceData(3) = 26
            traceData(4) = True
            ' The array is handed to the owning control once per build, before the literal is
            ' returned and before any caller attaches it to a parent.
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Leading whitespace for the port 12 name cell; control190 appends it as that cell's first
        ''' child.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control191() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 31639
            traceData(3) = 34
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Creates the caption of the port 12 row and publishes it through the
        ''' LabelServiceCustomPort12 field.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelServiceCustomPort12() As SolneZa.SDK.Web.UI.Label
            Dim result As SolneZa.SDK.Web.UI.Label
            Dim fieldLabel As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            ' The field is assigned before any property is set, so code reading
            ' LabelServiceCustomPort12 sees the same object that control190 later appends to the
            ' cell.
            LabelServiceCustomPort12 = fieldLabel
            ' SkinID must be set before ApplyStyleSheetSkin, because that call looks up the skin
            ' by this ID in the page's style sheet theme; properties set after it, such as Text,
            ' take precedence over the skin's values.
            fieldLabel.SkinID = "Label"
            fieldLabel.ApplyStyleSheetSkin(Me.Page)
            fieldLabel.ID = "LabelServiceCustomPort12"
            ' With view state off, a caption changed at runtime is not carried across postbacks;
            ' on the next request the control is rebuilt and shows "Custom Port 12:" again.
            fieldLabel.EnableViewState = False
            fieldLabel.Text = "Custom Port 12:"
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = fieldLabel
            traceData(1) = Nothing
            traceData(2) = 31673
            traceData(3) = 144
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = fieldLabel
            Return result
        End Function

        ''' <summary>
        ''' Trailing whitespace for the port 12 name cell, at a shallower indentation than the
        ''' leading literal so the closing tag lines up in the output.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control192() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 31817
            traceData(3) = 30
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Builds the left-hand cell of the port 12 row: a td with class FieldName holding
        ''' whitespace, the caption label and more whitespace.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control190() As HtmlTableCell
            Dim result As HtmlTableCell
            ' The tag name is passed explicitly, so this cell renders as a td element.
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            ' The class is written through IAttributeAccessor straight into the cell's attribute
            ' collection, so it renders as class="FieldName" on the td.
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim leadingLiteral As LiteralControl = __BuildControl__control191()
            Dim fieldLabel As SolneZa.SDK.Web.UI.Label
            Dim trailingLiteral As LiteralControl
            ' Children are added through IParserAccessor; each call appends to the cell's
            ' Controls, so the call order below is the render order: leading whitespace, label,
            ' trailing whitespace.
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leadingLiteral)
            fieldLabel = __BuildControlLabelServiceCustomPort12()
            parser.AddParsedSubObject(fieldLabel)
            trailingLiteral = __BuildControl__control192()
            parser.AddParsedSubObject(trailingLiteral)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 31617
            traceData(3) = 235
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = cell
            Return result
        End Function

        ''' <summary>
        ''' Leading whitespace for the port 12 value cell; control193 appends it first.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control194() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 31905
            traceData(3) = 34
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Turns on rounding in the port 12 box's number format. It runs after ApplyStyleSheetSkin,
        ''' so this value wins over any AllowRounding the NumericTextBoxUInt skin might set.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control195(ByVal numberFormat As Telerik.Web.UI.NumberFormatSettings)
            numberFormat.AllowRounding = True
        End Sub

        ''' <summary>
        ''' Creates the port 12 input and publishes it through NumericTextBoxServiceCustomPort12
        ''' before configuring it, so code-behind reads and writes the value of the box that is
        ''' rendered.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxServiceCustomPort12() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim result As SolneZa.SDK.Web.UI.NumericTextBox
            Dim textBox As SolneZa.SDK.Web.UI.NumericTextBox = New SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxServiceCustomPort12 = textBox
            ' The NumericTextBoxUInt skin is applied first; EmptyMessage, ToolTip and the number
            ' format change that follow are set afterwards and so override anything the skin
            ' defines for them.
            textBox.SkinID = "NumericTextBoxUInt"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "NumericTextBoxServiceCustomPort12"
            textBox.EmptyMessage = "0"
            textBox.ToolTip = "Use the custom ports for any additional ports you might need."
            ' The box's existing NumberFormat object is passed to the helper rather than replaced,
            ' so only AllowRounding changes and every other format setting keeps what the skin and
            ' defaults gave it.
            __BuildControl__control195(textBox.NumberFormat)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = textBox
            traceData(1) = Nothing
            traceData(2) = 31939
            traceData(3) = 335
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = textBox
            Return result
        End Function

        ''' <summary>
        ''' Whitespace placed between the port 12 text box and its check link, so they render on
        ''' separate source lines with matching indentation.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control196() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 32274
            traceData(3) = 34
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Creates the "[ Check ]" link for port 12 and publishes it through
        ''' LinkButtonCheckCustomPort12; no click handler is attached in this builder.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLinkButtonCheckCustomPort12() As SolneZa.SDK.Web.UI.LinkButton
            Dim result As SolneZa.SDK.Web.UI.LinkButton
            Dim checkButton As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
            ' As with the label and text box, the field is assigned first, so the page's field and
            ' the child appended to the value cell are one object.
            LinkButtonCheckCustomPort12 = checkButton
            checkButton.SkinID = "LinkButton"
            checkButton.ApplyStyleSheetSkin(Me.Page)
            checkButton.ID = "LinkButtonCheckCustomPort12"
            checkButton.Text = "[ Check ]"
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = checkButton
            traceData(1) = Nothing
            traceData(2) = 32308
            traceData(3) = 132
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = checkButton
            Return result
        End Function

        ''' <summary>
        ''' Trailing whitespace for the port 12 value cell, shallower than the inner literals so the
        ''' closing td lines up.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control197() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 32440
            traceData(3) = 30
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Builds the right-hand cell of the port 12 row with class FieldValue: whitespace, numeric
        ''' text box, whitespace, check link and whitespace, in that order.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control193() As HtmlTableCell
            Dim result As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leadingLiteral As LiteralControl = __BuildControl__control194()
            Dim textBox As SolneZa.SDK.Web.UI.NumericTextBox
            Dim middleLiteral As LiteralControl
            Dim checkButton As SolneZa.SDK.Web.UI.LinkButton
            Dim trailingLiteral As LiteralControl
            ' As in the name cell, each AddParsedSubObject call appends, so the five calls below
            ' yield five children and the text box always renders before its check link.
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leadingLiteral)
            textBox = __BuildControlNumericTextBoxServiceCustomPort12()
            parser.AddParsedSubObject(textBox)
            middleLiteral = __BuildControl__control196()
            parser.AddParsedSubObject(middleLiteral)
            checkButton = __BuildControlLinkButtonCheckCustomPort12()
            parser.AddParsedSubObject(checkButton)
            trailingLiteral = __BuildControl__control197()
            parser.AddParsedSubObject(trailingLiteral)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 31882
            traceData(3) = 593
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = cell
            Return result
        End Function

        ''' <summary>
        ''' Fills the port 12 row's cell collection. The FieldName cell is added first and the
        ''' FieldValue cell second, giving the label-then-input column layout; reversing the two Add
        ''' calls would swap the columns.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control189(ByVal cells As HtmlTableCellCollection)
            Dim nameCell As HtmlTableCell = __BuildControl__control190()
            cells.Add(nameCell)
            Dim valueCell As HtmlTableCell = __BuildControl__control193()
            cells.Add(valueCell)
        End Sub

        ''' <summary>
        ''' Top of the port 12 chain: creates the row, records it in TRServiceCustomPort12, hides
        ''' it, then has control189 build both cells into the row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlTRServiceCustomPort12() As HtmlTableRow
            Dim result As HtmlTableRow
            Dim row As HtmlTableRow = New HtmlTableRow()
            TRServiceCustomPort12 = row
            ' Each row ID differs only by port number (12, 13, 14), which keeps the IDs unique
            ' within this control.
            row.ID = "TRServiceCustomPort12"
            ' With Visible False, the row and everything in it, including the text box and check
            ' link, render no HTML unless Visible is set to True later in the request; the
            ' controls still exist in the tree and in their fields.
            row.Visible = False
            ' The row's own Cells collection is passed in, so the cells become children of this
            ' row directly rather than being returned and attached here.
            __BuildControl__control189(row.Cells)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = row
            traceData(1) = Nothing
            traceData(2) = 31525
            traceData(3) = 981
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = row
            Return result
        End Function

        ''' <summary>
        ''' Whitespace literal at row-level indentation, the same text as control188.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control198() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                        ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 32506
            traceData(3) = 26
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Leading whitespace for the port 13 name cell; control200 appends it first.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control201() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 32646
            traceData(3) = 34
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Port 13 caption, built in the same steps as the port 12 label with only the field, ID
        ''' and text changed, so the three rows stay identical in structure.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelServiceCustomPort13() As SolneZa.SDK.Web.UI.Label
            Dim result As SolneZa.SDK.Web.UI.Label
            Dim fieldLabel As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            LabelServiceCustomPort13 = fieldLabel
            fieldLabel.SkinID = "Label"
            fieldLabel.ApplyStyleSheetSkin(Me.Page)
            fieldLabel.ID = "LabelServiceCustomPort13"
            ' View state is off here too, so a caption changed at runtime reverts to "Custom Port
            ' 13:" on the next postback.
            fieldLabel.EnableViewState = False
            fieldLabel.Text = "Custom Port 13:"
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = fieldLabel
            traceData(1) = Nothing
            traceData(2) = 32680
            traceData(3) = 144
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = fieldLabel
            Return result
        End Function

        ''' <summary>
        ''' Trailing whitespace for the port 13 name cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control202() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 32824
            traceData(3) = 30
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Port 13 name cell: a td with class FieldName whose three children are appended as
        ''' leading whitespace, label, trailing whitespace.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control200() As HtmlTableCell
            Dim result As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim leadingLiteral As LiteralControl = __BuildControl__control201()
            Dim fieldLabel As SolneZa.SDK.Web.UI.Label
            Dim trailingLiteral As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leadingLiteral)
            fieldLabel = __BuildControlLabelServiceCustomPort13()
            parser.AddParsedSubObject(fieldLabel)
            trailingLiteral = __BuildControl__control202()
            parser.AddParsedSubObject(trailingLiteral)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 32624
            traceData(3) = 235
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = cell
            Return result
        End Function

        ''' <summary>
        ''' Leading whitespace for the port 13 value cell; control203 appends it first.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control204() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 32912
            traceData(3) = 34
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Enables rounding on the port 13 number format. Each box has its own helper and is passed
        ''' its own settings object, so this change affects only the port 13 box.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control205(ByVal numberFormat As Telerik.Web.UI.NumberFormatSettings)
            numberFormat.AllowRounding = True
        End Sub

        ''' <summary>
        ''' Port 13 input, skinned with NumericTextBoxUInt and published through
        ''' NumericTextBoxServiceCustomPort13 before any property is set.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxServiceCustomPort13() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim result As SolneZa.SDK.Web.UI.NumericTextBox
            Dim textBox As SolneZa.SDK.Web.UI.NumericTextBox = New SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxServiceCustomPort13 = textBox
            textBox.SkinID = "NumericTextBoxUInt"
            ' ApplyStyleSheetSkin reads the SkinID assigned just above; if the SkinID line were
            ' moved below this call, the skin for that ID would not be applied.
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "NumericTextBoxServiceCustomPort13"
            textBox.EmptyMessage = "0"
            textBox.ToolTip = "Use the custom ports for any additional ports you might need."
            ' Runs after the skin so that AllowRounding set here is the value the box keeps.
            __BuildControl__control205(textBox.NumberFormat)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = textBox
            traceData(1) = Nothing
            traceData(2) = 32946
            traceData(3) = 335
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = textBox
            Return result
        End Function

        ''' <summary>
        ''' Whitespace separating the port 13 text box from its check link.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control206() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 33281
            traceData(3) = 34
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Port 13 "[ Check ]" link, skinned with the LinkButton skin and published through
        ''' LinkButtonCheckCustomPort13 before its properties are set.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLinkButtonCheckCustomPort13() As SolneZa.SDK.Web.UI.LinkButton
            Dim result As SolneZa.SDK.Web.UI.LinkButton
            Dim checkButton As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
            LinkButtonCheckCustomPort13 = checkButton
            checkButton.SkinID = "LinkButton"
            checkButton.ApplyStyleSheetSkin(Me.Page)
            checkButton.ID = "LinkButtonCheckCustomPort13"
            checkButton.Text = "[ Check ]"
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = checkButton
            traceData(1) = Nothing
            traceData(2) = 33315
            traceData(3) = 132
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = checkButton
            Return result
        End Function

        ''' <summary>
        ''' Trailing whitespace closing the port 13 value cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control207() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 33447
            traceData(3) = 30
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Port 13 value cell with class FieldValue; its children are, in order, whitespace, text
        ''' box, whitespace, check link, whitespace.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control203() As HtmlTableCell
            Dim result As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leadingLiteral As LiteralControl = __BuildControl__control204()
            Dim textBox As SolneZa.SDK.Web.UI.NumericTextBox
            Dim middleLiteral As LiteralControl
            Dim checkButton As SolneZa.SDK.Web.UI.LinkButton
            Dim trailingLiteral As LiteralControl
            ' Append order here is render order, matching the port 12 value cell child for child.
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leadingLiteral)
            textBox = __BuildControlNumericTextBoxServiceCustomPort13()
            parser.AddParsedSubObject(textBox)
            middleLiteral = __BuildControl__control206()
            parser.AddParsedSubObject(middleLiteral)
            checkButton = __BuildControlLinkButtonCheckCustomPort13()
            parser.AddParsedSubObject(checkButton)
            trailingLiteral = __BuildControl__control207()
            parser.AddParsedSubObject(trailingLiteral)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 32889
            traceData(3) = 593
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = cell
            Return result
        End Function

        ''' <summary>
        ''' Adds the port 13 name cell and then the value cell to the row's cells, so the label
        ''' column comes first.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control199(ByVal cells As HtmlTableCellCollection)
            Dim nameCell As HtmlTableCell = __BuildControl__control200()
            cells.Add(nameCell)
            Dim valueCell As HtmlTableCell = __BuildControl__control203()
            cells.Add(valueCell)
        End Sub

        ''' <summary>
        ''' Top of the port 13 chain, built hidden like the port 12 row. The row, its two cells and
        ''' their controls are new on every call, so calling this twice would point
        ''' TRServiceCustomPort13 and the port 13 fields at new instances.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlTRServiceCustomPort13() As HtmlTableRow
            Dim result As HtmlTableRow
            Dim row As HtmlTableRow = New HtmlTableRow()
            TRServiceCustomPort13 = row
            row.ID = "TRServiceCustomPort13"
            ' Hidden at construction; setting this row Visible also shows its label, text box and
            ' check link, since they are its descendants.
            row.Visible = False
            __BuildControl__control199(row.Cells)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = row
            traceData(1) = Nothing
            traceData(2) = 32532
            traceData(3) = 981
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = row
            Return result
        End Function

        ''' <summary>
        ''' Whitespace at row-level indentation, the same text as control188 and control198.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control208() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                        ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 33513
            traceData(3) = 26
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Leading whitespace for the port 14 name cell; control210 appends it first.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control211() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 33653
            traceData(3) = 34
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Port 14 caption, configured in the same order as the other labels: field, SkinID, skin,
        ''' ID, view state, text.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelServiceCustomPort14() As SolneZa.SDK.Web.UI.Label
            Dim result As SolneZa.SDK.Web.UI.Label
            Dim fieldLabel As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            LabelServiceCustomPort14 = fieldLabel
            fieldLabel.SkinID = "Label"
            fieldLabel.ApplyStyleSheetSkin(Me.Page)
            fieldLabel.ID = "LabelServiceCustomPort14"
            ' As for ports 12 and 13, the caption text is not kept in view state and is set afresh
            ' on each build.
            fieldLabel.EnableViewState = False
            fieldLabel.Text = "Custom Port 14:"
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = fieldLabel
            traceData(1) = Nothing
            traceData(2) = 33687
            traceData(3) = 144
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = fieldLabel
            Return result
        End Function

        ''' <summary>
        ''' Trailing whitespace for the port 14 name cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control212() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 33831
            traceData(3) = 30
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Port 14 name cell with class FieldName, holding the caption between two whitespace
        ''' literals.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control210() As HtmlTableCell
            Dim result As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim leadingLiteral As LiteralControl = __BuildControl__control211()
            Dim fieldLabel As SolneZa.SDK.Web.UI.Label
            Dim trailingLiteral As LiteralControl
            ' Each AddParsedSubObject appends, so the caption renders between the two literals.
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leadingLiteral)
            fieldLabel = __BuildControlLabelServiceCustomPort14()
            parser.AddParsedSubObject(fieldLabel)
            trailingLiteral = __BuildControl__control212()
            parser.AddParsedSubObject(trailingLiteral)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 33631
            traceData(3) = 235
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = cell
            Return result
        End Function

        ''' <summary>
        ''' Leading whitespace for the port 14 value cell; control213 appends it first.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control214() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 33919
            traceData(3) = 34
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Enables rounding on the port 14 number format, applied after the skin so it overrides
        ''' the skin's setting.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control215(ByVal numberFormat As Telerik.Web.UI.NumberFormatSettings)
            numberFormat.AllowRounding = True
        End Sub

        ''' <summary>
        ''' Port 14 input, published through NumericTextBoxServiceCustomPort14; the three custom
        ''' port boxes share the same skin, empty message and tooltip, differing only in field and
        ''' ID.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxServiceCustomPort14() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim result As SolneZa.SDK.Web.UI.NumericTextBox
            Dim textBox As SolneZa.SDK.Web.UI.NumericTextBox = New SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxServiceCustomPort14 = textBox
            textBox.SkinID = "NumericTextBoxUInt"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "NumericTextBoxServiceCustomPort14"
            textBox.EmptyMessage = "0"
            textBox.ToolTip = "Use the custom ports for any additional ports you might need."
            ' Only AllowRounding is changed on the number format; the rest stays as the skin and
            ' defaults left it.
            __BuildControl__control215(textBox.NumberFormat)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = textBox
            traceData(1) = Nothing
            traceData(2) = 33953
            traceData(3) = 335
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = textBox
            Return result
        End Function

        ''' <summary>
        ''' Whitespace separating the port 14 text box from its check link.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control216() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 34288
            traceData(3) = 34
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Port 14 "[ Check ]" link, published through LinkButtonCheckCustomPort14 before it is
        ''' skinned and labelled.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLinkButtonCheckCustomPort14() As SolneZa.SDK.Web.UI.LinkButton
            Dim result As SolneZa.SDK.Web.UI.LinkButton
            Dim checkButton As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
            LinkButtonCheckCustomPort14 = checkButton
            checkButton.SkinID = "LinkButton"
            checkButton.ApplyStyleSheetSkin(Me.Page)
            checkButton.ID = "LinkButtonCheckCustomPort14"
            checkButton.Text = "[ Check ]"
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = checkButton
            traceData(1) = Nothing
            traceData(2) = 34322
            traceData(3) = 132
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = checkButton
            Return result
        End Function

        ''' <summary>
        ''' Trailing whitespace closing the port 14 value cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control217() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 34454
            traceData(3) = 30
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Port 14 value cell with class FieldValue: builds the text box and check link and appends
        ''' them between whitespace literals.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control213() As HtmlTableCell
            Dim result As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leadingLiteral As LiteralControl = __BuildControl__control214()
            Dim textBox As SolneZa.SDK.Web.UI.NumericTextBox
            Dim middleLiteral As LiteralControl
            Dim checkButton As SolneZa.SDK.Web.UI.LinkButton
            Dim trailingLiteral As LiteralControl
            ' Five appends in the same order as the other value cells, so the text box precedes
            ' the check link in the rendered cell.
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leadingLiteral)
            textBox = __BuildControlNumericTextBoxServiceCustomPort14()
            parser.AddParsedSubObject(textBox)
            middleLiteral = __BuildControl__control216()
            parser.AddParsedSubObject(middleLiteral)
            checkButton = __BuildControlLinkButtonCheckCustomPort14()
            parser.AddParsedSubObject(checkButton)
            trailingLiteral = __BuildControl__control217()
            parser.AddParsedSubObject(trailingLiteral)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 33896
            traceData(3) = 593
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = cell
            Return result
        End Function

    End Class
End Namespace
