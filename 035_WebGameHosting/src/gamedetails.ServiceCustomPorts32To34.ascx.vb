' Builds the table rows for custom ports 32, 33 and 34, each pairing a caption with a numeric
' input and a "[ Check ]" link. For each port, a row builder hands its cell collection to a filler
' sub, which calls a name-cell builder and a value-cell builder. These in turn call the leaf
' builders for the label, the numeric box, the link button and the whitespace literals between
' them. Every named control is stored in a class field as soon as it is created, so other members
' of the partial class can reach it directly. Rows start hidden, so nothing for a port renders
' until code makes its row visible. Every builder finishes the same way: it passes a five-slot
' array to __PageInspector_SetTraceData and then returns the new control.
Imports Web.GameHosting
Imports System.Diagnostics
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK
Imports SolneZa.SDK.Web

Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Web.GameHosting.GameDetails

    ''' <summary>
    ''' Returns a literal holding a line break and 24 spaces, which is shallower than the 32- and
    ''' 28-space literals used inside the cells. DebuggerNonUserCode on this and every other builder
    ''' makes the debugger step over them by default, so breakpoints belong in the code that uses
    ''' the controls.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control388() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        ' VB array bounds are inclusive, so New Object(4) gives five slots, 0 through 4. These
        ' match the indices filled below.
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        ' Slot 0 is always the new control and slot 1 is always Nothing in this file. Slots 2 and
        ' 3 are fixed integers that differ per builder.
        traceData(1) = Nothing
        traceData(2) = 51639
        traceData(3) = 26
        ' Slot 4 is True in every literal builder here and False in every label, box, button, cell
        ' and row builder.
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns a literal of a line break and 32 spaces. It becomes the first child of the port 32
    ''' caption cell built in __BuildControl__control390.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control391() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 51779
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Creates the port 32 caption label. It assigns the label to the LabelServiceCustomPort32
    ''' field right after construction, so the field refers to the exact instance that ends up in
    ''' the cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelServiceCustomPort32() As SolneZa.SDK.Web.UI.Label
        Dim result As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelServiceCustomPort32 = ctrl
        ' SkinID must be set before ApplyStyleSheetSkin, because the skin is chosen by it. ID,
        ' EnableViewState and Text are assigned afterwards, so they override anything the "Label"
        ' skin supplies.
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelServiceCustomPort32"
        ' With view state off, a caption changed by code is not carried across a postback. The
        ' label shows "Custom Port 32:" again on the next request unless code sets it each time.
        ctrl.EnableViewState = False
        ctrl.Text = "Custom Port 32:"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 51813
        traceData(3) = 144
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns a line break and 28 spaces. This is always the last child of a cell in this file.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control392() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 51957
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the caption cell for port 32 as a td element. Its three children are added in order:
    ''' the 32-space literal, the label and the 28-space literal.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control390() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ' The class is set through IAttributeAccessor, so it is written straight into the rendered
        ' td. Caption cells use "FieldName" and value cells use "FieldValue".
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As LiteralControl = __BuildControl__control391()
        Dim nameLabel As SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As LiteralControl
        ' AddParsedSubObject appends each child in call order, and children render in that order.
        ' Swapping two of these calls would move the label relative to its surrounding whitespace.
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        nameLabel = __BuildControlLabelServiceCustomPort32()
        parser.AddParsedSubObject(nameLabel)
        trailingLiteral = __BuildControl__control392()
        parser.AddParsedSubObject(trailingLiteral)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 51757
        traceData(3) = 235
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns a line break and 32 spaces. It is the first child of the port 32 value cell built in
    ''' __BuildControl__control393.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control394() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 52045
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Receives the NumberFormat settings of the port 32 box and turns on AllowRounding. Each box
    ''' has its own sub of this shape, so changing this one affects only port 32.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control395(ByVal __ctrl As Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    ''' <summary>
    ''' Creates the port 32 numeric box and stores it in NumericTextBoxServiceCustomPort32 before
    ''' configuring it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxServiceCustomPort32() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim result As SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As SolneZa.SDK.Web.UI.NumericTextBox = New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxServiceCustomPort32 = ctrl
        ' Applying the "NumericTextBoxUInt" skin first lets the ID, EmptyMessage, ToolTip and
        ' number-format settings below take precedence over it.
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxServiceCustomPort32"
        ' EmptyMessage is the text shown while the box is blank; it is not a value. Code reading
        ' the box should treat an untouched box as empty rather than as zero.
        ctrl.EmptyMessage = "0"
        ' All three ports use this same tooltip, so editing it here changes only port 32.
        ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        ' The number format is configured after the skin is applied, so AllowRounding ends up True
        ' whatever the skin set.
        __BuildControl__control395(ctrl.NumberFormat)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 52079
        traceData(3) = 335
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns a line break and 32 spaces. It sits between the port 32 box and its check link.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control396() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 52414
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Creates the port 32 check link and stores it in LinkButtonCheckCustomPort32. A LinkButton
    ''' posts the form back when clicked, and the port number in its ID keeps each of the three
    ''' links a distinct postback source.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonCheckCustomPort32() As SolneZa.SDK.Web.UI.LinkButton
        Dim result As SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonCheckCustomPort32 = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonCheckCustomPort32"
        ' Unlike the labels, this control leaves view state at its default. Only its skin, ID and
        ' text are set after construction.
        ctrl.Text = "[ Check ]"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 52448
        traceData(3) = 132
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns a line break and 28 spaces, which closes the port 32 value cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control397() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 52580
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the port 32 value cell with five children in this order: 32-space literal, numeric
    ''' box, 32-space literal, check link and 28-space literal. As a result the box always renders
    ''' to the left of its link.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control393() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ' "FieldValue" pairs with the "FieldName" class on the caption cell beside it.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = __BuildControl__control394()
        Dim numericBox As SolneZa.SDK.Web.UI.NumericTextBox
        Dim middleLiteral As LiteralControl
        Dim checkButton As SolneZa.SDK.Web.UI.LinkButton
        Dim trailingLiteral As LiteralControl
        ' Each leaf builder is called immediately before its AddParsedSubObject. This makes the
        ' order of these calls the order of the rendered markup.
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        numericBox = __BuildControlNumericTextBoxServiceCustomPort32()
        parser.AddParsedSubObject(numericBox)
        middleLiteral = __BuildControl__control396()
        parser.AddParsedSubObject(middleLiteral)
        checkButton = __BuildControlLinkButtonCheckCustomPort32()
        parser.AddParsedSubObject(checkButton)
        trailingLiteral = __BuildControl__control397()
        parser.AddParsedSubObject(trailingLiteral)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 52022
        traceData(3) = 593
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Adds the caption cell first and the value cell second, so the row's columns read caption
    ''' then input. Reversing the two Add calls would swap the columns.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control389(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control390()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control393()
        __ctrl.Add(valueCell)
    End Sub

    ''' <summary>
    ''' Top of the port 32 subtree. It produces a row holding two cells, which hold three and five
    ''' children respectively. The row is stored in TRServiceCustomPort32 so other code can toggle
    ''' it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTRServiceCustomPort32() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim ctrl As HtmlTableRow = New HtmlTableRow()
        TRServiceCustomPort32 = ctrl
        ctrl.ID = "TRServiceCustomPort32"
        ' A row with Visible False is not rendered, and neither is anything inside it. Its label,
        ' box and link still exist and remain reachable through their fields, so code can fill
        ' them before showing the row.
        ctrl.Visible = False
        ' The cells are built after the row is hidden. Visibility is checked at render time, so
        ' this order does not matter.
        __BuildControl__control389(ctrl.Cells)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 51665
        traceData(3) = 981
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns a line break and 24 spaces, the same text as __BuildControl__control388.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control398() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 52646
        traceData(3) = 26
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns a line break and 32 spaces. It is the first child of the port 33 caption cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control401() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 52786
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Creates the port 33 caption label and stores it in LabelServiceCustomPort33. It follows the
    ''' same skin-then-override order as the port 32 label.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelServiceCustomPort33() As SolneZa.SDK.Web.UI.Label
        Dim result As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelServiceCustomPort33 = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelServiceCustomPort33"
        ' As with port 32, view state is off, so a caption changed by code falls back to "Custom
        ' Port 33:" on each postback unless it is set again.
        ctrl.EnableViewState = False
        ctrl.Text = "Custom Port 33:"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 52820
        traceData(3) = 144
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns a line break and 28 spaces, which closes the port 33 caption cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control402() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 52964
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the port 33 caption cell: a "FieldName" td holding the 32-space literal, the label
    ''' and the 28-space literal, in that order.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control400() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As LiteralControl = __BuildControl__control401()
        Dim nameLabel As SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        nameLabel = __BuildControlLabelServiceCustomPort33()
        parser.AddParsedSubObject(nameLabel)
        trailingLiteral = __BuildControl__control402()
        parser.AddParsedSubObject(trailingLiteral)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 52764
        traceData(3) = 235
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns a line break and 32 spaces. It is the first child of the port 33 value cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control404() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 53052
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Turns on AllowRounding for the port 33 box's number format only.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control405(ByVal __ctrl As Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    ''' <summary>
    ''' Creates the port 33 numeric box, stores it in NumericTextBoxServiceCustomPort33, applies the
    ''' "NumericTextBoxUInt" skin and then sets the overriding properties.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxServiceCustomPort33() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim result As SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As SolneZa.SDK.Web.UI.NumericTextBox = New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxServiceCustomPort33 = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxServiceCustomPort33"
        ctrl.EmptyMessage = "0"
        ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        ' As with port 32, rounding is set after the skin has been applied, so AllowRounding stays
        ' True.
        __BuildControl__control405(ctrl.NumberFormat)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 53086
        traceData(3) = 335
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns a line break and 32 spaces. It separates the port 33 box from its check link.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control406() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 53421
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Creates the port 33 check link and stores it in LinkButtonCheckCustomPort33. Its distinct ID
    ''' separates its postbacks from those of the other ports.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonCheckCustomPort33() As SolneZa.SDK.Web.UI.LinkButton
        Dim result As SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonCheckCustomPort33 = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonCheckCustomPort33"
        ctrl.Text = "[ Check ]"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 53455
        traceData(3) = 132
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns a line break and 28 spaces, which closes the port 33 value cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control407() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 53587
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the port 33 value cell with the same five children in the same order as port 32:
    ''' literal, box, literal, link, literal.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control403() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = __BuildControl__control404()
        Dim numericBox As SolneZa.SDK.Web.UI.NumericTextBox
        Dim middleLiteral As LiteralControl
        Dim checkButton As SolneZa.SDK.Web.UI.LinkButton
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        numericBox = __BuildControlNumericTextBoxServiceCustomPort33()
        parser.AddParsedSubObject(numericBox)
        middleLiteral = __BuildControl__control406()
        parser.AddParsedSubObject(middleLiteral)
        checkButton = __BuildControlLinkButtonCheckCustomPort33()
        parser.AddParsedSubObject(checkButton)
        trailingLiteral = __BuildControl__control407()
        parser.AddParsedSubObject(trailingLiteral)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 53029
        traceData(3) = 593
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Adds the port 33 caption cell before the value cell, keeping the same column order as port
    ''' 32.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control399(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control400()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control403()
        __ctrl.Add(valueCell)
    End Sub

    ''' <summary>
    ''' Builds the hidden port 33 row, stores it in TRServiceCustomPort33 and fills its cells.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTRServiceCustomPort33() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim ctrl As HtmlTableRow = New HtmlTableRow()
        TRServiceCustomPort33 = ctrl
        ctrl.ID = "TRServiceCustomPort33"
        ' The port 33 row stays out of the rendered page until code sets
        ' TRServiceCustomPort33.Visible to True.
        ctrl.Visible = False
        __BuildControl__control399(ctrl.Cells)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 52672
        traceData(3) = 981
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns a line break and 24 spaces, the same text as the other 24-space literals.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control408() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 53653
        traceData(3) = 26
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns a line break and 32 spaces. It is the first child of the port 34 caption cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control411() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 53793
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Creates the port 34 caption label and stores it in LabelServiceCustomPort34. Its text is not
    ''' kept in view state.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelServiceCustomPort34() As SolneZa.SDK.Web.UI.Label
        Dim result As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelServiceCustomPort34 = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelServiceCustomPort34"
        ctrl.EnableViewState = False
        ctrl.Text = "Custom Port 34:"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 53827
        traceData(3) = 144
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns a line break and 28 spaces, which closes the port 34 caption cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control412() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 53971
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the port 34 caption cell: a "FieldName" td holding the 32-space literal, the label
    ''' and the 28-space literal, in that order.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control410() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As LiteralControl = __BuildControl__control411()
        Dim nameLabel As SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        nameLabel = __BuildControlLabelServiceCustomPort34()
        parser.AddParsedSubObject(nameLabel)
        trailingLiteral = __BuildControl__control412()
        parser.AddParsedSubObject(trailingLiteral)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 53771
        traceData(3) = 235
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns a line break and 32 spaces. It is the first child of the port 34 value cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control414() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 54059
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Turns on AllowRounding for the port 34 box's number format only.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control415(ByVal __ctrl As Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    ''' <summary>
    ''' Creates the port 34 numeric box and stores it in NumericTextBoxServiceCustomPort34. Like the
    ''' other two boxes, a blank value shows the "0" empty message.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxServiceCustomPort34() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim result As SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As SolneZa.SDK.Web.UI.NumericTextBox = New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxServiceCustomPort34 = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxServiceCustomPort34"
        ctrl.EmptyMessage = "0"
        ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        ' Rounding is configured after the skin is applied, matching the other two ports.
        __BuildControl__control415(ctrl.NumberFormat)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 54093
        traceData(3) = 335
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns a line break and 32 spaces. It separates the port 34 box from its check link.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control416() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 54428
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Creates the port 34 check link and stores it in LinkButtonCheckCustomPort34 with the same "[
    ''' Check ]" text.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonCheckCustomPort34() As SolneZa.SDK.Web.UI.LinkButton
        Dim result As SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonCheckCustomPort34 = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonCheckCustomPort34"
        ctrl.Text = "[ Check ]"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 54462
        traceData(3) = 132
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns a line break and 28 spaces, which closes the port 34 value cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control417() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 54594
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the port 34 value cell as a "FieldValue" td with children in this order: literal,
    ''' numeric box, literal, check link, literal.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control413() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = __BuildControl__control414()
        Dim numericBox As SolneZa.SDK.Web.UI.NumericTextBox
        Dim middleLiteral As LiteralControl
        Dim checkButton As SolneZa.SDK.Web.UI.LinkButton
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = ctrl
        ' As in the other value cells, the order of the AddParsedSubObject calls fixes where the
        ' box and link render.
        parser.AddParsedSubObject(leadingLiteral)
        numericBox = __BuildControlNumericTextBoxServiceCustomPort34()
        parser.AddParsedSubObject(numericBox)
        middleLiteral = __BuildControl__control416()
        parser.AddParsedSubObject(middleLiteral)
        checkButton = __BuildControlLinkButtonCheckCustomPort34()
        parser.AddParsedSubObject(checkButton)
        trailingLiteral = __BuildControl__control417()
        parser.AddParsedSubObject(trailingLiteral)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        ' Slots 2 and 3 differ from those of the port 32 and 33 value cells, while slot 4 stays
        ' False as in every non-literal builder.
        traceData(2) = 54036
        traceData(3) = 593
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

End Class
End Namespace
