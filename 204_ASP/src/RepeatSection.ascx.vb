' Builds the settings editor for one repeat section of a dynamic form: labels, text boxes, check
' boxes and numeric boxes for the regular-expression template, new-line handling, sort/add/delete
' permissions, the texts and template used for new and deleted items, the starting ItemId and the
' minimum and maximum item counts. FrameworkInitialize calls __BuildControlTree, which calls one
' builder per control in a fixed order. Each builder also stores its control in a member inherited
' from RepeatSectionFormItem. The build order fixes each control's index in Controls, and
' __Render__control1 reads those indices to lay the controls out as two-column table rows.
Namespace ASP

    ''' <summary>
    ''' Sets the virtual path that ties this class to its .ascx markup. It adds typed access to the
    ''' profile and the application, and builds its child controls before the base lifecycle uses
    ''' them.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_usercontrols_dynamicforms_formbuilder_repeatsection_ascx
        Inherits Global.Web.Base.RepeatSectionFormItem

        ''' <summary>
        ''' Shared across all instances and set on the first construction. Nothing else runs inside
        ''' its guard, so the flag has no effect beyond being set.
        ''' </summary>
        Private Shared __initialized As Boolean

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' The path must match the control's location under the application root, because
            ' ASP.NET resolves relative URLs and theme lookups from AppRelativeVirtualPath.
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormBuilder/RepeatSection.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Typed view of the current request's profile. CType throws InvalidCastException if
        ''' Context.Profile is not a DefaultProfile, so only read this where that type is
        ''' configured.
        ''' </summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False stops ASP.NET from wiring handlers by name, such as Page_Load. Event
        ''' handlers on this control must be attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Casts the running HttpApplication to global_asax. As with Profile, a different
        ''' application type makes the cast throw.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        ''' <summary>
        ''' Each builder below follows the same steps. It creates the control, stores it in the
        ''' inherited member, sets SkinID, then calls ApplyStyleSheetSkin before any other property.
        ''' Values assigned afterwards therefore override whatever the stylesheet skin supplies for
        ''' the same property.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelRepeatTemplate() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            ' The member is assigned before configuration, so it refers to this exact instance
            ' from the moment it is built.
            Me.LabelRepeatTemplate = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelRepeatTemplate"
            ' The label text is reset to the same constant on every request, so storing it in view
            ' state would only enlarge the page.
            ctrl.EnableViewState = False
            ctrl.Text = "Template:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxRepeatTemplate() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxRepeatTemplate = ctrl
            ' Uses the TextArea skin rather than TextBox, which matches the MultiLine mode set
            ' below for a template that can span several lines.
            ctrl.SkinID = "TextArea"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxRepeatTemplate"
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            ' The tooltip lists the position variables the template may use: ItemId,
            ' PreviousItemId, NextItemId, RealItemId, PreviousRealItemId and NextRealItemId, plus
            ' named groups of the form (?<Name>pattern).
            ctrl.ToolTip = "Specify the regular expression template used for this repeat section. You can define variable names using this format: <b>(?<</b><b>VariableName>RegularExpression)</b>.Use the ItemId, PreviousItemId, NextItemId, RealItemId, PreviousRealItemId and NextRealItemId variables to specify positions.<br/>With a repeat section you can create editors for parts of a file that require more than one line or block of text. For example map rotations and ban or admin lists.<br/>"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxItemsSeparatedByNewLine() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
            ' Has no label of its own. The render method gives it a row whose name cell is empty
            ' and puts the check box text in the value cell.
            Me.CheckBoxItemsSeparatedByNewLine = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxItemsSeparatedByNewLine"
            ctrl.Text = "Items separated by new line"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelAdditionalNewLineCharacters() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelAdditionalNewLineCharacters = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelAdditionalNewLineCharacters"
            ctrl.EnableViewState = False
            ctrl.Text = "Additional New Line Characters:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxAdditionalNewLineCharacters() As Global.SolneZa.SDK.Web.UI.TextBox
            ' Single-line box for the characters written before each new item; the tooltip states
            ' this to the user.
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxAdditionalNewLineCharacters = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxAdditionalNewLineCharacters"
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.SingleLine
            ctrl.ToolTip = "Characters to add before a new item."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxAllowSort() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
            ' Sort, new and delete permissions are independent check boxes, so any combination can
            ' be selected.
            Me.CheckBoxAllowSort = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxAllowSort"
            ctrl.Text = "Allow changing the item order"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxAllowNew() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxAllowNew = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxAllowNew"
            ctrl.Text = "Allow new items"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelNewText() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelNewText = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelNewText"
            ctrl.EnableViewState = False
            ctrl.Text = "New Text:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxNewText() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            ' Defaults to "New". On postback the submitted text replaces this default, so a user
            ' edit is kept across requests.
            Me.TextBoxNewText = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxNewText"
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.SingleLine
            ctrl.Text = "New"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelNewTemplate() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelNewTemplate = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelNewTemplate"
            ctrl.EnableViewState = False
            ctrl.Text = "New Item Template:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxNewTemplate() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            ' Multi-line default content for an added item. It starts empty, and the tooltip asks
            ' the user to include a trailing new line if one is needed.
            Me.TextBoxNewTemplate = ctrl
            ctrl.SkinID = "TextArea"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxNewTemplate"
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            ' An empty default means a new item adds no text until the user fills this in.
            ctrl.Text = ""
            ctrl.ToolTip = "The default format and values for a new item. Include a new line at the end if needed."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxAllowDelete() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxAllowDelete = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxAllowDelete"
            ctrl.Text = "Allow delete items"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelDeleteText() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelDeleteText = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelDeleteText"
            ctrl.EnableViewState = False
            ctrl.Text = "Delete Text:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxDeleteText() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            ' Defaults to "Delete", handled in the same way as the New text box.
            Me.TextBoxDeleteText = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxDeleteText"
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.SingleLine
            ctrl.Text = "Delete"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelStartId() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelStartId = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelStartId"
            ctrl.Text = "Start Id:"
            ' Unlike the earlier labels, Text is set before EnableViewState here. The order makes
            ' no difference, because view state tracking has not started while the tree is being
            ' built.
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Sets zero decimal digits on the number format passed in. Each numeric box below has its
        ''' own copy of this helper, and all three give whole-number formatting.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)
            __ctrl.DecimalDigits = 0
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxStartId() As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
            Me.NumericTextBoxStartId = ctrl
            ctrl.SkinID = "NumericTextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "NumericTextBoxStartId"
            ' MinValue 0 together with the initial Value 0 means a fresh form shows 0 and rejects
            ' negative entries.
            ctrl.MinValue = 0.0R
            ctrl.Value = New Nullable(Of Double)(0.0R)
            ' Caps typed input at 14 characters.
            ctrl.MaxLength = 14
            ctrl.ToolTip = "The starting value for the ItemId variable."
            ' The NumberFormat object belongs to this control. Passing it in applies the
            ' zero-decimal setting to this box only.
            Me.__BuildControl__control2(ctrl.NumberFormat)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelMinItems() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelMinItems = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelMinItems"
            ctrl.Text = "Min Items:"
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control3(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)
            __ctrl.DecimalDigits = 0
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxMinitems() As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
            Me.NumericTextBoxMinitems = ctrl
            ctrl.SkinID = "NumericTextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "NumericTextBoxMinitems"
            ' Same setup as the StartId box: minimum 0, starting at 0, at most 14 characters and
            ' no decimals.
            ctrl.MinValue = 0.0R
            ctrl.Value = New Nullable(Of Double)(0.0R)
            ctrl.MaxLength = 14
            ' According to its tooltip, 0, which is also the initial value, means no lower limit.
            ' A fresh form therefore starts with no limit.
            ctrl.ToolTip = "The minimum number of items allowed. Set to 0 to disable the limit."
            Me.__BuildControl__control3(ctrl.NumberFormat)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelMaxItems() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelMaxItems = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelMaxItems"
            ctrl.Text = "Max Items:"
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)
            __ctrl.DecimalDigits = 0
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxMaxitems() As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
            Me.NumericTextBoxMaxitems = ctrl
            ctrl.SkinID = "NumericTextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "NumericTextBoxMaxitems"
            ' Same setup as the Min Items box. A Max Items value of 0 means no upper limit, so
            ' both limits are off by default.
            ctrl.MinValue = 0.0R
            ctrl.Value = New Nullable(Of Double)(0.0R)
            ctrl.MaxLength = 14
            ' Both limits can be 0 together. The numeric boxes do not compare Min Items with Max
            ' Items to keep one below the other.
            ctrl.ToolTip = "The maximum number of items allowed. Set to 0 to disable the limit."
            Me.__BuildControl__control4(ctrl.NumberFormat)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_dynamicforms_formbuilder_repeatsection_ascx)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The call order fixes the indices that the render method uses: 0 is the template
            ' label and 1 its text box. Index 2 is the new-line check box, 3 and 4 are the
            ' additional-characters pair, 5 is sort and 6 is new. The new-text pair is 7 and 8,
            ' the new-template pair 9 and 10, delete is 11 and the delete-text pair 12 and 13. The
            ' StartId pair is 14 and 15, min items 16 and 17, and max items 18 and 19. Inserting
            ' or reordering a call here shifts every later index.
            parser.AddParsedSubObject(Me.__BuildControlLabelRepeatTemplate())
            parser.AddParsedSubObject(Me.__BuildControlTextBoxRepeatTemplate())
            parser.AddParsedSubObject(Me.__BuildControlCheckBoxItemsSeparatedByNewLine())
            parser.AddParsedSubObject(Me.__BuildControlLabelAdditionalNewLineCharacters())
            parser.AddParsedSubObject(Me.__BuildControlTextBoxAdditionalNewLineCharacters())
            parser.AddParsedSubObject(Me.__BuildControlCheckBoxAllowSort())
            parser.AddParsedSubObject(Me.__BuildControlCheckBoxAllowNew())
            parser.AddParsedSubObject(Me.__BuildControlLabelNewText())
            parser.AddParsedSubObject(Me.__BuildControlTextBoxNewText())
            parser.AddParsedSubObject(Me.__BuildControlLabelNewTemplate())
            parser.AddParsedSubObject(Me.__BuildControlTextBoxNewTemplate())
            parser.AddParsedSubObject(Me.__BuildControlCheckBoxAllowDelete())
            parser.AddParsedSubObject(Me.__BuildControlLabelDeleteText())
            parser.AddParsedSubObject(Me.__BuildControlTextBoxDeleteText())
            parser.AddParsedSubObject(Me.__BuildControlLabelStartId())
            parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxStartId())
            parser.AddParsedSubObject(Me.__BuildControlLabelMinItems())
            parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxMinitems())
            parser.AddParsedSubObject(Me.__BuildControlLabelMaxItems())
            parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxMaxitems())
            ' Replaces default child rendering with __Render__control1. Only the controls that
            ' method names by index are drawn, in the layout it writes.
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__Render__control1))
        End Sub

        ''' <summary>
        ''' Writes one table row per setting, with a FieldName cell and a FieldValue cell. It emits
        ''' only tr elements and no enclosing table, so it produces valid markup only when placed
        ''' inside a table. Controls are fetched by position, so adding a control to the tree
        ''' without adding it here leaves it unrendered.
        ''' </summary>
        Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            ' First row: label 0 in the name cell and template text box 1 in the value cell.
            ' "FieldName Top" adds the Top class to the name cell, and rows with multi-line fields
            ' use it.
            __w.Write(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName Top"">" & vbCrLf & "            ")
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(1).RenderControl(__w)
            ' Check box rows leave the name cell empty and render the check box, here index 2, in
            ' the value cell, so it lines up under the text boxes.
            __w.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName Top"">" & vbCrLf & "            ")
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(4).RenderControl(__w)
            ' Rows for the sort (5) and new (6) check boxes use the same empty-name layout as the
            ' new-line check box.
            __w.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(6).RenderControl(__w)
            ' The New Text row (7, 8) uses the Top class, while the Delete Text row (12, 13) below
            ' uses a plain FieldName cell.
            __w.Write(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName Top"">" & vbCrLf & "            ")
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(8).RenderControl(__w)
            ' New-item template row: label 9 with the multi-line text box 10.
            __w.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName Top"">" & vbCrLf & "            ")
            parameterContainer.Controls(9).RenderControl(__w)
            __w.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(10).RenderControl(__w)
            __w.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(11).RenderControl(__w)
            ' After the delete check box (11), the delete label (12) goes in a plain FieldName
            ' cell, next to its text box (13).
            __w.Write(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            parameterContainer.Controls(12).RenderControl(__w)
            __w.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(13).RenderControl(__w)
            ' The last three rows, StartId (14, 15), Min Items (16, 17) and Max Items (18, 19),
            ' write the label directly after the opening name cell with no line break. This
            ' changes whitespace only, not the table structure.
            __w.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
            parameterContainer.Controls(14).RenderControl(__w)
            __w.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(15).RenderControl(__w)
            __w.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
            parameterContainer.Controls(16).RenderControl(__w)
            __w.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(17).RenderControl(__w)
            __w.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
            parameterContainer.Controls(18).RenderControl(__w)
            __w.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(19).RenderControl(__w)
            ' Closes the last row. Index 19 is the highest index used, matching the twenty
            ' controls added in __BuildControlTree.
            __w.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
        End Sub

    End Class

End Namespace
