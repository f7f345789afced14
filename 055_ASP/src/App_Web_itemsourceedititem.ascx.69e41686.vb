' Defines an ASP.NET user control that lays out a fixed HTML table for editing one item: value and
' display-text fields, two check boxes, and Apply, Delete and Cancel buttons. When the framework
' initializes the control, FrameworkInitialize calls __BuildControlTree. That method calls one
' builder per piece in document order and appends each result as a child, so literal markup and
' server controls interleave into one well-formed table. Each server-control builder also stores
' its control in a member of the base type, which is how the base class reaches the fields later.
' Every builder reports its control to an optional tracing hook that does nothing when the hook
' could not be resolved, and a small factory class creates instances without arguments.
<Assembly: Global.System.Reflection.AssemblyVersion("0.0.0.0")>

Namespace ASP

    ''' <summary>
    ''' Adds the markup-defined layout on top of the base type, which must expose settable members
    ''' named LabelValue, TextBoxValue, LabelDisplayText, TextBoxDisplayText, CheckBoxExclusive,
    ''' CheckBoxSelected, ButtonApply, ButtonDelete and ButtonCancel, because the builders assign
    ''' them.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_usercontrols_dynamicforms_formbuilder_common_itemsourceedititem_ascx
        Inherits Global.Web.Base.ItemSourceEditItem

        ''' <summary>
        ''' Shared across all instances and set on the first construction; in this class nothing
        ''' reads it except the constructor's own check.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Resolved once, when the type's shared fields are initialized, and then reused by every
        ''' instance; it stays Nothing when the helper type cannot be loaded, and every trace call
        ''' then becomes a no-op.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' Tells the framework which markup file this control comes from, relative to the
            ' application root; relative paths inside the control are resolved against it.
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormBuilder/Common/ItemSourceEditItem.ascx"
            ' The check and the set are not locked, so two first constructions running at once can
            ' both see False; in the shown code the only result is that the flag is set twice.
            If (Global.ASP.interface_base_usercontrols_dynamicforms_formbuilder_common_itemsourceedititem_ascx.__initialized = False) Then
                Global.ASP.interface_base_usercontrols_dynamicforms_formbuilder_common_itemsourceedititem_ascx.__initialized = True
            End If
        End Sub

        ''' <summary>
        ''' CType passes Nothing through and throws InvalidCastException if the request's profile
        ''' object is some other type.
        ''' </summary>
        Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False turns off wiring of handlers by method name, such as Page_Load, so
        ''' handlers in the base class must be attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' The cast throws InvalidCastException unless the running application object is the
        ''' global_asax type.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<table class=""Table GridEditItem"" cellpadding=""0"" cellspacing=""0"" border=""0"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName Top"">")
            ' Passes the control plus four fixed values to the tracing hook; when the hook is
            ' unresolved the call does nothing.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 229, 127, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Type.GetType is called with throwOnError False and ignoreCase False, so a missing
        ''' assembly or type yields Nothing instead of an exception, and the name must match
        ''' exactly. GetMethod then returns Nothing when no public method has that name, and throws
        ''' AmbiguousMatchException if several overloads share it.
        ''' </summary>
        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As Global.System.Reflection.MethodInfo
            Dim helpersType As Global.System.Type = Global.System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If (helpersType Is Nothing) Then
                Return Nothing
            End If
            Return helpersType.GetMethod(helperName)
        End Function

        ''' <summary>
        ''' Invokes the helper as a shared method, with Nothing as the target. The array must match
        ''' the helper's parameter list in count and types, and an exception thrown inside the
        ''' helper reaches the caller wrapped in a TargetInvocationException.
        ''' </summary>
        Private Sub __PageInspector_SetTraceData(ByVal parameters() As Object)
            If (__PageInspector_SetTraceDataMethod IsNot Nothing) Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelValue() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
            __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelValue = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelValue"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Value:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 356, 121, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Global.System.Web.UI.LiteralControl
            ' Closes the label cell and opens the cell that holds the value text box in the same
            ' row.
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldName Top"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 477, 41, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxValue() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
            __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxValue = __ctrl
            __ctrl.SkinID = "TextBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "TextBoxValue"
            __ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.MultiLine
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 518, 112, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            ' Ends the first row and starts the second one with its name cell for the display-text
            ' label.
            __ctrl = New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 630, 58, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelDisplayText() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
            __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelDisplayText = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelDisplayText"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Display Text:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 688, 134, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As Global.System.Web.UI.LiteralControl
            ' Opens the value cell of the second row; this cell uses a different class from the
            ' cell that holds the first text box.
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 822, 38, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxDisplayText() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
            __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxDisplayText = __ctrl
            __ctrl.SkinID = "TextBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "TextBoxDisplayText"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 860, 97, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            ' Closes the second row and opens a third one whose name cell is left empty, so the
            ' check box lines up under the text boxes.
            __ctrl = New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName""></td>" & vbCrLf & "        <td class=""FieldValue"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 957, 96, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxExclusive() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
            __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxExclusive = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxExclusive"
            __ctrl.Text = "Exclusive"
            __ctrl.ToolTip = "Only applies to multiple selection type. If an exclusive item is selected all other items are deselected."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1053, 212, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            ' Closes the third row and opens a fourth one, again with an empty name cell, for the
            ' Selected check box.
            __ctrl = New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1265, 120, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxSelected() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
            __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxSelected = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxSelected"
            __ctrl.Text = "Selected"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1385, 111, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            ' Starts the last row as a single cell spanning both columns, so that the three
            ' buttons sit centered under the form.
            __ctrl = New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td colspan=""2"" class=""Centered"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1496, 83, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlButtonApply() As Global.SolneZa.SDK.Web.UI.Button
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Button
            __ctrl = New Global.SolneZa.SDK.Web.UI.Button()
            Me.ButtonApply = __ctrl
            __ctrl.SkinID = "OKButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "ButtonApply"
            __ctrl.Text = "Apply"
            __ctrl.CommandName = "Update"
            __ctrl.AvailableInDemoMode = True
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1579, 132, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            ' Puts a line break and indentation between Apply and Delete so the buttons are not
            ' rendered back to back with no whitespace.
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1711, 14, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlButtonDelete() As Global.SolneZa.SDK.Web.UI.Button
            ' Follows the Apply button's pattern but with its own skin and the Delete command
            ' name.
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Button
            __ctrl = New Global.SolneZa.SDK.Web.UI.Button()
            Me.ButtonDelete = __ctrl
            __ctrl.SkinID = "DeleteButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "ButtonDelete"
            __ctrl.Text = "Delete"
            __ctrl.CommandName = "Delete"
            __ctrl.AvailableInDemoMode = True
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1725, 138, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1863, 14, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlButtonCancel() As Global.SolneZa.SDK.Web.UI.Button
            ' Follows the Apply button's pattern but with its own skin and the Cancel command
            ' name.
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Button
            __ctrl = New Global.SolneZa.SDK.Web.UI.Button()
            Me.ButtonCancel = __ctrl
            __ctrl.SkinID = "CancelButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "ButtonCancel"
            __ctrl.Text = "Cancel"
            __ctrl.CommandName = "Cancel"
            __ctrl.AvailableInDemoMode = True
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1877, 138, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            ' Closes the button cell, the last row and the table; without it, everything that
            ' renders after this control would fall inside an unclosed table.
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2015, 40, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_dynamicforms_formbuilder_common_itemsourceedititem_ascx)
            Dim __ctrl__literal2 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control2()
            ' AddParsedSubObject on a control appends the object to its Controls collection, so
            ' each call here adds the next child at the end.
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl__literal2)
            Dim __ctrl__parsedLabelValue As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelValue()
            __parser.AddParsedSubObject(__ctrl__parsedLabelValue)
            Dim __ctrl__literal3 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control3()
            __parser.AddParsedSubObject(__ctrl__literal3)
            Dim __ctrl__parsedTextBoxValue As Global.SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxValue()
            __parser.AddParsedSubObject(__ctrl__parsedTextBoxValue)
            Dim __ctrl__literal4 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control4()
            __parser.AddParsedSubObject(__ctrl__literal4)
            Dim __ctrl__parsedLabelDisplayText As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelDisplayText()
            __parser.AddParsedSubObject(__ctrl__parsedLabelDisplayText)
            Dim __ctrl__literal5 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control5()
            __parser.AddParsedSubObject(__ctrl__literal5)
            Dim __ctrl__parsedTextBoxDisplayText As Global.SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxDisplayText()
            __parser.AddParsedSubObject(__ctrl__parsedTextBoxDisplayText)
            Dim __ctrl__literal6 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control6()
            __parser.AddParsedSubObject(__ctrl__literal6)
            Dim __ctrl__parsedCheckBoxExclusive As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxExclusive()
            __parser.AddParsedSubObject(__ctrl__parsedCheckBoxExclusive)
            Dim __ctrl__literal7 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control7()
            __parser.AddParsedSubObject(__ctrl__literal7)
            Dim __ctrl__parsedCheckBoxSelected As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxSelected()
            __parser.AddParsedSubObject(__ctrl__parsedCheckBoxSelected)
            Dim __ctrl__literal8 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control8()
            __parser.AddParsedSubObject(__ctrl__literal8)
            Dim __ctrl__parsedButtonApply As Global.SolneZa.SDK.Web.UI.Button = Me.__BuildControlButtonApply()
            __parser.AddParsedSubObject(__ctrl__parsedButtonApply)
            Dim __ctrl__literal9 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control9()
            __parser.AddParsedSubObject(__ctrl__literal9)
            Dim __ctrl__parsedButtonDelete As Global.SolneZa.SDK.Web.UI.Button = Me.__BuildControlButtonDelete()
            __parser.AddParsedSubObject(__ctrl__parsedButtonDelete)
            Dim __ctrl__literal10 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control10()
            __parser.AddParsedSubObject(__ctrl__literal10)
            Dim __ctrl__parsedButtonCancel As Global.SolneZa.SDK.Web.UI.Button = Me.__BuildControlButtonCancel()
            __parser.AddParsedSubObject(__ctrl__parsedButtonCancel)
            Dim __ctrl__literal11 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control11()
            __parser.AddParsedSubObject(__ctrl__literal11)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace

Namespace __ASP

    ' This class used as fast object factory
    Friend Class FastObjectFactory_app_web_itemsourceedititem_ascx_69e41686

        ''' <summary>
        ''' A private constructor means this type is used only through its shared method.
        ''' </summary>
        Private Sub New()
            MyBase.New()
        End Sub

        ' this class used as fast object create for the same type
        Public Shared Function Create_ASP_interface_base_usercontrols_dynamicforms_formbuilder_common_itemsourceedititem_ascx() As Object
            ' Each call builds a new control through the parameterless constructor, which also
            ' sets its virtual path; the result is typed as Object, so callers must cast it.
            Return New Global.ASP.interface_base_usercontrols_dynamicforms_formbuilder_common_itemsourceedititem_ascx()
        End Function
    End Class
End Namespace
