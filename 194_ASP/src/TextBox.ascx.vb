' Builds the settings panel for a text box form item and writes it out as HTML table rows. During
' FrameworkInitialize, BuildControlTree calls one builder per child control: a label and editor
' for max length, mode, width and rows, two checkboxes, then a label and text box each for denied
' characters and a regex. It adds them to the control's Controls collection in a fixed order. Each
' builder also stores its control in the matching member, so other code can read the entered
' values. RenderControlTree then emits the HTML and picks children by their position, so the add
' order and the render indexes must stay in step.
Imports Web.Base

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_usercontrols_dynamicforms_formbuilder_textbox_ascx
        Inherits TextBoxFormItem

        ''' <summary>
        ''' Shared by every instance of this class; the first constructor call sets it to True and
        ''' nothing shown here resets it.
        ''' </summary>
        Private Shared initialized As Boolean

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Gives the control its application-relative location, which TemplateControl uses when
            ' it resolves relative paths for this control.
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormBuilder/TextBox.ascx"
            ' Runs at most once per application domain in effect, since the flag is Shared and
            ' only ever goes from False to True.
            If Not initialized Then
                initialized = True
            End If
        End Sub

#Region "Properties"

        'Required for when properties are accessed in the aspx
        Protected ReadOnly Property [Profile] As System.Web.Profile.DefaultProfile
            Get
                ' CType on this reference throws an InvalidCastException if the configured profile
                ' is not a DefaultProfile.
                Return CType(Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        'Required for automatic events
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                ' Returning False turns off wiring of Page_Load-style handlers by method name, so
                ' event handlers on this control must be attached explicitly.
                Return False
            End Get
        End Property

        Protected ReadOnly Property [ApplicationInstance] As ASP.global_asax
            Get
                ' The cast succeeds only when the running application object is the site's
                ' global_asax type; otherwise CType throws.
                Return CType(Context.ApplicationInstance, ASP.global_asax)
            End Get
        End Property

#End Region

#Region "Control Tree"

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlLabelMaxLength() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            ' The member is set before configuring so that it and the child added to the tree are
            ' one and the same instance.
            LabelMaxLength = ctrl
            ctrl.SkinID = "Label"
            ' The skin is applied before ID and Text are set, so the values set afterwards win
            ' over anything the skin supplies.
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelMaxLength"
            ctrl.Text = "Max Length:"
            ' Caption text is constant and rebuilt on every request, so it need not be kept in
            ' view state.
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub ApplyMaxLengthNumberFormat(format As Telerik.Web.UI.NumberFormatSettings)
            ' With zero decimal digits the box shows and accepts whole character counts only.
            format.DecimalDigits = 0
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlNumericTextBoxMaxLength() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxMaxLength = ctrl
            ctrl.SkinID = "NumericTextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "NumericTextBoxMaxLength"
            ' A floor of 0 plus a starting value of 0 means a new item starts as unlimited, as the
            ' tooltip explains.
            ctrl.MinValue = 0.0R
            ctrl.Value = New Nullable(Of Double)(0.0R)
            ' This limits how many characters can be typed into the numeric box itself, not the
            ' length of the target text box; 14 characters is enough for any whole number this
            ' setting needs.
            ctrl.MaxLength = 14
            ctrl.ToolTip = "The maximum number of characters that can be entered. Set to 0 for unlimited."
            ApplyMaxLengthNumberFormat(ctrl.NumberFormat)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlLabel1() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            ' Label1 is the caption for the mode list that follows it at index 3.
            Label1 = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "Label1"
            ctrl.EnableViewState = False
            ctrl.Text = "Mode:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlDropDownListMode() As SolneZa.SDK.Web.UI.DropDownList
            Dim ctrl As New SolneZa.SDK.Web.UI.DropDownList()
            ' No items are added here, so the mode choices must be filled elsewhere before the
            ' list is useful.
            DropDownListMode = ctrl
            ctrl.SkinID = "DropDownList"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "DropDownListMode"
            ctrl.ToolTip = "Specify the behavior of the textbox."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlLabelColumns() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            LabelColumns = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelColumns"
            ctrl.EnableViewState = False
            ctrl.Text = "Width:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub ApplyWidthNumberFormat(format As Telerik.Web.UI.NumberFormatSettings)
            ' Width is a whole pixel count; 0 keeps the default width, per the tooltip.
            format.DecimalDigits = 0
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlNumericTextBoxWidth() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxWidth = ctrl
            ctrl.SkinID = "NumericTextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "NumericTextBoxWidth"
            ctrl.MinValue = 0.0R
            ' Starting at 0 means a new item keeps the default width until a value is entered.
            ctrl.Value = New Nullable(Of Double)(0.0R)
            ctrl.MaxLength = 14
            ctrl.ToolTip = "The width of the textbox in pixels. Set to 0 to use the default width."
            ApplyWidthNumberFormat(ctrl.NumberFormat)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlLabelRows() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            LabelRows = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelRows"
            ctrl.EnableViewState = False
            ctrl.Text = "Rows:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub ApplyRowsNumberFormat(format As Telerik.Web.UI.NumberFormatSettings)
            ' Row counts are whole numbers, so no decimals are shown.
            format.DecimalDigits = 0
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlNumericTextBoxRows() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxRows = ctrl
            ctrl.SkinID = "NumericTextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "NumericTextBoxRows"
            ctrl.MinValue = 0.0R
            ctrl.Value = New Nullable(Of Double)(0.0R)
            ctrl.MaxLength = 14
            ' The tooltip ties this value to multi-line mode, so it is only meaningful for one of
            ' the mode choices.
            ctrl.ToolTip = "The number of lines to display for a multi-line textbox."
            ApplyRowsNumberFormat(ctrl.NumberFormat)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlCheckBoxWrap() As SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxWrap = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxWrap"
            ctrl.Text = "Wrap"
            ' Wrapping starts on, while the hash option below starts off; these defaults apply
            ' each time the tree is built and are replaced by posted or saved values later in the
            ' page cycle.
            ctrl.Checked = True
            ctrl.ToolTip = "Whether the text should wrap or not."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlCheckBoxReturnMd5Hash() As SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxReturnMd5Hash = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxReturnMd5Hash"
            ctrl.Text = "MD5 hash"
            ' Starts unchecked, so entered values are kept as typed unless the user opts in.
            ctrl.Checked = False
            ctrl.ToolTip = "Whether the value entered is converted to a MD5 hash."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlLabelDenyChars() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            LabelDenyChars = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelDenyChars"
            ctrl.Text = "Deny Characters:"
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlTextBoxDenyChars() As SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New SolneZa.SDK.Web.UI.TextBox()
            TextBoxDenyChars = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxDenyChars"
            ' No captions or default text are set; an empty box means no characters are denied.
            ctrl.ToolTip = "A list of comma separated characters and values that will be rejected. Use this to prevent the user from adding commands that are not allowed."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlLabelCustomRegEx() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            LabelCustomRegEx = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelCustomRegEx"
            ctrl.Text = "Regex Validation:"
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlTextBoxRegEx() As SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New SolneZa.SDK.Web.UI.TextBox()
            TextBoxRegEx = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxRegEx"
            ' Blank is the documented "off" value, so an empty regex must not be treated as a
            ' pattern to match.
            ctrl.ToolTip = "The regular expression used to verify the value. Use this for advanced validation. Leave blank to disable."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildControlTree(container As interface_base_usercontrols_dynamicforms_formbuilder_textbox_ascx)
            ' Children are added through IParserAccessor in the same order the template declares
            ' them, which fixes their positions in Controls for the render method.
            Dim parser As System.Web.UI.IParserAccessor = container
            ' The order below gives indexes 0 to 13: odd slots hold editors and even slots their
            ' captions, except that 8 and 9 are the two checkboxes with no caption.
            parser.AddParsedSubObject(BuildControlLabelMaxLength())
            parser.AddParsedSubObject(BuildControlNumericTextBoxMaxLength())
            parser.AddParsedSubObject(BuildControlLabel1())
            parser.AddParsedSubObject(BuildControlDropDownListMode())
            parser.AddParsedSubObject(BuildControlLabelColumns())
            parser.AddParsedSubObject(BuildControlNumericTextBoxWidth())
            parser.AddParsedSubObject(BuildControlLabelRows())
            parser.AddParsedSubObject(BuildControlNumericTextBoxRows())
            parser.AddParsedSubObject(BuildControlCheckBoxWrap())
            parser.AddParsedSubObject(BuildControlCheckBoxReturnMd5Hash())
            parser.AddParsedSubObject(BuildControlLabelDenyChars())
            parser.AddParsedSubObject(BuildControlTextBoxDenyChars())
            parser.AddParsedSubObject(BuildControlLabelCustomRegEx())
            parser.AddParsedSubObject(BuildControlTextBoxRegEx())
            ' Once the delegate is set, RenderControlTree writes this control's output, including
            ' the children, and the children are not rendered by the default loop.
            container.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf RenderControlTree))
        End Sub

        ''' <summary>
        ''' Writes only tr and td elements, so the host page must place this output inside a table.
        ''' There are seven rows: each has a FieldName cell with a caption and a FieldValue cell
        ''' with an editor, e.g. index 0 goes in the name cell and index 1 in the value cell of row
        ''' one.
        ''' </summary>
        Private Sub RenderControlTree(writer As System.Web.UI.HtmlTextWriter, parameterContainer As System.Web.UI.Control)
            writer.Write(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
            ' Controls are taken by position, so adding, removing or reordering a child in
            ' BuildControlTree without changing these indexes renders the wrong control in a cell.
            parameterContainer.Controls(0).RenderControl(writer)
            writer.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(1).RenderControl(writer)
            writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            parameterContainer.Controls(2).RenderControl(writer)
            writer.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(3).RenderControl(writer)
            writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            parameterContainer.Controls(4).RenderControl(writer)
            writer.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(5).RenderControl(writer)
            writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            parameterContainer.Controls(6).RenderControl(writer)
            writer.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(7).RenderControl(writer)
            ' The checkbox rows leave the name cell empty because each checkbox carries its own
            ' caption text.
            writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(8).RenderControl(writer)
            writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(9).RenderControl(writer)
            writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            parameterContainer.Controls(10).RenderControl(writer)
            ' The last two rows break the line before closing each cell; this changes only
            ' whitespace, not structure.
            writer.Write(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(11).RenderControl(writer)
            writer.Write(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            parameterContainer.Controls(12).RenderControl(writer)
            writer.Write(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(13).RenderControl(writer)
            writer.Write(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base setup runs first so the control is ready before its children are built and
            ' attached.
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
        End Sub

#End Region

    End Class
End Namespace
