' Builds part of the theme details form as a server control tree. It starts with a hidden table
' row for custom script input, then adds rows that each pair a FieldName label cell with a
' FieldValue cell of inputs: background choice, custom background upload or deletion, background
' location, background transparency and icon style. Each builder method creates one control,
' stores it in its member field, applies the page's style sheet skin, sets ID and defaults,
' reports the control to __PageInspector_SetTraceData and returns it. Literal-text builders supply
' the raw HTML between controls, so the order in which a parent adds its children is the order
' they render.
#Region "Imports"

Imports System.Web.UI.WebControls
Imports SolneZa.Web.Base.CustomControls

Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Web.MVC
Imports SolneZa.Web.Base
Imports SolneZa.SDK
Imports SolneZa.SDK.Web
Imports SolneZa.SDK.VFS

#End Region
Namespace ASP
#Region "User Control"
    Partial Public Class interface_base_usercontrols_themedetails_ascx
        Inherits Global.Web.Base.ThemeDetails

#Region " Web Form Designer Generated Code "


        ''' <summary>
        ''' Returns literal text with no tags, only a line break and indentation.
        ''' __BuildControl__control157 adds it last, so it renders just before the FieldValue cell
        ''' of the hidden row closes.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control160() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                        ")
            ' Each builder passes its new control in a fixed array to __PageInspector_SetTraceData
            ' before returning it. The last element is True in the literal-text builders and False
            ' in the builders that make labels, inputs, cells and rows.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25191, 26, True})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Creates the FieldValue cell of the hidden script row and adds five children through
        ''' IParserAccessor.AddParsedSubObject. Each child joins the cell's Controls in call order,
        ''' so the calls below fix both the order in the control tree and the render order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control157() As System.Web.UI.HtmlControls.HtmlTableCell

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            ' The class goes through IAttributeAccessor, so it appears in the rendered td as a
            ' plain HTML attribute that the stylesheet can match.
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")


            Dim ctrl2 As System.Web.UI.Control

            ' ctrl2 is reused for every child, but each builder call returns a new control, so the
            ' children share nothing through this variable.
            ctrl2 = Me.__BuildControl__control158()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(ctrl2)
            ctrl2 = Me.__BuildControlFileUploadCustomMvcJavascript()
            __parser.AddParsedSubObject(ctrl2)
            ctrl2 = Me.__BuildControl__control159()
            __parser.AddParsedSubObject(ctrl2)
            ctrl2 = Me.__BuildControlCheckBoxDeleteCustomMvcJavascript()
            __parser.AddParsedSubObject(ctrl2)
            ctrl2 = Me.__BuildControl__control160()
            __parser.AddParsedSubObject(ctrl2)

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 24900, 322, False})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Fills the Cells collection of TRCustomMvcJavascript. The Add order sets the column
        ''' order: the cell from __BuildControl__control156 comes first and the FieldValue cell from
        ''' __BuildControl__control157 second.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control155(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

            Dim ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell

            ctrl2 = Me.__BuildControl__control156()
            __ctrl.Add(ctrl2)
            ctrl2 = Me.__BuildControl__control157()
            __ctrl.Add(ctrl2)

        End Sub

        ''' <summary>
        ''' Builds the custom script row and stores it in TRCustomMvcJavascript, so the row can be
        ''' reached through the field as well as by its ID.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTRCustomMvcJavascript() As System.Web.UI.HtmlControls.HtmlTableRow

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow

            __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow()
            ' The field is assigned before any property is set. It refers to this same object, so
            ' every setting made below can also be seen through the field.
            Me.TRCustomMvcJavascript = __ctrl
            __ctrl.ID = "TRCustomMvcJavascript"
            ' The row starts hidden. While Visible stays False, neither the row nor any of its
            ' cells or inputs render to the browser, although the controls still exist on the
            ' server.
            __ctrl.Visible = False


            ' The helper gets the row's Cells collection instead of the row itself, so it adds the
            ' cells directly in column order.
            Me.__BuildControl__control155(__ctrl.Cells)

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 24611, 638, False})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Returns a line break and indentation that come after the hidden row. It holds no tags
        ''' and changes no layout.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control161() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25249, 22, True})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Opens the first visible row and its FieldName cell as raw HTML. The label built next
        ''' renders inside this open td, and __BuildControl__control163 closes it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control162() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                    <tr>" & ControlChars.CrLf & "                        <td class=""FieldName"" >")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25356, 75, True})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Builds the caption for the background choice row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelBackground() As SolneZa.SDK.Web.UI.Label

            Dim __ctrl As SolneZa.SDK.Web.UI.Label

            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelBackground = __ctrl
            ' SkinID is set before ApplyStyleSheetSkin, so the named style sheet skin is the one
            ' applied. Properties set after the call, such as ID and Text, override any value that
            ' skin supplies.
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelBackground"
            __ctrl.Text = "Background:"
            ' With view state off, Text set at run time is not kept across postbacks. On each
            ' request the label shows "Background:" again unless code sets it anew.
            __ctrl.EnableViewState = False

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25431, 131, False})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Closes the FieldName cell and opens the FieldValue cell. Every row in this section uses
        ''' the same markup at this point, but each row has its own builder because a LiteralControl
        ''' instance can sit under only one parent.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control163() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl("</td>" & ControlChars.CrLf & "                        <td class=""FieldValue"">" & ControlChars.CrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25562, 84, True})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Builds the "None" option, which is preselected in the Background group.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadioButtonNoBackground() As SolneZa.SDK.Web.UI.RadioButton

            Dim __ctrl As SolneZa.SDK.Web.UI.RadioButton

            __ctrl = New SolneZa.SDK.Web.UI.RadioButton()
            Me.RadioButtonNoBackground = __ctrl
            __ctrl.SkinID = "RadioButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadioButtonNoBackground"
            __ctrl.Text = "None"
            ' Checked together with the shared GroupName makes this the starting choice. None,
            ' Custom and Random share one name in the rendered HTML, so the browser lets only one
            ' of them stay selected.
            __ctrl.Checked = True
            __ctrl.GroupName = "Background"

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25646, 141, False})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Builds the "Custom" background option. Checked keeps its default of False, so None stays
        ''' the only initially selected button in the group.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadioButtonCustomBackground() As SolneZa.SDK.Web.UI.RadioButton

            Dim __ctrl As SolneZa.SDK.Web.UI.RadioButton

            __ctrl = New SolneZa.SDK.Web.UI.RadioButton()
            Me.RadioButtonCustomBackground = __ctrl
            __ctrl.SkinID = "RadioButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadioButtonCustomBackground"
            __ctrl.Text = "Custom"
            __ctrl.GroupName = "Background"

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25817, 132, False})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Builds the "Random" background option in the same Background group.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadioButtonRandomBackground() As SolneZa.SDK.Web.UI.RadioButton

            Dim __ctrl As SolneZa.SDK.Web.UI.RadioButton

            __ctrl = New SolneZa.SDK.Web.UI.RadioButton()
            Me.RadioButtonRandomBackground = __ctrl
            __ctrl.SkinID = "RadioButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadioButtonRandomBackground"
            __ctrl.Text = "Random"
            __ctrl.GroupName = "Background"
            ' False is set explicitly here, which matches the default, so only None starts
            ' selected in the group.
            __ctrl.Checked = False
            ' The tooltip states the rotation interval. Nothing in this method schedules or
            ' performs the rotation.
            __ctrl.ToolTip = "A random background is selected every minute."

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25979, 204, False})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Closes the FieldValue cell and the row, then opens the next row and its FieldName cell.
        ''' Every later row boundary in this section uses the same markup.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control164() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                        </td>" & ControlChars.CrLf & "                    </tr>" & ControlChars.CrLf & "                    <tr>" & ControlChars.CrLf & "                        <td class=""FieldName"" >")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26183, 133, True})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Builds the caption for the custom background upload row. Like the other captions, it
        ''' keeps no view state.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelCustomBackground() As SolneZa.SDK.Web.UI.Label

            Dim __ctrl As SolneZa.SDK.Web.UI.Label

            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelCustomBackground = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelCustomBackground"
            __ctrl.Text = "Custom Background:"
            __ctrl.EnableViewState = False

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26316, 144, False})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Closes the custom background caption cell and opens the cell that holds the upload and
        ''' delete inputs.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control165() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl("</td>" & ControlChars.CrLf & "                        <td class=""FieldValue"">" & ControlChars.CrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26460, 84, True})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Builds the file input for a custom background image. No SkinID is set, so
        ''' ApplyStyleSheetSkin applies the theme's default FileUpload skin, if the theme defines
        ''' one.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlFileUploadCustomMvcBackground() As System.Web.UI.WebControls.FileUpload

            Dim __ctrl As System.Web.UI.WebControls.FileUpload

            __ctrl = New System.Web.UI.WebControls.FileUpload()
            Me.FileUploadCustomMvcBackground = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "FileUploadCustomMvcBackground"
            ' The accept attribute only narrows what the browser's file picker offers to .jpg
            ' files. A user can still pick another file, and nothing here rejects it on the
            ' server.
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("accept", ".jpg")

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26544, 82, False})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Builds the delete option that sits beside the upload in the same FieldValue cell. It
        ''' starts unchecked, so no deletion is requested unless the user ticks it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlCheckBoxDeleteCustomBackground() As SolneZa.SDK.Web.UI.CheckBox

            Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox

            __ctrl = New SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxDeleteCustomBackground = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxDeleteCustomBackground"
            __ctrl.Text = "Delete custom background"

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26656, 124, False})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Ends the custom background row and opens the background location row with its FieldName
        ''' cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control166() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                        </td>" & ControlChars.CrLf & "                    </tr>" & ControlChars.CrLf & "                    <tr>" & ControlChars.CrLf & "                        <td class=""FieldName"" >")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26780, 133, True})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Builds the caption for the background location row. View state is off, as with the other
        ''' captions.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelBackgroundLocation() As SolneZa.SDK.Web.UI.Label

            Dim __ctrl As SolneZa.SDK.Web.UI.Label

            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelBackgroundLocation = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelBackgroundLocation"
            __ctrl.Text = "Background Location:"
            __ctrl.EnableViewState = False

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26913, 148, False})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Closes the location caption cell and opens the cell for the three location options.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control167() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl("</td>" & ControlChars.CrLf & "                        <td class=""FieldValue"">" & ControlChars.CrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27061, 84, True})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Builds the "Sidebar" location option.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadioButtonBackgroundSideBar() As SolneZa.SDK.Web.UI.RadioButton

            Dim __ctrl As SolneZa.SDK.Web.UI.RadioButton

            __ctrl = New SolneZa.SDK.Web.UI.RadioButton()
            Me.RadioButtonBackgroundSideBar = __ctrl
            __ctrl.SkinID = "RadioButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadioButtonBackgroundSideBar"
            ' This method only sets the tooltip text about the sidebar color setting. It does not
            ' disable the button or check that setting.
            __ctrl.ToolTip = "This option is only available when 'Apply primary and secondary colors to sidebar' is checked."
            __ctrl.Text = "Sidebar"
            __ctrl.GroupName = "BackgroundLocation"
            ' Sidebar is the preselected member of the BackgroundLocation group. That group is
            ' separate from Background, so choosing a location never clears the background choice,
            ' and the reverse holds too.
            __ctrl.Checked = True

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27145, 262, False})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Builds the "Content" location option. It has the same sidebar tooltip and starts
        ''' unchecked.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadioButtonBackgroundContent() As SolneZa.SDK.Web.UI.RadioButton

            Dim __ctrl As SolneZa.SDK.Web.UI.RadioButton

            __ctrl = New SolneZa.SDK.Web.UI.RadioButton()
            Me.RadioButtonBackgroundContent = __ctrl
            __ctrl.SkinID = "RadioButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadioButtonBackgroundContent"
            __ctrl.ToolTip = "This option is only available when 'Apply primary and secondary colors to sidebar' is checked."
            __ctrl.Text = "Content"
            __ctrl.GroupName = "BackgroundLocation"

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27437, 247, False})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Builds the "Both" location option. Unlike Sidebar and Content, it has no tooltip, and it
        ''' starts unchecked.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadioButtonBackgroundBoth() As SolneZa.SDK.Web.UI.RadioButton

            Dim __ctrl As SolneZa.SDK.Web.UI.RadioButton

            __ctrl = New SolneZa.SDK.Web.UI.RadioButton()
            Me.RadioButtonBackgroundBoth = __ctrl
            __ctrl.SkinID = "RadioButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadioButtonBackgroundBoth"
            __ctrl.Text = "Both"
            __ctrl.GroupName = "BackgroundLocation"

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27714, 136, False})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Ends the location row and opens the transparency row with its FieldName cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control168() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                        </td>" & ControlChars.CrLf & "                    </tr>" & ControlChars.CrLf & "                    <tr>" & ControlChars.CrLf & "                        <td class=""FieldName"" >")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27850, 133, True})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Builds the caption for the transparency row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelBackgroundTransparency() As SolneZa.SDK.Web.UI.Label

            Dim __ctrl As SolneZa.SDK.Web.UI.Label

            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelBackgroundTransparency = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelBackgroundTransparency"
            __ctrl.Text = "Background Transparency:"
            __ctrl.EnableViewState = False

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27983, 156, False})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Closes the transparency caption cell and opens the cell that holds the value label and
        ''' the slider.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control169() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl("</td>" & ControlChars.CrLf & "                        <td class=""FieldValue"">" & ControlChars.CrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28139, 84, True})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Builds the label that shows the transparency as text next to the slider.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelBackgroundTransparencyValue() As SolneZa.SDK.Web.UI.Label

            Dim __ctrl As SolneZa.SDK.Web.UI.Label

            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelBackgroundTransparencyValue = __ctrl
            ' Uses the LabelSlider skin instead of Label, so this label gets its own theme
            ' styling, separate from the captions.
            __ctrl.SkinID = "LabelSlider"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelBackgroundTransparencyValue"
            __ctrl.EnableViewState = False
            ' Starts at "0.00", which matches the slider minimum. View state is off, so after a
            ' postback the label shows "0.00" again unless code resets it.
            __ctrl.Text = "0.00"
            ' A fixed width of 35 pixels keeps the label's box the same size whatever value text
            ' it holds.
            __ctrl.Width = New System.Web.UI.WebControls.Unit(35.0R, System.Web.UI.WebControls.UnitType.Pixel)

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28223, 158, False})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Builds the Telerik RadSlider that sets background transparency. It is stored in
        ''' SliderBackgroundTransparency so code can read its value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlSliderBackgroundTransparency() As Telerik.Web.UI.RadSlider

            Dim __ctrl As Telerik.Web.UI.RadSlider

            __ctrl = New Telerik.Web.UI.RadSlider()
            Me.SliderBackgroundTransparency = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "SliderBackgroundTransparency"
            ' The inline-block style is written as a raw attribute, so it lands on the slider's
            ' rendered element and lets the slider share a line with the value label.
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display:inline-block")
            ' The range is 0 to 1 with a SmallChange of 0.01, which gives 101 positions from 0.00
            ' to 1.00. For example, 0.25 is 25 small steps above the minimum. The values are
            ' Decimal literals, so 0.01 is stored exactly.
            __ctrl.MinimumValue = 0D
            __ctrl.MaximumValue = 1D
            __ctrl.SmallChange = 0.01D
            ' This names a browser-side JavaScript function, GlobalSliderChanged, which the slider
            ' calls when its value changes. The name must match a function defined on the page.
            __ctrl.OnClientValueChanged = "GlobalSliderChanged"

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28381, 214, False})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Ends the transparency row and opens the icons row with its FieldName cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control170() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                        </td>" & ControlChars.CrLf & "                    </tr>" & ControlChars.CrLf & "                    <tr>" & ControlChars.CrLf & "                        <td class=""FieldName"" >")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28595, 133, True})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Builds the caption for the icon style row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelPageIcons() As SolneZa.SDK.Web.UI.Label

            Dim __ctrl As SolneZa.SDK.Web.UI.Label

            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelPageIcons = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelPageIcons"
            __ctrl.Text = "Icons:"
            __ctrl.EnableViewState = False

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28728, 125, False})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Closes the icons caption cell and opens the cell for the three icon options.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control171() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl("</td>" & ControlChars.CrLf & "                        <td class=""FieldValue"">" & ControlChars.CrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28853, 84, True})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Builds the "Original png icons" option in the Icons group.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadioButtonOriginalIcons() As SolneZa.SDK.Web.UI.RadioButton

            Dim __ctrl As SolneZa.SDK.Web.UI.RadioButton

            __ctrl = New SolneZa.SDK.Web.UI.RadioButton()
            Me.RadioButtonOriginalIcons = __ctrl
            __ctrl.SkinID = "RadioButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadioButtonOriginalIcons"
            __ctrl.Text = "Original png icons"
            ' False is set explicitly here, which matches the default. The Icons group starts on
            ' the colored Font Awesome option.
            __ctrl.Checked = False
            __ctrl.GroupName = "Icons"

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28937, 152, False})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Builds the "Font Awesome (colored)" option.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadioButtonFontColored() As SolneZa.SDK.Web.UI.RadioButton

            Dim __ctrl As SolneZa.SDK.Web.UI.RadioButton

            __ctrl = New SolneZa.SDK.Web.UI.RadioButton()
            Me.RadioButtonFontColored = __ctrl
            __ctrl.SkinID = "RadioButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadioButtonFontColored"
            __ctrl.Text = "Font Awesome (colored)"
            __ctrl.GroupName = "Icons"
            ' This is the only button in the Icons group that starts checked, which makes it the
            ' default icon style.
            __ctrl.Checked = True
            __ctrl.ToolTip = "Colorful icons."

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29119, 179, False})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Builds the "Font Awesome (single color)" option. It starts unchecked, as set explicitly
        ''' below.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadioButtonFont() As SolneZa.SDK.Web.UI.RadioButton

            Dim __ctrl As SolneZa.SDK.Web.UI.RadioButton

            __ctrl = New SolneZa.SDK.Web.UI.RadioButton()
            Me.RadioButtonFont = __ctrl
            __ctrl.SkinID = "RadioButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadioButtonFont"
            __ctrl.Text = "Font Awesome (single color)"
            __ctrl.GroupName = "Icons"
            __ctrl.Checked = False
            __ctrl.ToolTip = "Single color icons."

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29328, 182, False})
            Return __ctrl

        End Function

        ''' <summary>
        ''' Closes the icons row and opens one more row with its FieldName cell. The closing td and
        ''' tr for that row must come from literal text added to the tree after this one, or the
        ''' rendered table is left unbalanced.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control172() As System.Web.UI.LiteralControl

            Dim __ctrl As System.Web.UI.LiteralControl

            __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                        </td>" & ControlChars.CrLf & "                    </tr>" & ControlChars.CrLf & "                    <tr>" & ControlChars.CrLf & "                        <td class=""FieldName"" >")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29510, 133, True})
            Return __ctrl

        End Function


#End Region


    End Class
#End Region
End Namespace
