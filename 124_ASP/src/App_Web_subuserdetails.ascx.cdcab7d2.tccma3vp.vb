' Builds, when the framework initializes this user control, a fixed tree of controls under one
' panel: a table whose first rows hold a "Service:" label and an auto-posting drop-down list, then
' a visible row hosting a nested permissions user control and a hidden row holding a small
' permissions table of three checkbox rows. FrameworkInitialize calls the tree builder, which
' calls the panel builder. Each builder creates its control, stores it in a field inherited from
' the base class, sets its properties and appends the results of its child builders in markup
' order. Literal fragments open and close table tags around the server controls, so the order of
' the appends is what makes the rendered HTML well formed. Every builder ends by handing its
' control to a trace hook, which calls a shared method found once by reflection and does nothing
' when that method cannot be found.
Namespace ASP
    ''' <summary>
    ''' Page class for the user control markup at the path set in the constructor. It only
    ''' constructs the control tree; the fields it fills (labels, list, rows, tables, checkboxes,
    ''' panel) are declared in the base class it inherits.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()>  _
    Public Class interface_gamehosting_usercontrols_subuserdetails_ascx
        Inherits Web.GameHosting.SubUserDetails
        
        ''' <summary>
        ''' Shared across all instances of this class. The constructor sets it on the first
        ''' construction, and no other member here reads or clears it, so it stays True for the life
        ''' of the application domain.
        ''' </summary>
        Private Shared __initialized As Boolean
        
        ''' <summary>
        ''' Resolved once, when the shared fields of this type are initialized, by looking up a
        ''' method named SetTraceData on the helper type. It holds Nothing when the helper assembly
        ''' or the method is absent, and __PageInspector_SetTraceData checks for that, so every
        ''' trace call then does nothing instead of failing.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' The framework derives the control's template source directory from this virtual
            ' path, so relative URLs resolved by the control are taken relative to the
            ' UserControls folder rather than to the hosting page.
            MyBase.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/SubUserDetails.ascx"
            ' Only the first construction in the application domain changes the flag; later
            ' instances find it already True and skip the block.
            If Not __initialized Then
                __initialized = true
            End If
        End Sub
        
        ''' <summary>
        ''' Typed view of the request's profile. The cast throws InvalidCastException if the profile
        ''' object is of another type, and it yields Nothing when Context.Profile is Nothing.
        ''' </summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile,System.Web.Profile.DefaultProfile)
            End Get
        End Property
        
        ''' <summary>
        ''' Returning False tells the framework not to hook up event handlers by method-name
        ''' convention, such as a method named Page_Load, for this control, so any handlers must be
        ''' attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return false
            End Get
        End Property
        
        ''' <summary>
        ''' Typed access to the application object of the current request; the cast throws if that
        ''' object is not the global_asax class.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance,global_asax)
            End Get
        End Property
        
        ''' <summary>
        ''' Opening markup fragment. It starts the outer table, emits a two-column spacer row, then
        ''' opens the second row and its FieldName cell and leaves both open, because LabelService
        ''' is appended next and __BuildControl__control3 closes that cell. The matching closing
        ''' table tag comes only from __BuildControl__control52, so every row appended to the panel
        ''' in between renders inside this table.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "<table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            ' Passes the control plus four descriptive values to the trace hook. In this class the
            ' final Boolean is True for every literal fragment and False for every server control,
            ' and the array is handed on unchanged.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 271, 215, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Looks up the helper type by its assembly-qualified name with throwOnError set to False,
        ''' so a missing assembly yields Nothing instead of an exception. This class calls it only
        ''' from the shared field initializer, so the lookup happens once per type.
        ''' </summary>
        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
            ' The second False turns off case-insensitive matching, so the type name must match
            ' exactly.
            Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", false, false)
            If helperType Is Nothing Then
                Return Nothing
            End If

            ' GetMethod by name alone searches only public methods and returns Nothing when none
            ' has that name.
            Return helperType.GetMethod(helperName)
        End Function
        
        ''' <summary>
        ''' Calls the resolved method as a shared method, with Nothing as the target, passing the
        ''' array elements as its separate arguments. Any exception the helper throws arrives
        ''' wrapped in a TargetInvocationException and propagates out of the builder that called
        ''' this, which stops the tree construction.
        ''' </summary>
        Private Sub __PageInspector_SetTraceData(ByVal parameters() As Object)
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' The array length must match the helper's parameter count; otherwise Invoke
                ' throws TargetParameterCountException.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub
        
        ''' <summary>
        ''' Builds the "Service:" caption for the first data row. SkinID is set before
        ''' ApplyStyleSheetSkin so that the skin named Label is the one applied. Every property set
        ''' afterwards (ID, EnableViewState, Text) overrides whatever that skin supplied.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlLabelService() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            ' Stores the control in the inherited field before configuring it. Apart from the
            ' parent's Controls collection, this field is the only reference kept, and it is how
            ' code outside the builders reaches the label.
            Me.LabelService = __ctrl
            __ctrl.SkinID = "Label"
            ' The page is passed because the stylesheet theme belongs to the page, not to the
            ' individual control.
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelService"
            ' With view state off, the label does not carry property changes across postbacks.
            ' Each request starts again from the values set here, so a caption changed in code
            ' must be set again on every request.
            __ctrl.EnableViewState = false
            __ctrl.Text = "Service:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 486, 142, false})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Closes the FieldName cell opened in __BuildControl__control2 and opens the FieldValue
        ''' cell that receives the drop-down list appended after it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 628, 62, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Builds the service selector. No SkinID is set, so ApplyStyleSheetSkin applies the
        ''' theme's default skin for this control type, if there is one. No items are added here, so
        ''' the list is empty unless other code fills it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlDropDownListService() As SolneZa.SDK.Web.UI.DropDownList
            Dim __ctrl As SolneZa.SDK.Web.UI.DropDownList
            __ctrl = New SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListService = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "DropDownListService"
            ' A selection change submits the form at once, so the server sees the new value and
            ' raises the list's selection-changed event in that same postback rather than on the
            ' next form submission.
            __ctrl.AutoPostBack = true
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 690, 111, false})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Closes the FieldValue cell and the second row, leaving the table open for the
        ''' server-side rows that follow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 801, 32, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Whitespace-only fragment placed inside the FieldName cell of the game-permissions row,
        ''' so that cell renders with no caption.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 922, 10, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Left cell of the game-permissions row. The class is set through IAttributeAccessor,
        ''' which writes it into the cell's Attributes collection so it renders as a plain class
        ''' attribute on the td.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control6() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            ' The tag name passed here decides the rendered element. Every cell in this tree uses
            ' td, including the header cells of the inner table.
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control7()
            ' AddParsedSubObject appends the child to the cell's Controls collection, the same
            ' path the framework uses for content parsed from markup.
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 900, 37, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 970, 14, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Creates the nested permissions user control through its page class.
        ''' InitializeAsUserControl attaches it to this page and initializes it as a user control
        ''' before its ID and SubUserMode are assigned.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlGamePermissions1() As interface_gamehosting_usercontrols_gamepermissions_ascx
            Dim __ctrl As interface_gamehosting_usercontrols_gamepermissions_ascx
            __ctrl = New interface_gamehosting_usercontrols_gamepermissions_ascx()
            Me.GamePermissions1 = __ctrl
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "GamePermissions1"
            ' SubUserMode is switched on for this embedding; what it changes is decided by the
            ' nested control's own code.
            __ctrl.SubUserMode = true
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 984, 79, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control10() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1063, 10, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Right cell of the game-permissions row. Its children go in this order: whitespace, the
        ''' nested permissions control, whitespace, so the nested control is the cell's only visible
        ''' content.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control8() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control9()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As interface_gamehosting_usercontrols_gamepermissions_ascx = Me.__BuildControlGamePermissions1()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As System.Web.UI.LiteralControl = Me.__BuildControl__control10()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl5)
            ' The trace call comes after all children are appended, so the hook receives each
            ' container only once its subtree is complete; the same holds in every builder here.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 947, 131, false})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Fills the cell collection of TRGamePermissions with the FieldName cell first and the
        ''' FieldValue cell second. The order of the two Add calls is the column order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub __BuildControl__control5(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control6()
            __ctrl.Add(__ctrl6)
            Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control8()
            __ctrl.Add(__ctrl7)
        End Sub
        
        ''' <summary>
        ''' Row for game permissions, kept in the inherited TRGamePermissions field so other code
        ''' can show or hide it. Visible starts True, so the row renders unless changed. When it is
        ''' set to False, neither the row nor the nested control inside it is rendered.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlTRGamePermissions() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow()
            Me.TRGamePermissions = __ctrl
            __ctrl.ID = "TRGamePermissions"
            __ctrl.Visible = true
            ' The cells are built straight into this row's Cells collection before the row itself
            ' is appended to the panel.
            Me.__BuildControl__control5(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 833, 256, false})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Newline and indentation between the game-permissions row and the hidden row; it renders
        ''' inside the outer table.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control11() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1089, 6, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Whitespace-only content for the FieldName cell of the hidden row, which therefore shows
        ''' no caption.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control14() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1190, 10, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Left cell of the hidden row, with the same shape as __BuildControl__control6: a
        ''' FieldName cell holding only whitespace.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control13() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control14()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1168, 37, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control16() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1238, 14, true})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control21() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1430, 26, true})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control22() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl("Feature")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1581, 7, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Header label over the first column of the inner permissions table. The ToolTip renders
        ''' as a title attribute on the label, and the literal child built by
        ''' __BuildControl__control22 supplies the caption shown in the cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlLabelPermission() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelPermission = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelPermission"
            __ctrl.ToolTip = "Allow/deny access to the feature shown below."
            Dim __ctrl7 As System.Web.UI.LiteralControl = Me.__BuildControl__control22()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl7)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1456, 151, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control23() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1607, 22, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' First header cell, with class Centered, holding the Feature label between two whitespace
        ''' fragments.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control20() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control21()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelPermission()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As System.Web.UI.LiteralControl = Me.__BuildControl__control23()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl5)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1409, 225, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control25() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl("User Access")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1814, 11, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Header label for the second column, built the same way as LabelPermission: Label skin
        ''' first, then ID, ToolTip and a literal caption child.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlLabelUserAccess() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelUserAccess = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelUserAccess"
            __ctrl.ToolTip = "Allow/deny access to users."
            Dim __ctrl7 As System.Web.UI.LiteralControl = Me.__BuildControl__control25()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl7)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1677, 167, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control26() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1844, 22, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Second header cell. Unlike the first, it has no leading whitespace fragment, only the
        ''' label followed by one fragment, so the output differs only in whitespace.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control24() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
            Dim __ctrl3 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelUserAccess()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As System.Web.UI.LiteralControl = Me.__BuildControl__control26()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl4)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1656, 215, false})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Puts the two header cells into the header row in column order: feature name first,
        ''' access checkbox column second.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub __BuildControl__control19(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control20()
            __ctrl.Add(__ctrl6)
            Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control24()
            __ctrl.Add(__ctrl7)
        End Sub
        
        ''' <summary>
        ''' Header row of the inner table. It carries no PermissionKey attribute, which sets it
        ''' apart from the three permission rows built after it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control18() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow()
            Me.__BuildControl__control19(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1383, 511, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control30() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1991, 26, true})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control31() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl("Access to this service")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2136, 22, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Caption for the first permission row. Font.Bold is set after ApplyStyleSheetSkin, so the
        ''' text is bold even if the Label skin says otherwise.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlLabelGeneralAccess() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelGeneralAccess = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelGeneralAccess"
            __ctrl.Font.Bold = true
            Dim __ctrl7 As System.Web.UI.LiteralControl = Me.__BuildControl__control31()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl7)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2017, 160, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control29() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control30()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelGeneralAccess()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl4)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1968, 214, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control33() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2251, 26, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Checkbox for the GeneralAccess row. Checked is never set here, so it starts unchecked,
        ''' while the StartStop and ServiceBrowser checkboxes start checked. A first render
        ''' therefore shows off, on, on. On a postback the posted state replaces these starting
        ''' values.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlCheckBoxGeneralAccessUserAccess() As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
            __ctrl = New SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxGeneralAccessUserAccess = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxGeneralAccessUserAccess"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2277, 93, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control34() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2370, 22, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Checkbox cell with class Centered plus an inline text-align:center style, both written
        ''' as attributes on the td. The inline style takes precedence over a conflicting text-align
        ''' from the class rule.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control32() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
            CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
            Dim __ctrl4 As System.Web.UI.LiteralControl = Me.__BuildControl__control33()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxGeneralAccessUserAccess()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As System.Web.UI.LiteralControl = Me.__BuildControl__control34()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl6)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2204, 193, false})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Fills the GeneralAccess row with the caption cell first and the checkbox cell second,
        ''' matching the header's column order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub __BuildControl__control28(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control29()
            __ctrl.Add(__ctrl6)
            Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control32()
            __ctrl.Add(__ctrl7)
        End Sub
        
        ''' <summary>
        ''' First permission row. PermissionKey is an arbitrary attribute: it goes into the row's
        ''' Attributes collection, renders on the tr with the value GeneralAccess, and can be read
        ''' on the server with Attributes("PermissionKey"). The row has no ID and no field of its
        ''' own.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control27() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow()
            CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("PermissionKey", "GeneralAccess")
            Me.__BuildControl__control28(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1912, 508, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control38() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2513, 26, true})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control39() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl("Start/Stop")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2637, 10, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Caption label for the StartStop row. It has no ToolTip and no bold setting, so its look
        ''' comes from the Label skin alone.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlLabelStartStop() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelStartStop = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelStartStop"
            Dim __ctrl6 As System.Web.UI.LiteralControl = Me.__BuildControl__control39()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl6)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2539, 127, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control37() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control38()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelStartStop()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl4)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2490, 181, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control41() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2740, 26, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Checkbox for the StartStop row. Checked = True is the state shown on first render,
        ''' before any posted value exists.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlCheckBoxStartStopUserAccess() As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
            __ctrl = New SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxStartStopUserAccess = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxStartStopUserAccess"
            __ctrl.Checked = true
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2766, 104, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control42() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2870, 22, true})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control40() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
            CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
            Dim __ctrl4 As System.Web.UI.LiteralControl = Me.__BuildControl__control41()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxStartStopUserAccess()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As System.Web.UI.LiteralControl = Me.__BuildControl__control42()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl6)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2693, 204, false})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Fills the StartStop row in the same caption-then-checkbox order as the other permission
        ''' rows.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub __BuildControl__control36(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control37()
            __ctrl.Add(__ctrl6)
            Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control40()
            __ctrl.Add(__ctrl7)
        End Sub
        
        ''' <summary>
        ''' Second permission row, with PermissionKey StartStop. It is built like the GeneralAccess
        ''' row and differs only in the key, the caption and the checkbox's starting state.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control35() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow()
            CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("PermissionKey", "StartStop")
            Me.__BuildControl__control36(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2438, 482, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control46() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3018, 26, true})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control47() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl("Teamspeak Browser")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3149, 17, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Caption label for the third permission row, whose PermissionKey is ServiceBrowser.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlLabelTeamSpeakBrowser() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelTeamSpeakBrowser = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelTeamSpeakBrowser"
            Dim __ctrl6 As System.Web.UI.LiteralControl = Me.__BuildControl__control47()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl6)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3044, 141, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control45() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control46()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelTeamSpeakBrowser()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl4)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2995, 195, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control49() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3259, 26, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Checkbox for the ServiceBrowser row, also checked on first render.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlCheckBoxTeamSpeakBrowserUserAccess() As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
            __ctrl = New SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxTeamSpeakBrowserUserAccess = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxTeamSpeakBrowserUserAccess"
            __ctrl.Checked = true
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3285, 111, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control50() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3396, 22, true})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control48() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
            CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
            Dim __ctrl4 As System.Web.UI.LiteralControl = Me.__BuildControl__control49()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxTeamSpeakBrowserUserAccess()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As System.Web.UI.LiteralControl = Me.__BuildControl__control50()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl6)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3212, 211, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub __BuildControl__control44(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control45()
            __ctrl.Add(__ctrl6)
            Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control48()
            __ctrl.Add(__ctrl7)
        End Sub
        
        ''' <summary>
        ''' Third and last permission row, with PermissionKey ServiceBrowser.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control43() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow()
            CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("PermissionKey", "ServiceBrowser")
            Me.__BuildControl__control44(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2938, 508, false})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Appends the inner table's rows in display order: header, GeneralAccess, StartStop,
        ''' ServiceBrowser. Counting the header, the table has four rows, each with two cells.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub __BuildControl__control17(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableRowCollection)
            Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControl__control18()
            __ctrl.Add(__ctrl6)
            Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControl__control27()
            __ctrl.Add(__ctrl7)
            Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControl__control35()
            __ctrl.Add(__ctrl8)
            Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControl__control43()
            __ctrl.Add(__ctrl9)
        End Sub
        
        ''' <summary>
        ''' Inner permissions table, stored in the PermissionsTable field. The two-word class goes
        ''' in through IAttributeAccessor. CellSpacing 1, CellPadding 0 and Border 0 render as
        ''' cellspacing="1" cellpadding="0" border="0" on the table tag, giving one-pixel gaps
        ''' between cells and no padding inside them.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlPermissionsTable() As System.Web.UI.HtmlControls.HtmlTable
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTable
            __ctrl = New System.Web.UI.HtmlControls.HtmlTable()
            Me.PermissionsTable = __ctrl
            CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "Table TableBorder")
            __ctrl.CellSpacing = 1
            __ctrl.CellPadding = 0
            __ctrl.Border = 0
            __ctrl.ID = "PermissionsTable"
            ' Rows are built straight into the table's Rows collection.
            Me.__BuildControl__control17(__ctrl.Rows)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1252, 2216, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control51() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3468, 10, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Right cell of the hidden row, holding whitespace, the inner permissions table and
        ''' whitespace, so the inner table is nested inside this td of the outer table.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control15() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control16()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlTable = Me.__BuildControlPermissionsTable()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As System.Web.UI.LiteralControl = Me.__BuildControl__control51()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl5)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1215, 2268, false})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Fills the hidden row with the empty caption cell first and the cell holding the inner
        ''' table second.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub __BuildControl__control12(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control13()
            __ctrl.Add(__ctrl6)
            Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control15()
            __ctrl.Add(__ctrl7)
        End Sub
        
        ''' <summary>
        ''' Row holding the inner permissions table, stored in TRTeamSpeakPermissions. Visible
        ''' starts False, so neither the row nor its inner table and checkboxes render until code
        ''' sets it True. The controls still exist while hidden and are reachable through their
        ''' fields.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlTRTeamSpeakPermissions() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow()
            Me.TRTeamSpeakPermissions = __ctrl
            __ctrl.ID = "TRTeamSpeakPermissions"
            __ctrl.Visible = false
            Me.__BuildControl__control12(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1095, 2399, false})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Closing fragment: a final two-column spacer row, then the end of the table opened in
        ''' __BuildControl__control2. It must remain the panel's last child.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control52() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3494, 105, true})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Panel that wraps everything. Its children are appended in the exact order the markup
        ''' needs: opening fragment, service label, cell-switch fragment, service list, row-closing
        ''' fragment, game-permissions row, whitespace, hidden row, closing fragment. A control
        ''' inserted elsewhere in this sequence would land outside a cell or outside the table.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
            Dim __ctrl As SolneZa.SDK.Web.UI.Panel
            __ctrl = New SolneZa.SDK.Web.UI.Panel()
            Me.PanelContainer = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "PanelContainer"
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control2()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelService()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As System.Web.UI.LiteralControl = Me.__BuildControl__control3()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As SolneZa.SDK.Web.UI.DropDownList = Me.__BuildControlDropDownListService()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl6)
            Dim __ctrl7 As System.Web.UI.LiteralControl = Me.__BuildControl__control4()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl7)
            Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlTRGamePermissions()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl8)
            Dim __ctrl9 As System.Web.UI.LiteralControl = Me.__BuildControl__control11()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl9)
            Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlTRTeamSpeakPermissions()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl10)
            Dim __ctrl11 As System.Web.UI.LiteralControl = Me.__BuildControl__control52()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl11)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 218, 3400, false})
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' The panel is this control's only direct child; every other control sits beneath it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_subuserdetails_ascx)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.Panel = Me.__BuildControlPanelContainer()
            CType(__ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl2)
        End Sub
        
        ''' <summary>
        ''' Runs the base initialization first and then builds the whole tree, so every field the
        ''' builders assign is already set before the control's Init and later events run.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Passing Me makes this control the parent of the panel.
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
