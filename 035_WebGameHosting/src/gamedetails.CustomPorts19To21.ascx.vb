' Builds the server controls for three custom-port rows of a game details form, numbered 19, 20
' and 21. Each row method creates an HtmlTableRow, stores it in a field, hides it, and passes its
' Cells collection to a helper that adds a name cell and then a value cell. Each cell method calls
' smaller builders for the label, inputs and whitespace literals, and appends them in the order
' they render. Each named control is stored on Me as it is created, so the rest of the class can
' read the entered port and comment or change visibility afterwards. Where a SkinID is used, it is
' set before ApplyStyleSheetSkin, and properties set after that call override the skin.
Option Strict Off

Imports Web.GameHosting
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Web
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports SolneZa.GameHosting.SDK
Namespace Global.ASP
Partial Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Web.GameHosting.GameDetails

    ''' <summary>
    ''' Builds the free-text comment box beside the port 19 number. No SkinID is set, so
    ''' ApplyStyleSheetSkin applies only the theme's default skin for this control type, if the
    ''' theme has one.
    ''' </summary>
    Private Function __BuildControlTextBoxCustomPort19Comments() As Global.SolneZa.SDK.Web.UI.TextBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox

        ' Storing the instance in the field is what lets other code in the class read the typed
        ' comment. The return value is used only to parent the box under its cell.
        Me.TextBoxCustomPort19Comments = __ctrl
        ' The skin is applied at this point, so every property assigned on the following lines
        ' overrides what the skin set.
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        ' ASP.NET matches posted form data and view state to a control by its ID on postback.
        ' Renaming it would lose values submitted from a page rendered under the old name.
        __ctrl.ID = "TextBoxCustomPort19Comments"
        ' Set through IAttributeAccessor, so it is written into the rendered tag as a plain HTML
        ' placeholder attribute. The browser shows it only while the box is empty, and it is never
        ' part of the posted value.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        __ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Return __ctrl
    End Function

    ''' <summary>
    ''' A single space keeps the comment box and the link button from rendering flush against each
    ''' other. Each call creates a new literal because a control can have only one parent.
    ''' </summary>
    Private Function __BuildControl__control880() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(" ")

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 19 "[ Add Another Port ]" link. It starts hidden, so it renders nothing
    ''' until its Visible property is set to True.
    ''' </summary>
    Private Function __BuildControlLinkButtonAddAnotherPort19() As Global.SolneZa.SDK.Web.UI.LinkButton

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton
        __ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton

        Me.LinkButtonAddAnotherPort19 = __ctrl
        ' ApplyStyleSheetSkin looks the skin up by this SkinID, so it has to be assigned first.
        ' Moving this line below that call would leave the link unskinned.
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        ' A hidden control stays in the control tree and keeps its field reference, but neither it
        ' nor its markup is written to the response.
        __ctrl.Visible = False
        __ctrl.ID = "LinkButtonAddAnotherPort19"
        __ctrl.Text = "[ Add Another Port ]"
        Return __ctrl
    End Function

    Private Function __BuildControl__control881() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the value cell of the port 19 row. Children are appended in this order: leading
    ''' literal, number box, space, comment box, space, link, trailing whitespace. That is exactly
    ''' the render order, so moving a call reorders the output.
    ''' </summary>
    Private Function __BuildControl__control877() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        ' Renders as the HTML class attribute of the td. FieldValue marks the right-hand cell,
        ' just as FieldName marks the label cell in the other rows.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim child_1 As Global.System.Web.UI.LiteralControl = __BuildControl__control878()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_1)

        Dim child_2 As Global.SolneZa.SDK.Web.UI.NumericTextBox = __BuildControlNumericTextBoxCustomPort19()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_2)

        Dim child_3 As Global.System.Web.UI.LiteralControl = __BuildControl__control879()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_3)

        Dim child_4 As Global.SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxCustomPort19Comments()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_4)

        Dim child_5 As Global.System.Web.UI.LiteralControl = __BuildControl__control880()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_5)

        Dim child_6 As Global.SolneZa.SDK.Web.UI.LinkButton = __BuildControlLinkButtonAddAnotherPort19()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_6)

        Dim child_7 As Global.System.Web.UI.LiteralControl = __BuildControl__control881()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_7)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the port 19 row's cell collection. The cell from control874 is added first and becomes
    ''' the left column, and the value cell comes second. Swapping the Add calls would swap the
    ''' columns.
    ''' </summary>
    Private Sub __BuildControl__control873(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim child_1 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control874()

        __ctrl.Add(child_1)

        Dim child_2 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control877()

        __ctrl.Add(child_2)

    End Sub

    ''' <summary>
    ''' Builds the port 19 row and stores it in TRCustomPort19. Hiding the row hides every control
    ''' in both of its cells with one flag, while the field lets the row be shown later.
    ''' </summary>
    Private Function __BuildControlTRCustomPort19() As Global.System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow

        Me.TRCustomPort19 = __ctrl
        __ctrl.ID = "TRCustomPort19"
        ' While this stays False, the label, number box, comment box and link inside the row are
        ' not rendered at all, whatever their own Visible values are.
        __ctrl.Visible = False
        ' The helper receives the row's Cells collection rather than the row, and adds
        ' HtmlTableCell objects to it directly, in column order.
        __BuildControl__control873(__ctrl.Cells)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Returns a new literal holding a line break and indentation. It only affects the layout of
    ''' the rendered HTML source, not the page as displayed.
    ''' </summary>
    Private Function __BuildControl__control882() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")

        Return __ctrl
    End Function

    ''' <summary>
    ''' A line break and indentation that come before the port 20 label inside its cell.
    ''' </summary>
    Private Function __BuildControl__control885() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the "Custom Port 20:" label and stores it in LabelCustomPort20 so the row's caption
    ''' can be reached from the class.
    ''' </summary>
    Private Function __BuildControlLabelCustomPort20() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label

        Me.LabelCustomPort20 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomPort20"
        ' With view state off, Text is rebuilt from this method on every request. A change made to
        ' Text at run time would not survive a postback unless it is reapplied each time.
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 20:"
        Return __ctrl
    End Function

    Private Function __BuildControl__control886() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the left cell of the port 20 row: whitespace, the label, then whitespace. The
    ''' FieldName class pairs it with the FieldValue cell built next to it.
    ''' </summary>
    Private Function __BuildControl__control884() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim child_1 As Global.System.Web.UI.LiteralControl = __BuildControl__control885()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_1)

        Dim child_2 As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelCustomPort20()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_2)

        Dim child_3 As Global.System.Web.UI.LiteralControl = __BuildControl__control886()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_3)
        Return __ctrl
    End Function

    Private Function __BuildControl__control888() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 20 number box, skinned with NumericTextBoxUInt and stored in
    ''' NumericTextBoxCustomPort20 so the entered port can be read from the class.
    ''' </summary>
    Private Function __BuildControlNumericTextBoxCustomPort20() As Global.SolneZa.SDK.Web.UI.NumericTextBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox

        Me.NumericTextBoxCustomPort20 = __ctrl
        ' Assigned before ApplyStyleSheetSkin so the lookup on the next line finds this named
        ' skin. The EmptyMessage and ToolTip values set afterwards take precedence over it.
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        ' The posted value is matched to this control by its ID, so the ID has to stay the same
        ' across requests.
        __ctrl.ID = "NumericTextBoxCustomPort20"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Return __ctrl
    End Function

    Private Function __BuildControl__control889() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(" ")

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 20 comment box. It follows the same steps as the port 19 box: default skin,
    ''' a stable ID, an HTML placeholder, and wrapper CSS classes set after the skin.
    ''' </summary>
    Private Function __BuildControlTextBoxCustomPort20Comments() As Global.SolneZa.SDK.Web.UI.TextBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox

        Me.TextBoxCustomPort20Comments = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomPort20Comments"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        ' Several classes are separated by spaces. The string is assigned after
        ' ApplyStyleSheetSkin, so it replaces any wrapper class the default skin may set.
        __ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Return __ctrl
    End Function

    ''' <summary>
    ''' A single space between the comment box and the port 20 link.
    ''' </summary>
    Private Function __BuildControl__control890() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(" ")

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the hidden port 20 "[ Add Another Port ]" link, stored in LinkButtonAddAnotherPort20.
    ''' It renders only after Visible is set to True.
    ''' </summary>
    Private Function __BuildControlLinkButtonAddAnotherPort20() As Global.SolneZa.SDK.Web.UI.LinkButton

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton
        __ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton

        Me.LinkButtonAddAnotherPort20 = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.Visible = False
        __ctrl.ID = "LinkButtonAddAnotherPort20"
        __ctrl.Text = "[ Add Another Port ]"
        Return __ctrl
    End Function

    Private Function __BuildControl__control891() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the value cell of the port 20 row with the same child order as the port 19 cell:
    ''' number box, comment box, link, each separated by a literal.
    ''' </summary>
    Private Function __BuildControl__control887() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim child_1 As Global.System.Web.UI.LiteralControl = __BuildControl__control888()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_1)

        Dim child_2 As Global.SolneZa.SDK.Web.UI.NumericTextBox = __BuildControlNumericTextBoxCustomPort20()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_2)

        Dim child_3 As Global.System.Web.UI.LiteralControl = __BuildControl__control889()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_3)

        Dim child_4 As Global.SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxCustomPort20Comments()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_4)

        Dim child_5 As Global.System.Web.UI.LiteralControl = __BuildControl__control890()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_5)

        Dim child_6 As Global.SolneZa.SDK.Web.UI.LinkButton = __BuildControlLinkButtonAddAnotherPort20()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_6)

        Dim child_7 As Global.System.Web.UI.LiteralControl = __BuildControl__control891()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_7)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds the port 20 name cell first and the value cell second, giving a two-column row.
    ''' </summary>
    Private Sub __BuildControl__control883(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim child_1 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control884()

        __ctrl.Add(child_1)

        Dim child_2 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control887()

        __ctrl.Add(child_2)

    End Sub

    ''' <summary>
    ''' Builds the port 20 row, hidden by default, and stores it in TRCustomPort20. Setting its
    ''' Visible property to True reveals every control in its cells at once.
    ''' </summary>
    Private Function __BuildControlTRCustomPort20() As Global.System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow

        Me.TRCustomPort20 = __ctrl
        __ctrl.ID = "TRCustomPort20"
        __ctrl.Visible = False
        __BuildControl__control883(__ctrl.Cells)
        Return __ctrl
    End Function

    ''' <summary>
    ''' A line break and indentation literal that carries only whitespace into the rendered HTML.
    ''' </summary>
    Private Function __BuildControl__control892() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")

        Return __ctrl
    End Function

    Private Function __BuildControl__control895() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the "Custom Port 21:" label. Its view state is off for the same reason as the port 20
    ''' label: Text is reassigned here on every request.
    ''' </summary>
    Private Function __BuildControlLabelCustomPort21() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label

        Me.LabelCustomPort21 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomPort21"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 21:"
        Return __ctrl
    End Function

    Private Function __BuildControl__control896() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the left cell of the port 21 row: whitespace, the label, then whitespace. The
    ''' FieldName class is written as an HTML attribute.
    ''' </summary>
    Private Function __BuildControl__control894() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim child_1 As Global.System.Web.UI.LiteralControl = __BuildControl__control895()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_1)

        Dim child_2 As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelCustomPort21()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_2)

        Dim child_3 As Global.System.Web.UI.LiteralControl = __BuildControl__control896()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_3)
        Return __ctrl
    End Function

    Private Function __BuildControl__control898() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 21 number box with the NumericTextBoxUInt skin and stores it in
    ''' NumericTextBoxCustomPort21. Its ID must stay stable so posted values map back to it.
    ''' </summary>
    Private Function __BuildControlNumericTextBoxCustomPort21() As Global.SolneZa.SDK.Web.UI.NumericTextBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox

        Me.NumericTextBoxCustomPort21 = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxCustomPort21"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Return __ctrl
    End Function

    Private Function __BuildControl__control899() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(" ")

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 21 comment box and stores it in TextBoxCustomPort21Comments. The placeholder
    ''' is only a browser hint and is never part of the posted value.
    ''' </summary>
    Private Function __BuildControlTextBoxCustomPort21Comments() As Global.SolneZa.SDK.Web.UI.TextBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox

        Me.TextBoxCustomPort21Comments = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomPort21Comments"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        __ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Return __ctrl
    End Function

    Private Function __BuildControl__control900() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(" ")

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the hidden port 21 "[ Add Another Port ]" link. SkinID is set before the skin is
    ''' applied, and the text is set after.
    ''' </summary>
    Private Function __BuildControlLinkButtonAddAnotherPort21() As Global.SolneZa.SDK.Web.UI.LinkButton

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton
        __ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton

        Me.LinkButtonAddAnotherPort21 = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.Visible = False
        __ctrl.ID = "LinkButtonAddAnotherPort21"
        __ctrl.Text = "[ Add Another Port ]"
        Return __ctrl
    End Function

    Private Function __BuildControl__control901() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the value cell of the port 21 row. The order of the AddParsedSubObject calls fixes
    ''' the render order of the number box, comment box and link.
    ''' </summary>
    Private Function __BuildControl__control897() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim child_1 As Global.System.Web.UI.LiteralControl = __BuildControl__control898()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_1)

        Dim child_2 As Global.SolneZa.SDK.Web.UI.NumericTextBox = __BuildControlNumericTextBoxCustomPort21()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_2)

        Dim child_3 As Global.System.Web.UI.LiteralControl = __BuildControl__control899()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_3)

        Dim child_4 As Global.SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxCustomPort21Comments()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_4)

        Dim child_5 As Global.System.Web.UI.LiteralControl = __BuildControl__control900()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_5)

        Dim child_6 As Global.SolneZa.SDK.Web.UI.LinkButton = __BuildControlLinkButtonAddAnotherPort21()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_6)

        Dim child_7 As Global.System.Web.UI.LiteralControl = __BuildControl__control901()

        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(child_7)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds the port 21 cells in column order: the name cell from control894, then the value cell
    ''' from control897.
    ''' </summary>
    Private Sub __BuildControl__control893(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim child_1 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control894()

        __ctrl.Add(child_1)

        Dim child_2 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control897()

        __ctrl.Add(child_2)

    End Sub

    ''' <summary>
    ''' Builds the port 21 row, hidden by default, and stores it in TRCustomPort21. While it stays
    ''' hidden, none of the port 21 inputs are rendered.
    ''' </summary>
    Private Function __BuildControlTRCustomPort21() As Global.System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow

        Me.TRCustomPort21 = __ctrl
        __ctrl.ID = "TRCustomPort21"
        __ctrl.Visible = False
        __BuildControl__control893(__ctrl.Cells)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Returns a fresh whitespace literal. A new instance is needed for each use because a control
    ''' can belong to only one parent.
    ''' </summary>
    Private Function __BuildControl__control902() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")

        Return __ctrl
    End Function

End Class
End Namespace
