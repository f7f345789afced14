' Builds the label, input box and table markup for ten custom fields on a server details form,
' with one set of four builder functions per field. For field N, the label builder stores a
' skinned Label captioned "Custom Field N:" in LabelCustomFieldN. Next, a literal closes the name
' cell and opens a value cell, and the text box builder stores a skinned TextBox in
' TextBoxCustomFieldN. A second literal then closes the value cell and row and opens the next
' row's name cell. The markup forms a valid table only when the four controls are placed in that
' order, each field starting inside an open FieldName cell.
Namespace ASP
Partial Class interface_base_usercontrols_serverdetails_ascx
    Inherits Web.Base.ServerDetails


#Region "Custom Field 1"
    ''' <summary>
    ''' Creates the caption for field 1 and stores it in LabelCustomField1 before setting any
    ''' property, so the field and the returned control are the same instance. DebuggerNonUserCode
    ''' makes the debugger step over this method, as it does for every builder here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelCustomField1() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelCustomField1 = __ctrl
        ' SkinID must be set before ApplyStyleSheetSkin, because that call looks up the skin named
        ' "Label" in the page's stylesheet theme. The ID, Text and EnableViewState assigned
        ' afterwards override any value the skin supplies for those properties.
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomField1"
        ' The caption is a plain constant, not read from a setting or resource, so renaming a
        ' field for users means editing this string.
        __ctrl.Text = "Custom Field 1:"
        ' The caption is reassigned on every build, so keeping it in view state would only enlarge
        ' the hidden state sent to the browser without preserving anything that is not already
        ' rebuilt.
        __ctrl.EnableViewState = false
        ' The control is passed through the field rather than __ctrl; both refer to the same
        ' object at this point, so renaming the field means updating this line as well.
        Me.__PageInspector_SetTraceData(New Object() {Me.LabelCustomField1, Nothing, 39779, 137, false})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Markup placed between the field 1 label and its text box. It ends the FieldName cell the
    ''' label sits in and opens a FieldValue cell for the input.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control168() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        ' ChrW(13) & ChrW(10) is a CR LF pair. The line breaks and leading spaces are written to
        ' the response unchanged, which keeps the output indented, and the trailing spaces end up
        ' inside the new value cell ahead of the text box.
        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 39916, 98, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the input for field 1 and keeps it in TextBoxCustomField1, where code that reads the
    ''' entered value finds it. No Text is set and view state keeps its default, so the box starts
    ''' empty unless its skin or other code fills it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxCustomField1() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxCustomField1 = __ctrl
        ' Uses the same skin lookup as the label, with the "TextBox" skin ID. The ID assigned
        ' after it becomes the last part of the control's UniqueID, which is the name its value is
        ' posted back under.
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomField1"
        Me.__PageInspector_SetTraceData(New Object() {Me.TextBoxCustomField1, Nothing, 40014, 124, false})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Closes field 1's value cell and row, then opens a new row and FieldName cell and leaves that
    ''' cell open for the field 2 label.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control169() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        ' This string differs from the one that opens a value cell by the extra </tr> and <tr>,
        ' which is what moves each field onto its own table row.
        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 40138, 142, true})
        Return __ctrl
    End Function
#End Region

#Region "Custom Field 2"
    ''' <summary>
    ''' Builds the field 2 caption the same way as field 1 and stores it in LabelCustomField2. Keep
    ''' the ID and the field name matched, because FindControl lookups in the control tree go by ID.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelCustomField2() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelCustomField2 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomField2"
        ' The number in the caption is the only visible difference between the labels, and
        ' changing it does not change the ID or the field.
        __ctrl.Text = "Custom Field 2:"
        __ctrl.EnableViewState = false
        Me.__PageInspector_SetTraceData(New Object() {Me.LabelCustomField2, Nothing, 40280, 137, false})
        Return __ctrl
    End Function

    ''' <summary>
    ''' This is the same cell boundary as for field 1. A change to the FieldName or FieldValue class
    ''' names has to be made in all ten such pairs of literals, or the rows will be styled
    ''' differently.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control170() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 40417, 98, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the input for field 2 and stores it in TextBoxCustomField2, following the same steps
    ''' and order as field 1.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxCustomField2() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxCustomField2 = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomField2"
        Me.__PageInspector_SetTraceData(New Object() {Me.TextBoxCustomField2, Nothing, 40515, 124, false})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Ends field 2's row and opens the name cell that field 3's label goes into.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control171() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 40639, 142, true})
        Return __ctrl
    End Function
#End Region

#Region "Custom Field 3"
    ''' <summary>
    ''' Builds the field 3 caption in LabelCustomField3. The builder returns the control without
    ''' adding it anywhere, so where it renders depends on the order in which the caller places it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelCustomField3() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelCustomField3 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomField3"
        __ctrl.Text = "Custom Field 3:"
        __ctrl.EnableViewState = false
        Me.__PageInspector_SetTraceData(New Object() {Me.LabelCustomField3, Nothing, 40781, 137, false})
        Return __ctrl
    End Function

    ''' <summary>
    ''' This literal sits between label 3 and text box 3. Because the string begins with
    ''' &lt;/td&gt;, placing it without the preceding label cell would emit an unmatched closing
    ''' tag.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control172() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 40918, 98, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the input for field 3 in TextBoxCustomField3. Each call creates a new instance, so
    ''' calling the builder twice would repoint the field and leave the first box unreferenced by
    ''' it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxCustomField3() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxCustomField3 = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomField3"
        ' The assigned ID must stay unique among its siblings, and ten distinct IDs here keep the
        ' posted values of the ten boxes apart.
        Me.__PageInspector_SetTraceData(New Object() {Me.TextBoxCustomField3, Nothing, 41016, 124, false})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Ends field 3's row and opens field 4's name cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control173() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 41140, 142, true})
        Return __ctrl
    End Function
#End Region

#Region "Custom Field 4"
    ''' <summary>
    ''' Builds the field 4 caption in LabelCustomField4. Its skin is taken from the stylesheet theme
    ''' of Me.Page, so the same label can look different on pages that use different themes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelCustomField4() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelCustomField4 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomField4"
        __ctrl.Text = "Custom Field 4:"
        __ctrl.EnableViewState = false
        Me.__PageInspector_SetTraceData(New Object() {Me.LabelCustomField4, Nothing, 41282, 137, false})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Opens field 4's FieldValue cell after closing the name cell its label occupies.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control174() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 41419, 98, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the input for field 4 in TextBoxCustomField4. The TextBox type used here is the
    ''' SolneZa.SDK one, not System.Web.UI.WebControls.TextBox, and the same type is used for all
    ''' ten inputs.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxCustomField4() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxCustomField4 = __ctrl
        __ctrl.SkinID = "TextBox"
        ' The skin is applied before the ID is assigned, matching the label builders, so the ID
        ' always comes from this code rather than from the skin.
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomField4"
        Me.__PageInspector_SetTraceData(New Object() {Me.TextBoxCustomField4, Nothing, 41517, 124, false})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Closes field 4's row, and field 5's label follows in the new name cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control175() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 41641, 142, true})
        Return __ctrl
    End Function
#End Region

#Region "Custom Field 5"
    ''' <summary>
    ''' Builds the field 5 caption in LabelCustomField5. For fields 1 to 9, the caption is "Custom
    ''' Field " followed by the digit and a colon.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelCustomField5() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelCustomField5 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomField5"
        __ctrl.Text = "Custom Field 5:"
        __ctrl.EnableViewState = false
        Me.__PageInspector_SetTraceData(New Object() {Me.LabelCustomField5, Nothing, 41783, 137, false})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Opens field 5's value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control176() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 41920, 98, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the input for field 5 in TextBoxCustomField5. No MaxLength, TextMode or validation is
    ''' set here, so any limit on what it accepts comes from its skin or from code that reads it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxCustomField5() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxCustomField5 = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomField5"
        Me.__PageInspector_SetTraceData(New Object() {Me.TextBoxCustomField5, Nothing, 42018, 124, false})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Ends the row for field 5 and starts the name cell for field 6.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control177() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 42142, 142, true})
        Return __ctrl
    End Function
#End Region

#Region "Custom Field 6"
    ''' <summary>
    ''' Builds the field 6 caption in LabelCustomField6, with the same skin, ID, text and view state
    ''' steps as the other labels.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelCustomField6() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelCustomField6 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomField6"
        __ctrl.Text = "Custom Field 6:"
        __ctrl.EnableViewState = false
        ' Each builder passes its control and its own fixed numbers to
        ' __PageInspector_SetTraceData just before returning it. The numbers increase from one
        ' builder to the next through the file and are passed unchanged.
        Me.__PageInspector_SetTraceData(New Object() {Me.LabelCustomField6, Nothing, 42284, 137, false})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Opens field 6's value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control178() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 42421, 98, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the input for field 6 in TextBoxCustomField6.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxCustomField6() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxCustomField6 = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomField6"
        Me.__PageInspector_SetTraceData(New Object() {Me.TextBoxCustomField6, Nothing, 42519, 124, false})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Ends field 6's row and opens field 7's name cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control179() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 42643, 142, true})
        Return __ctrl
    End Function
#End Region

#Region "Custom Field 7"
    ''' <summary>
    ''' Builds the field 7 caption in LabelCustomField7. Because view state is off, any change to
    ''' its Text made at run time lasts only for the current request, since the next build restores
    ''' the constant.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelCustomField7() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelCustomField7 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomField7"
        __ctrl.Text = "Custom Field 7:"
        __ctrl.EnableViewState = false
        Me.__PageInspector_SetTraceData(New Object() {Me.LabelCustomField7, Nothing, 42785, 137, false})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Opens field 7's value cell after closing its name cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control180() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 42922, 98, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the input for field 7 in TextBoxCustomField7.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxCustomField7() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxCustomField7 = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomField7"
        Me.__PageInspector_SetTraceData(New Object() {Me.TextBoxCustomField7, Nothing, 43020, 124, false})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Ends field 7's row and leaves field 8's name cell open.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control181() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 43144, 142, true})
        Return __ctrl
    End Function
#End Region

#Region "Custom Field 8"
    ''' <summary>
    ''' Builds the field 8 caption in LabelCustomField8.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelCustomField8() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelCustomField8 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomField8"
        ' Only the digit differs from the other captions. Keeping the pattern lets the labels line
        ' up in the FieldName column.
        __ctrl.Text = "Custom Field 8:"
        __ctrl.EnableViewState = false
        Me.__PageInspector_SetTraceData(New Object() {Me.LabelCustomField8, Nothing, 43286, 137, false})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Opens field 8's value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control182() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 43423, 98, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the input for field 8 in TextBoxCustomField8, with its skin applied before its ID
    ''' just as for the other inputs.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxCustomField8() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxCustomField8 = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomField8"
        Me.__PageInspector_SetTraceData(New Object() {Me.TextBoxCustomField8, Nothing, 43521, 124, false})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Ends field 8's row and opens field 9's name cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control183() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 43645, 142, true})
        Return __ctrl
    End Function
#End Region

#Region "Custom Field 9"
    ''' <summary>
    ''' Builds the field 9 caption in LabelCustomField9, the last one with a single-digit number.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelCustomField9() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelCustomField9 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomField9"
        __ctrl.Text = "Custom Field 9:"
        __ctrl.EnableViewState = false
        Me.__PageInspector_SetTraceData(New Object() {Me.LabelCustomField9, Nothing, 43787, 137, false})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Opens field 9's value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control184() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 43924, 98, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the input for field 9 in TextBoxCustomField9.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxCustomField9() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxCustomField9 = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomField9"
        Me.__PageInspector_SetTraceData(New Object() {Me.TextBoxCustomField9, Nothing, 44022, 124, false})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Ends field 9's row and opens the name cell that the field 10 label fills.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control185() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44146, 142, true})
        Return __ctrl
    End Function
#End Region

#Region "Custom Field 10"
    ''' <summary>
    ''' Builds the field 10 caption in LabelCustomField10. Its ID and text are one character longer
    ''' than those of fields 1 to 9, which is the only structural difference in this group of
    ''' builders.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelCustomField10() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelCustomField10 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomField10"
        __ctrl.Text = "Custom Field 10:"
        __ctrl.EnableViewState = false
        Me.__PageInspector_SetTraceData(New Object() {Me.LabelCustomField10, Nothing, 44288, 139, false})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Opens field 10's value cell, using the same string as the other nine value-cell openers.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control186() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44427, 98, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the input for field 10 in TextBoxCustomField10, the last of the ten inputs.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxCustomField10() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxCustomField10 = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomField10"
        Me.__PageInspector_SetTraceData(New Object() {Me.TextBoxCustomField10, Nothing, 44525, 125, false})
        Return __ctrl
    End Function

    ''' <summary>
    ''' None of these builders fills the FieldName cell this literal opens. The content that follows
    ''' field 10 in the control tree must therefore supply that cell's content and close the cell
    ''' and row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control187() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        ' The string is identical to the nine earlier row endings, so the table is still open
        ' after the last custom field; removing this builder would leave field 10's value cell
        ' unclosed.
        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44650, 142, true})
        Return __ctrl
    End Function
#End Region

End Class
End Namespace
