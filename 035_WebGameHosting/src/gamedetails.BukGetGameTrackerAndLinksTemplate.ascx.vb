' Builds three table rows for a game details form, each pairing a caption label with a drop-down
' list, plus a closing literal that ends the table. Each row builder creates an HtmlTableRow and
' hands its Cells collection to a helper, which adds a FieldName cell and then a FieldValue cell.
' Each cell builder nests a skinned label or drop-down, sometimes between whitespace literals. The
' label, drop-down and row instances are also stored in same-named members of the class, so other
' code in the class works on the exact objects that get rendered. Each builder function passes a
' five-slot array holding its new control to __PageInspector_SetTraceData before returning that
' control.
Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP

    Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
        Inherits Web.GameHosting.GameDetails

        ''' <summary>
        ''' Returns a LiteralControl holding a line break and indentation only. Whitespace literals
        ''' like this one keep the emitted HTML indented and add nothing visible in a browser, so
        ''' changing their text changes only the page source.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1549() As LiteralControl
            Dim result As LiteralControl
            Dim control As New LiteralControl(vbCrLf & "                        ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            ' New Object(4) has five slots, because Visual Basic array bounds are inclusive. Slot
            ' 0 holds the control, slot 1 is Nothing, and slots 2 and 3 are integers that differ
            ' per control. Slot 4 is True for every plain literal in this class and False for
            ' every label, drop-down, cell and row.
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 252237
            traceData(3) = 26
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = control
            Return result
        End Function

        ''' <summary>
        ''' Same pattern as the other whitespace builders, with deeper indentation; it is rendered
        ''' just before the BukGet label inside its name cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1552() As LiteralControl
            Dim result As LiteralControl
            Dim control As New LiteralControl(vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 252348
            traceData(3) = 34
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = control
            Return result
        End Function

        ''' <summary>
        ''' Creates the BukGet caption label. It is stored in LabelBukGet before any property is
        ''' set, so the member and the rendered control are one instance.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelBukGet() As SolneZa.SDK.Web.UI.Label
            Dim result As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelBukGet = label
            ' SkinID must be set before ApplyStyleSheetSkin, because that call looks up the page's
            ' stylesheet-theme skin by this SkinID. Swapping the two lines would apply the default
            ' skin or none.
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelBukGet"
            ' With view state off, the fixed caption is not written into the page's view state.
            ' Any runtime change to Text must therefore be reapplied on every request, or a
            ' postback shows "BukGet:" again.
            label.EnableViewState = False
            label.Text = "BukGet:"
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = label
            traceData(1) = Nothing
            traceData(2) = 252382
            traceData(3) = 123
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = label
            Return result
        End Function

        ''' <summary>
        ''' Trailing whitespace literal for the BukGet name cell; it follows the label so the
        ''' closing td tag lands on its own indented line.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1553() As LiteralControl
            Dim result As LiteralControl
            Dim control As New LiteralControl(vbCrLf & "                            ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 252505
            traceData(3) = 30
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = control
            Return result
        End Function

        ''' <summary>
        ''' Builds the left-hand name cell of the BukGet row as a td element with class FieldName.
        ''' Its children are a whitespace literal, the label and another literal.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1551() As HtmlTableCell
            Dim result As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            ' SetAttribute through IAttributeAccessor writes the class attribute as a raw HTML
            ' attribute, which the stylesheet then targets. The cell has no CssClass-style
            ' property here.
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim before As LiteralControl = __BuildControl__control1552()
            Dim label As SolneZa.SDK.Web.UI.Label
            Dim after As LiteralControl
            Dim parser As IParserAccessor = cell
            ' AddParsedSubObject appends to the cell's children, and they render in the order
            ' added. The before/label/after sequence of these three calls is therefore the visible
            ' order in the output.
            parser.AddParsedSubObject(before)
            label = __BuildControlLabelBukGet()
            parser.AddParsedSubObject(label)
            after = __BuildControl__control1553()
            parser.AddParsedSubObject(after)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 252326
            traceData(3) = 214
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = cell
            Return result
        End Function

        ''' <summary>
        ''' Leading whitespace literal for the BukGet value cell, placed before the drop-down.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1555() As LiteralControl
            Dim result As LiteralControl
            Dim control As New LiteralControl(vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 252593
            traceData(3) = 34
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = control
            Return result
        End Function

        ''' <summary>
        ''' Creates the BukGet drop-down, stores it in DropDownListBukGet and skins it the same way
        ''' as the labels. No items are added here, so the list renders with no options unless other
        ''' code of the class fills this member.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListBukGet() As SolneZa.SDK.Web.UI.DropDownList
            Dim result As SolneZa.SDK.Web.UI.DropDownList
            Dim dropDown As New SolneZa.SDK.Web.UI.DropDownList()
            DropDownListBukGet = dropDown
            dropDown.SkinID = "DropDownList"
            ' As with the labels, the DropDownList SkinID has to be in place before the page skin
            ' is applied.
            dropDown.ApplyStyleSheetSkin(Me.Page)
            ' View state is left at its default here, unlike the labels. Whatever items and
            ' selection other code gives the list can then follow the control across postbacks
            ' under this ID.
            dropDown.ID = "DropDownListBukGet"
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = dropDown
            traceData(1) = Nothing
            traceData(2) = 252627
            traceData(3) = 146
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = dropDown
            Return result
        End Function

        ''' <summary>
        ''' Trailing whitespace literal for the BukGet value cell, closing the cell's indentation
        ''' after the drop-down.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1556() As LiteralControl
            Dim result As LiteralControl
            Dim control As New LiteralControl(vbCrLf & "                            ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 252773
            traceData(3) = 30
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = control
            Return result
        End Function

        ''' <summary>
        ''' Builds the right-hand value cell of the BukGet row with class FieldValue. The drop-down
        ''' sits between two whitespace literals, in the same order rule as the name cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1554() As HtmlTableCell
            Dim result As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim before As LiteralControl = __BuildControl__control1555()
            Dim dropDown As SolneZa.SDK.Web.UI.DropDownList
            Dim after As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(before)
            dropDown = __BuildControlDropDownListBukGet()
            parser.AddParsedSubObject(dropDown)
            after = __BuildControl__control1556()
            parser.AddParsedSubObject(after)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 252570
            traceData(3) = 238
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = cell
            Return result
        End Function

        ''' <summary>
        ''' Fills the BukGet row's cell collection. The name cell is added before the value cell, so
        ''' the caption is the first column and the drop-down the second. Adding them the other way
        ''' round would swap the columns.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control1550(ByVal __ctrl As HtmlTableCellCollection)
            Dim nameCell As HtmlTableCell = __BuildControl__control1551()
            __ctrl.Add(nameCell)
            Dim valueCell As HtmlTableCell = __BuildControl__control1554()
            __ctrl.Add(valueCell)
        End Sub

        ''' <summary>
        ''' Creates the BukGet row, stores it in TRBukGet and gives it a fixed ID. The member gives
        ''' the class one handle for the whole caption-and-list pair. For example, setting
        ''' TRBukGet.Visible to False omits both cells from the output.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlTRBukGet() As HtmlTableRow
            Dim result As HtmlTableRow
            Dim row As New HtmlTableRow()
            TRBukGet = row
            row.ID = "TRBukGet"
            ' Cells are built only after the row exists and has its ID, and they are added
            ' straight into row.Cells rather than collected first.
            __BuildControl__control1550(row.Cells)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = row
            traceData(1) = Nothing
            traceData(2) = 252263
            traceData(3) = 576
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = row
            Return result
        End Function

        ''' <summary>
        ''' Whitespace literal with the shallower indentation used between rows. It carries no
        ''' markup of its own.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1557() As LiteralControl
            Dim result As LiteralControl
            Dim control As New LiteralControl(vbCrLf & "                        ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 252839
            traceData(3) = 26
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = control
            Return result
        End Function

        ''' <summary>
        ''' Creates the GameTracker.com caption label and stores it in LabelGameTrackerDotCom. The
        ''' steps match the BukGet label: skin ID, skin applied, ID, view state off, fixed Text.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelGameTrackerDotCom() As SolneZa.SDK.Web.UI.Label
            Dim result As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelGameTrackerDotCom = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelGameTrackerDotCom"
            label.EnableViewState = False
            label.Text = "GameTracker.com:"
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = label
            traceData(1) = Nothing
            traceData(2) = 252961
            traceData(3) = 143
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = label
            Return result
        End Function

        ''' <summary>
        ''' The name cell of the GameTracker.com row holds only the label, with no surrounding
        ''' whitespace literals as the BukGet name cell has. The label renders directly inside the
        ''' td element, with the same visible result.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1559() As HtmlTableCell
            Dim result As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim label As SolneZa.SDK.Web.UI.Label = __BuildControlLabelGameTrackerDotCom()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(label)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 252939
            traceData(3) = 170
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = cell
            Return result
        End Function

        ''' <summary>
        ''' Leading whitespace literal for the GameTracker.com value cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1561() As LiteralControl
            Dim result As LiteralControl
            Dim control As New LiteralControl(vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 253162
            traceData(3) = 34
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = control
            Return result
        End Function

        ''' <summary>
        ''' Creates the GameTracker.com drop-down and stores it in DropDownListGameTrackerDotCom. It
        ''' has no items of its own and keeps default view state, like the BukGet list.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListGameTrackerDotCom() As SolneZa.SDK.Web.UI.DropDownList
            Dim result As SolneZa.SDK.Web.UI.DropDownList
            Dim dropDown As New SolneZa.SDK.Web.UI.DropDownList()
            DropDownListGameTrackerDotCom = dropDown
            dropDown.SkinID = "DropDownList"
            dropDown.ApplyStyleSheetSkin(Me.Page)
            dropDown.ID = "DropDownListGameTrackerDotCom"
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = dropDown
            traceData(1) = Nothing
            traceData(2) = 253196
            traceData(3) = 123
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = dropDown
            Return result
        End Function

        ''' <summary>
        ''' Trailing whitespace literal for the GameTracker.com value cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1562() As LiteralControl
            Dim result As LiteralControl
            Dim control As New LiteralControl(vbCrLf & "                            ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 253319
            traceData(3) = 30
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = control
            Return result
        End Function

        ''' <summary>
        ''' Builds the GameTracker.com value cell with class FieldValue: whitespace, the drop-down,
        ''' then whitespace, added in render order.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1560() As HtmlTableCell
            Dim result As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim before As LiteralControl = __BuildControl__control1561()
            Dim dropDown As SolneZa.SDK.Web.UI.DropDownList
            Dim after As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(before)
            dropDown = __BuildControlDropDownListGameTrackerDotCom()
            parser.AddParsedSubObject(dropDown)
            after = __BuildControl__control1562()
            parser.AddParsedSubObject(after)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 253139
            traceData(3) = 215
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = cell
            Return result
        End Function

        ''' <summary>
        ''' Adds the GameTracker.com name cell and then its value cell to the given collection; the
        ''' order sets the column order.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control1558(ByVal __ctrl As HtmlTableCellCollection)
            Dim nameCell As HtmlTableCell = __BuildControl__control1559()
            __ctrl.Add(nameCell)
            Dim valueCell As HtmlTableCell = __BuildControl__control1560()
            __ctrl.Add(valueCell)
        End Sub

        ''' <summary>
        ''' Creates the row stored in TRGameTrackerDotCom, with a fixed ID. The same Visible example
        ''' applies: hiding this row hides its caption and drop-down together.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlTRGameTrackerDotCom() As HtmlTableRow
            Dim result As HtmlTableRow
            Dim row As New HtmlTableRow()
            TRGameTrackerDotCom = row
            row.ID = "TRGameTrackerDotCom"
            __BuildControl__control1558(row.Cells)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = row
            traceData(1) = Nothing
            traceData(2) = 252865
            traceData(3) = 520
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = row
            Return result
        End Function

        ''' <summary>
        ''' Whitespace literal of the between-rows indentation, like the one built just before the
        ''' GameTracker.com label.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1563() As LiteralControl
            Dim result As LiteralControl
            Dim control As New LiteralControl(vbCrLf & "                        ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 253385
            traceData(3) = 26
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = control
            Return result
        End Function

        ''' <summary>
        ''' Creates the "Links:" caption label and stores it in LabelLinksTemplate. It follows the
        ''' same skin-then-ID order and has view state off, so any change to its Text must be redone
        ''' on each request.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelLinksTemplate() As SolneZa.SDK.Web.UI.Label
            Dim result As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelLinksTemplate = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelLinksTemplate"
            label.EnableViewState = False
            label.Text = "Links:"
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = label
            traceData(1) = Nothing
            traceData(2) = 253503
            traceData(3) = 129
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = label
            Return result
        End Function

        ''' <summary>
        ''' The name cell for the links row holds the label alone, matching the GameTracker.com name
        ''' cell rather than the BukGet one.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1565() As HtmlTableCell
            Dim result As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim label As SolneZa.SDK.Web.UI.Label = __BuildControlLabelLinksTemplate()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(label)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 253481
            traceData(3) = 156
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = cell
            Return result
        End Function

        ''' <summary>
        ''' Leading whitespace literal for the links value cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1567() As LiteralControl
            Dim result As LiteralControl
            Dim control As New LiteralControl(vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 253690
            traceData(3) = 34
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = control
            Return result
        End Function

        ''' <summary>
        ''' Creates the links drop-down and stores it in DropDownListLinksTemplate. It is skinned
        ''' like the others, has no items here and keeps default view state.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListLinksTemplate() As SolneZa.SDK.Web.UI.DropDownList
            Dim result As SolneZa.SDK.Web.UI.DropDownList
            Dim dropDown As New SolneZa.SDK.Web.UI.DropDownList()
            DropDownListLinksTemplate = dropDown
            dropDown.SkinID = "DropDownList"
            dropDown.ApplyStyleSheetSkin(Me.Page)
            dropDown.ID = "DropDownListLinksTemplate"
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = dropDown
            traceData(1) = Nothing
            traceData(2) = 253724
            traceData(3) = 119
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = dropDown
            Return result
        End Function

        ''' <summary>
        ''' Trailing whitespace literal for the links value cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1568() As LiteralControl
            Dim result As LiteralControl
            Dim control As New LiteralControl(vbCrLf & "                            ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 253843
            traceData(3) = 30
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = control
            Return result
        End Function

        ''' <summary>
        ''' Builds the links value cell with class FieldValue. Its literal, drop-down and literal
        ''' are appended in the order they render.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1566() As HtmlTableCell
            Dim result As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim before As LiteralControl = __BuildControl__control1567()
            Dim dropDown As SolneZa.SDK.Web.UI.DropDownList
            Dim after As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(before)
            dropDown = __BuildControlDropDownListLinksTemplate()
            parser.AddParsedSubObject(dropDown)
            after = __BuildControl__control1568()
            parser.AddParsedSubObject(after)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 253667
            traceData(3) = 211
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = cell
            Return result
        End Function

        ''' <summary>
        ''' Adds the links name cell first and the value cell second, giving the same two-column
        ''' layout as the other rows.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control1564(ByVal __ctrl As HtmlTableCellCollection)
            Dim nameCell As HtmlTableCell = __BuildControl__control1565()
            __ctrl.Add(nameCell)
            Dim valueCell As HtmlTableCell = __BuildControl__control1566()
            __ctrl.Add(valueCell)
        End Sub

        ''' <summary>
        ''' Creates the row stored in TRLinksTemplate with ID TRLinksTemplate. Through this member
        ''' the class can show or hide the links caption and drop-down as a unit.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlTRLinksTemplate() As HtmlTableRow
            Dim result As HtmlTableRow
            Dim row As New HtmlTableRow()
            TRLinksTemplate = row
            row.ID = "TRLinksTemplate"
            __BuildControl__control1564(row.Cells)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = row
            traceData(1) = Nothing
            traceData(2) = 253411
            traceData(3) = 498
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = row
            Return result
        End Function

        ''' <summary>
        ''' Returns a single literal that writes a full spacer row, whose one cell spans both
        ''' columns through colspan 2, followed by a closing table tag.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1569() As LiteralControl
            Dim result As LiteralControl
            ' Because this text ends the table, it has to be rendered after all three field rows.
            ' If it were added earlier, any row rendered after it would fall outside the closed
            ' table element.
            Dim control As New LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 253909
            traceData(3) = 221
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = control
            Return result
        End Function

    End Class

End Namespace
