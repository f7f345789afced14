' Builds, in code, the server-control tree for the "Custom Port" form rows 20 to 23 of the game
' details user control. Each row builder creates a hidden table row and hands its cell collection
' to a cell-list routine. That routine appends a label cell (class FieldName) and a value cell
' (class FieldValue). The value cell holds a numeric text box and a "[ Check ]" link button, with
' whitespace literals between them. Every named control is stored in its class field before it is
' configured, so page code reads and changes the same instance that gets rendered.
Imports Web.GameHosting
#Region "Imports"

Imports System
Imports System.Drawing
Imports System.Web
Imports System.Web.HttpContext
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebControl

Imports SolneZa.Interfaces
Imports SolneZa.Interfaces.Common
Imports SolneZa.GameHosting.SDK
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Scheduling
Imports SolneZa.SDK.Web
Imports SolneZa.SDK.Web.UI
Imports SolneZa.SDK.Web.UI.JQuery
Imports Telerik.Web.UI

#End Region

Namespace Global.ASP

    Partial Class interface_gamehosting_usercontrols_gamedetails_ascx
        Inherits Web.GameHosting.GameDetails

#Region "Web Form Designer Generated Code"

        ''' <summary>
        ''' DebuggerNonUserCode makes the debugger step over this builder by default, as it does for
        ''' every builder below, so breakpoints belong in page event code rather than here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlLinkButtonCheckCustomPort20() As SolneZa.SDK.Web.UI.LinkButton

            Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton

            ' The new button is stored in the field first and then aliased locally, so later page
            ' code that touches LinkButtonCheckCustomPort20 sees exactly this instance in the
            ' tree.
            Me.LinkButtonCheckCustomPort20 = New SolneZa.SDK.Web.UI.LinkButton()
            __ctrl = Me.LinkButtonCheckCustomPort20

            ' SkinID must be set before ApplyStyleSheetSkin, because the skin lookup uses it; with
            ' an unknown skin ID the theme has nothing to apply.
            __ctrl.SkinID = "LinkButton"
            ' The skin is applied before ID and Text are set, so the values assigned on the
            ' following lines win over any the skin supplies; moving this call lower would let the
            ' theme overwrite them.
            __ctrl.ApplyStyleSheetSkin(Page)
            ' The ID is unique only inside this user control's naming container, so the rendered
            ' client id gets the container's prefix; change it and lookups by this ID elsewhere
            ' stop matching.
            __ctrl.ID = "LinkButtonCheckCustomPort20"
            ' Static caption of the button; the brackets are literal text, not markup.
            __ctrl.Text = "[ Check ]"
            Return __ctrl

        End Function

        ''' <summary>
        ''' Returns a literal holding a line break plus indentation, which keeps the rendered HTML
        ''' laid out like the markup; it emits no tag of its own.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control277() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            ' The string is fixed at construction and rendered verbatim, so the whitespace here
            ' appears unchanged in the page source.
            __ctrl = New System.Web.UI.LiteralControl(ControlChars.NewLine & "                            ")

            Return __ctrl

        End Function

        ''' <summary>
        ''' Assembles the value cell of row 20 as five children in render order: whitespace, numeric
        ''' box, whitespace, check button, whitespace.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control273() As System.Web.UI.HtmlControls.HtmlTableCell

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            ' Setting the class through IAttributeAccessor puts it in the cell's attribute
            ' collection, so it renders as class="FieldValue" on the td tag.
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")

            ' Each child builder runs exactly once per tree build, so the field it assigns points
            ' at the single instance added here.
            Dim __ctrl1 As System.Web.UI.LiteralControl = __BuildControl__control274()

            __ctrl.Controls.Add(__ctrl1)

            ' The numeric box is added before the button, so it renders to the button's left and
            ' sits at a lower index in Controls.
            Dim __ctrl2 As SolneZa.SDK.Web.UI.NumericTextBox = __BuildControlNumericTextBoxServiceCustomPort20()

            __ctrl.Controls.Add(__ctrl2)

            Dim __ctrl3 As System.Web.UI.LiteralControl = __BuildControl__control276()

            __ctrl.Controls.Add(__ctrl3)

            ' The check button is built after the box; positional lookups in this cell's Controls
            ' rely on this order.
            Dim __ctrl4 As SolneZa.SDK.Web.UI.LinkButton = __BuildControlLinkButtonCheckCustomPort20()

            __ctrl.Controls.Add(__ctrl4)

            ' The closing literal keeps the cell's end tag on its own indented line.
            Dim __ctrl5 As System.Web.UI.LiteralControl = __BuildControl__control277()

            __ctrl.Controls.Add(__ctrl5)

            Return __ctrl

        End Function

        ''' <summary>
        ''' Fills an existing cell collection rather than returning cells, so the caller passes the
        ''' row's Cells and both columns land in that row in order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control269(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

            ' The name cell goes in first, making it the left column of the row.
            Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control270()

            __ctrl.Add(__ctrl1)

            ' The value cell is second, giving the row exactly two td elements from this routine.
            Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control273()

            __ctrl.Add(__ctrl2)

        End Sub

        ''' <summary>
        ''' Creates row 20, stores it in TRServiceCustomPort20 and fills its two cells before
        ''' returning it to whatever container adds it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlTRServiceCustomPort20() As System.Web.UI.HtmlControls.HtmlTableRow

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow

            ' The field holds the row so page code can toggle it later; without it the row could
            ' only be reached by searching the tree.
            Me.TRServiceCustomPort20 = New System.Web.UI.HtmlControls.HtmlTableRow()
            __ctrl = Me.TRServiceCustomPort20

            __ctrl.ID = "TRServiceCustomPort20"
            ' A hidden row renders no HTML at all, not even a hidden tag, so client script cannot
            ' find it until server code sets Visible to True on a later render.
            __ctrl.Visible = False

            ' Cells are built after ID and Visible are set; the row's visibility also hides every
            ' child cell and control, whatever their own Visible value.
            __BuildControl__control269(__ctrl.Cells)

            Return __ctrl

        End Function

        ''' <summary>
        ''' Whitespace literal with shallower indentation, matching the row-level nesting of the
        ''' markup.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control278() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.NewLine & "                        ")

            Return __ctrl

        End Function

        ''' <summary>
        ''' Deeper indentation than the row-level literals, matching content nested inside a td.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control281() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.NewLine & "                                ")

            Return __ctrl

        End Function

        ''' <summary>
        ''' Builds the caption label of row 21 and keeps it in LabelServiceCustomPort21.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlLabelServiceCustomPort21() As SolneZa.SDK.Web.UI.Label

            Dim __ctrl As SolneZa.SDK.Web.UI.Label

            Me.LabelServiceCustomPort21 = New SolneZa.SDK.Web.UI.Label()
            __ctrl = Me.LabelServiceCustomPort21

            ' The label uses the theme's "Label" skin; as with the buttons, it is applied before
            ' the properties below so they take precedence.
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Page)
            __ctrl.ID = "LabelServiceCustomPort21"
            ' With view state off the label does not carry changes across postbacks; any runtime
            ' change to its Text has to be reapplied on every request, or it falls back to the
            ' text set below.
            __ctrl.EnableViewState = False
            ' Static caption text, rendered as the label's content.
            __ctrl.Text = "Custom Port 21:"
            Return __ctrl

        End Function

        ''' <summary>
        ''' Closing whitespace for the name cell of row 21.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control282() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.NewLine & "                            ")

            Return __ctrl

        End Function

        ''' <summary>
        ''' Assembles the name cell of row 21: whitespace, caption label, whitespace.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control280() As System.Web.UI.HtmlControls.HtmlTableCell

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            ' Marks the cell with class FieldName, which pairs with the FieldValue cell beside it.
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")

            Dim __ctrl1 As System.Web.UI.LiteralControl = __BuildControl__control281()

            __ctrl.Controls.Add(__ctrl1)

            ' The label is the only named control in this cell; the literals around it carry no
            ' ID.
            Dim __ctrl2 As SolneZa.SDK.Web.UI.Label = __BuildControlLabelServiceCustomPort21()

            __ctrl.Controls.Add(__ctrl2)

            Dim __ctrl3 As System.Web.UI.LiteralControl = __BuildControl__control282()

            __ctrl.Controls.Add(__ctrl3)

            Return __ctrl

        End Function

        ''' <summary>
        ''' Leading whitespace for the value cell of row 21.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control284() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.NewLine & "                                ")

            Return __ctrl

        End Function

        ''' <summary>
        ''' Configures the number format of a numeric box in place; it receives the box's own
        ''' NumberFormat object, so changes apply directly to that box.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control285(ByVal __ctrl As Telerik.Web.UI.NumberFormatSettings)

            ' With rounding on, an input with more decimals than the format allows is rounded, not
            ' cut off; if the skin allows zero decimal digits, for example, 80.6 becomes 81.
            __ctrl.AllowRounding = True

        End Sub

        ''' <summary>
        ''' Builds the port-21 numeric input, stores it in NumericTextBoxServiceCustomPort21, then
        ''' adjusts its number format.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlNumericTextBoxServiceCustomPort21() As SolneZa.SDK.Web.UI.NumericTextBox

            Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox

            Me.NumericTextBoxServiceCustomPort21 = New SolneZa.SDK.Web.UI.NumericTextBox()
            __ctrl = Me.NumericTextBoxServiceCustomPort21

            ' The "NumericTextBoxUInt" skin supplies the box's theme settings; anything it sets
            ' for AllowRounding is overridden by the format call below, which runs after the skin.
            __ctrl.SkinID = "NumericTextBoxUInt"
            __ctrl.ApplyStyleSheetSkin(Page)
            __ctrl.ID = "NumericTextBoxServiceCustomPort21"
            ' EmptyMessage is placeholder text shown while the box is empty; it is not a value, so
            ' an untouched box still reports no value rather than zero.
            __ctrl.EmptyMessage = "0"
            ' The tooltip renders as the title attribute and is the same text on all four port
            ' boxes.
            __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
            ' Runs after ApplyStyleSheetSkin, so rounding stays enabled even if the skin turns it
            ' off.
            Me.__BuildControl__control285(__ctrl.NumberFormat)
            Return __ctrl

        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control286() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.NewLine & "                                ")

            Return __ctrl

        End Function

        ''' <summary>
        ''' Builds the check button for row 21, mirroring the row-20 button except for its field and
        ''' ID.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlLinkButtonCheckCustomPort21() As SolneZa.SDK.Web.UI.LinkButton

            Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton

            Me.LinkButtonCheckCustomPort21 = New SolneZa.SDK.Web.UI.LinkButton()
            __ctrl = Me.LinkButtonCheckCustomPort21

            __ctrl.SkinID = "LinkButton"
            __ctrl.ApplyStyleSheetSkin(Page)
            __ctrl.ID = "LinkButtonCheckCustomPort21"
            __ctrl.Text = "[ Check ]"
            Return __ctrl

        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control287() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.NewLine & "                            ")

            Return __ctrl

        End Function

        ''' <summary>
        ''' Value cell of row 21, with the same five-child order as row 20: whitespace, box,
        ''' whitespace, button, whitespace.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control283() As System.Web.UI.HtmlControls.HtmlTableCell

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")

            Dim __ctrl1 As System.Web.UI.LiteralControl = __BuildControl__control284()

            __ctrl.Controls.Add(__ctrl1)

            Dim __ctrl2 As SolneZa.SDK.Web.UI.NumericTextBox = __BuildControlNumericTextBoxServiceCustomPort21()

            __ctrl.Controls.Add(__ctrl2)

            Dim __ctrl3 As System.Web.UI.LiteralControl = __BuildControl__control286()

            __ctrl.Controls.Add(__ctrl3)

            ' The button comes after the box here too, so rows 20 to 22 share one layout.
            Dim __ctrl4 As SolneZa.SDK.Web.UI.LinkButton = __BuildControlLinkButtonCheckCustomPort21()

            __ctrl.Controls.Add(__ctrl4)

            Dim __ctrl5 As System.Web.UI.LiteralControl = __BuildControl__control287()

            __ctrl.Controls.Add(__ctrl5)

            Return __ctrl

        End Function

        ''' <summary>
        ''' Puts the row-21 name cell before its value cell, in that order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control279(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

            Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control280()

            __ctrl.Add(__ctrl1)

            Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control283()

            __ctrl.Add(__ctrl2)

        End Sub

        ''' <summary>
        ''' Creates row 21 hidden, with the same shape and rules as row 20.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlTRServiceCustomPort21() As System.Web.UI.HtmlControls.HtmlTableRow

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow

            Me.TRServiceCustomPort21 = New System.Web.UI.HtmlControls.HtmlTableRow()
            __ctrl = Me.TRServiceCustomPort21

            __ctrl.ID = "TRServiceCustomPort21"
            ' Starts hidden like row 20; its name label and value box are still created and exist
            ' on the server, they are just not sent to the browser.
            __ctrl.Visible = False

            __BuildControl__control279(__ctrl.Cells)

            Return __ctrl

        End Function

        ''' <summary>
        ''' Row-level whitespace literal, the same text as the one built for the row-20 level.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control288() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.NewLine & "                        ")

            Return __ctrl

        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control291() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.NewLine & "                                ")

            Return __ctrl

        End Function

        ''' <summary>
        ''' Caption label for row 22, stored in LabelServiceCustomPort22.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlLabelServiceCustomPort22() As SolneZa.SDK.Web.UI.Label

            Dim __ctrl As SolneZa.SDK.Web.UI.Label

            Me.LabelServiceCustomPort22 = New SolneZa.SDK.Web.UI.Label()
            __ctrl = Me.LabelServiceCustomPort22

            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Page)
            __ctrl.ID = "LabelServiceCustomPort22"
            ' View state is off here as well, so the caption is rebuilt from this builder on every
            ' request.
            __ctrl.EnableViewState = False
            __ctrl.Text = "Custom Port 22:"
            Return __ctrl

        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control292() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.NewLine & "                            ")

            Return __ctrl

        End Function

        ''' <summary>
        ''' Name cell of row 22: whitespace, label, whitespace, with class FieldName.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control290() As System.Web.UI.HtmlControls.HtmlTableCell

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")

            Dim __ctrl1 As System.Web.UI.LiteralControl = __BuildControl__control291()

            __ctrl.Controls.Add(__ctrl1)

            Dim __ctrl2 As SolneZa.SDK.Web.UI.Label = __BuildControlLabelServiceCustomPort22()

            __ctrl.Controls.Add(__ctrl2)

            Dim __ctrl3 As System.Web.UI.LiteralControl = __BuildControl__control292()

            __ctrl.Controls.Add(__ctrl3)

            Return __ctrl

        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control294() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.NewLine & "                                ")

            Return __ctrl

        End Function

        ''' <summary>
        ''' Number-format settings for the port-22 box; enables rounding the same way as for port
        ''' 21.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control295(ByVal __ctrl As Telerik.Web.UI.NumberFormatSettings)

            __ctrl.AllowRounding = True

        End Sub

        ''' <summary>
        ''' Port-22 numeric input, with the same skin, placeholder, tooltip and format order as port
        ''' 21.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlNumericTextBoxServiceCustomPort22() As SolneZa.SDK.Web.UI.NumericTextBox

            Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox

            Me.NumericTextBoxServiceCustomPort22 = New SolneZa.SDK.Web.UI.NumericTextBox()
            __ctrl = Me.NumericTextBoxServiceCustomPort22

            __ctrl.SkinID = "NumericTextBoxUInt"
            __ctrl.ApplyStyleSheetSkin(Page)
            __ctrl.ID = "NumericTextBoxServiceCustomPort22"
            ' The "0" placeholder disappears once the user types; submitting it untouched sends no
            ' digits.
            __ctrl.EmptyMessage = "0"
            __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
            ' The format call again comes last, so the skin cannot undo the rounding setting.
            Me.__BuildControl__control295(__ctrl.NumberFormat)
            Return __ctrl

        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control296() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.NewLine & "                                ")

            Return __ctrl

        End Function

        ''' <summary>
        ''' Check button for row 22, the third of the identical "[ Check ]" buttons.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlLinkButtonCheckCustomPort22() As SolneZa.SDK.Web.UI.LinkButton

            Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton

            Me.LinkButtonCheckCustomPort22 = New SolneZa.SDK.Web.UI.LinkButton()
            __ctrl = Me.LinkButtonCheckCustomPort22

            __ctrl.SkinID = "LinkButton"
            __ctrl.ApplyStyleSheetSkin(Page)
            __ctrl.ID = "LinkButtonCheckCustomPort22"
            __ctrl.Text = "[ Check ]"
            Return __ctrl

        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control297() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.NewLine & "                            ")

            Return __ctrl

        End Function

        ''' <summary>
        ''' Value cell of row 22; child order matches rows 20 and 21, so per-row code can treat all
        ''' three alike.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control293() As System.Web.UI.HtmlControls.HtmlTableCell

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")

            Dim __ctrl1 As System.Web.UI.LiteralControl = __BuildControl__control294()

            __ctrl.Controls.Add(__ctrl1)

            Dim __ctrl2 As SolneZa.SDK.Web.UI.NumericTextBox = __BuildControlNumericTextBoxServiceCustomPort22()

            __ctrl.Controls.Add(__ctrl2)

            Dim __ctrl3 As System.Web.UI.LiteralControl = __BuildControl__control296()

            __ctrl.Controls.Add(__ctrl3)

            Dim __ctrl4 As SolneZa.SDK.Web.UI.LinkButton = __BuildControlLinkButtonCheckCustomPort22()

            __ctrl.Controls.Add(__ctrl4)

            Dim __ctrl5 As System.Web.UI.LiteralControl = __BuildControl__control297()

            __ctrl.Controls.Add(__ctrl5)

            Return __ctrl

        End Function

        ''' <summary>
        ''' Adds the row-22 cells in name-then-value order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control289(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

            Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control290()

            __ctrl.Add(__ctrl1)

            Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control293()

            __ctrl.Add(__ctrl2)

        End Sub

        ''' <summary>
        ''' Creates row 22, keeps it in TRServiceCustomPort22 and fills its cells.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlTRServiceCustomPort22() As System.Web.UI.HtmlControls.HtmlTableRow

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow

            Me.TRServiceCustomPort22 = New System.Web.UI.HtmlControls.HtmlTableRow()
            __ctrl = Me.TRServiceCustomPort22

            __ctrl.ID = "TRServiceCustomPort22"
            ' Hidden by default; the row and its box, label and button render only after server
            ' code makes it visible.
            __ctrl.Visible = False

            __BuildControl__control289(__ctrl.Cells)

            Return __ctrl

        End Function

        ''' <summary>
        ''' Row-level whitespace literal with the same text as the two before it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control298() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.NewLine & "                        ")

            Return __ctrl

        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control301() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.NewLine & "                                ")

            Return __ctrl

        End Function

        ''' <summary>
        ''' Caption label for row 23, stored in LabelServiceCustomPort23.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlLabelServiceCustomPort23() As SolneZa.SDK.Web.UI.Label

            Dim __ctrl As SolneZa.SDK.Web.UI.Label

            Me.LabelServiceCustomPort23 = New SolneZa.SDK.Web.UI.Label()
            __ctrl = Me.LabelServiceCustomPort23

            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Page)
            __ctrl.ID = "LabelServiceCustomPort23"
            ' View state is off, matching the other captions, so the text does not persist across
            ' postbacks by itself.
            __ctrl.EnableViewState = False
            __ctrl.Text = "Custom Port 23:"
            Return __ctrl

        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control302() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.NewLine & "                            ")

            Return __ctrl

        End Function

        ''' <summary>
        ''' Name cell of row 23, with class FieldName and the label between two whitespace literals.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control300() As System.Web.UI.HtmlControls.HtmlTableCell

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")

            Dim __ctrl1 As System.Web.UI.LiteralControl = __BuildControl__control301()

            __ctrl.Controls.Add(__ctrl1)

            Dim __ctrl2 As SolneZa.SDK.Web.UI.Label = __BuildControlLabelServiceCustomPort23()

            __ctrl.Controls.Add(__ctrl2)

            Dim __ctrl3 As System.Web.UI.LiteralControl = __BuildControl__control302()

            __ctrl.Controls.Add(__ctrl3)

            Return __ctrl

        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control304() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.NewLine & "                                ")

            Return __ctrl

        End Function

        ''' <summary>
        ''' Number-format settings meant for the port-23 box, with the same single setting as the
        ''' other ports.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control305(ByVal __ctrl As Telerik.Web.UI.NumberFormatSettings)

            ' Enables rounding on the format object passed in; since the format belongs to one
            ' box, this changes only that box.
            __ctrl.AllowRounding = True

        End Sub

#End Region

    End Class

End Namespace
