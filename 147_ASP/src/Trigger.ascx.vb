' Builds, in code, the control tree of a user control for editing a task trigger, laid out as
' table rows. It has a type row with a drop-down list over a trigger-type enum, then one hidden
' placeholder each for one-time, daily, weekly and monthly settings, a hidden repeat-task check
' box, hidden repeat options and a script block. FrameworkInitialize points the control at the
' shared string resource and then calls BuildControlTree, which calls each Build function in
' render order. Each Build function creates a control, stores it in the same-named member so the
' rest of the class can reach it, applies skin and properties, and returns it for its parent to
' add. The script block is written at render time and uses the client ID of the repeat-interval
' box built earlier in the same tree.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Partial Class interface_taskscheduler_usercontrols_trigger_ascx
        Inherits Web.TaskScheduler.Trigger

        ''' <summary>
        ''' Shared across all instances in the application domain, so the resource setup runs once,
        ''' for the first instance constructed.
        ''' </summary>
        Private Shared initialized As Boolean
        ''' <summary>
        ''' Handed to SetStringResourcePointer in FrameworkInitialize; it stays Nothing here.
        ''' </summary>
        Private Shared stringResource As Object

        ''' <summary>
        ''' Runs for every instance. The virtual path is set per instance so that relative URLs in
        ''' the control resolve against that folder, while the shared setup runs only while
        ''' initialized is False.
        ''' </summary>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/TaskScheduler/UserControls/Trigger.ascx"
            If Not initialized Then
                stringResource = Nothing ' Mono reads this from a Win32 resource, which an SDK build lacks: the resource pieces write nothing
                initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Returning False turns off automatic wiring of handlers by name, such as Page_Load, so
        ''' any event handling has to be attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Typical label builder, repeated for every label below. SkinID must be set before
        ''' ApplyStyleSheetSkin so that the page's style sheet theme can pick the matching skin, and
        ''' properties set after that call take precedence over the skin's values.
        ''' </summary>
        Private Function BuildLabelType() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            ' Stored before configuring, so the member refers to the very instance that ends up in
            ' the tree.
            LabelType = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelType"
            label.Text = "Type:"
            ' The text is fixed and set again on every request, so keeping it in view state would
            ' only enlarge the page.
            label.EnableViewState = False
            Return label
        End Function

        ''' <summary>
        ''' The list is given an enum type and its assembly by name. No items are added here, unlike
        ''' the two repeat unit lists.
        ''' </summary>
        Private Function BuildDropDownListType() As SolneZa.SDK.Web.UI.DropDownList
            Dim list As New SolneZa.SDK.Web.UI.DropDownList()
            DropDownListType = list
            list.SkinID = "DropDownList"
            list.ApplyStyleSheetSkin(Me.Page)
            list.ID = "DropDownListType"
            list.EnumAssembly = "SolneZa.TaskScheduler.SDK"
            list.EnumType = "SolneZa.TaskScheduler.SDK.Resources.Objects.TriggerType"
            list.ToolTip = "Select the type of schedule that you want to create."
            ' Each change of trigger type posts the page back, so the server sees the new
            ' selection before the next render.
            list.AutoPostBack = True
            Return list
        End Function

        Private Function BuildLabelOneTimeStart() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelOneTimeStart = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelOneTimeStart"
            label.Text = "Start:"
            label.EnableViewState = False
            Return label
        End Function

        ''' <summary>
        ''' Pattern used for all four start-time pickers. The nested user control is created with
        ''' New rather than loaded from markup, so InitializeAsUserControl is called with the page
        ''' to run its own framework initialization before it joins the tree.
        ''' </summary>
        Private Function BuildDateTimeOneTimeStartTime() As interface_base_usercontrols_objectselection_datetime_ascx
            Dim picker As New interface_base_usercontrols_objectselection_datetime_ascx()
            DateTimeOneTimeStartTime = picker
            picker.InitializeAsUserControl(Me.Page)
            picker.ID = "DateTimeOneTimeStartTime"
            ' The ID is set after initialization; the four pickers differ only in ID and in the
            ' member they are stored in.
            Return picker
        End Function

        ''' <summary>
        ''' One-time section: a single row with the start label and picker. It starts hidden, so on
        ''' first render only the type row shows, and the same holds for every section placeholder
        ''' below.
        ''' </summary>
        Private Function BuildPlaceHolderOneTime() As SolneZa.SDK.Web.UI.PlaceHolder
            Dim holder As New SolneZa.SDK.Web.UI.PlaceHolder()
            PlaceHolderOneTime = holder
            holder.ID = "PlaceHolderOneTime"
            holder.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = holder
            ' Children go through IParserAccessor in render order, and the literals carry the row
            ' and cell markup around each control, so reordering these calls reorders the HTML.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildLabelOneTimeStart())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildDateTimeOneTimeStartTime())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>    " & vbCrLf & "</tr>" & vbCrLf))
            Return holder
        End Function

        Private Function BuildLabelDailyStart() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelDailyStart = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelDailyStart"
            label.Text = "Start:"
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildDateTimeDailyStartTime() As interface_base_usercontrols_objectselection_datetime_ascx
            Dim picker As New interface_base_usercontrols_objectselection_datetime_ascx()
            DateTimeDailyStartTime = picker
            picker.InitializeAsUserControl(Me.Page)
            picker.ID = "DateTimeDailyStartTime"
            Return picker
        End Function

        Private Function BuildLabelDailyRecur() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelDailyRecur = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelDailyRecur"
            label.Text = "Recur Every:"
            label.EnableViewState = False
            Return label
        End Function

        ''' <summary>
        ''' Daily recurrence count, using the unsigned-integer skin and starting at 1; the weekly
        ''' count is built the same way.
        ''' </summary>
        Private Function BuildNumericTextBoxDailyRecur() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim box As New SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxDailyRecur = box
            box.SkinID = "NumericTextBoxUInt"
            box.ApplyStyleSheetSkin(Me.Page)
            box.ID = "NumericTextBoxDailyRecur"
            ' Value is a nullable Double, so the whole number 1 is stored as 1.0. The repeat boxes
            ' below start at 0.0 instead.
            box.Value = New Double?(1.0)
            Return box
        End Function

        Private Function BuildLabelDailyRecurDays() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelDailyRecurDays = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelDailyRecurDays"
            label.Text = "Days"
            label.EnableViewState = False
            Return label
        End Function

        ''' <summary>
        ''' Daily section: a start row, then a recur row whose value cell holds the count box, a
        ''' non-breaking space and the Days label, in that order.
        ''' </summary>
        Private Function BuildPlaceHolderDaily() As SolneZa.SDK.Web.UI.PlaceHolder
            Dim holder As New SolneZa.SDK.Web.UI.PlaceHolder()
            PlaceHolderDaily = holder
            holder.ID = "PlaceHolderDaily"
            holder.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = holder
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildLabelDailyStart())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildDateTimeDailyStartTime())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>    " & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildLabelDailyRecur())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildNumericTextBoxDailyRecur())
            ' The non-breaking space keeps the number and its unit label from wrapping apart.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&nbsp;" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildLabelDailyRecurDays())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>    " & vbCrLf & "</tr>" & vbCrLf))
            Return holder
        End Function

        Private Function BuildLabelWeeklyStart() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelWeeklyStart = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelWeeklyStart"
            label.Text = "Start:"
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildDateTimeWeeklyStartTime() As interface_base_usercontrols_objectselection_datetime_ascx
            Dim picker As New interface_base_usercontrols_objectselection_datetime_ascx()
            DateTimeWeeklyStartTime = picker
            picker.InitializeAsUserControl(Me.Page)
            picker.ID = "DateTimeWeeklyStartTime"
            Return picker
        End Function

        Private Function BuildLabelWeeklyRecur() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelWeeklyRecur = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelWeeklyRecur"
            label.Text = "Recur Every:"
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildNumericTextBoxWeeklyRecur() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim box As New SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxWeeklyRecur = box
            box.SkinID = "NumericTextBoxUInt"
            box.ApplyStyleSheetSkin(Me.Page)
            box.ID = "NumericTextBoxWeeklyRecur"
            box.Value = New Double?(1.0)
            Return box
        End Function

        Private Function BuildLabelWeeklyRecurWeeks() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelWeeklyRecurWeeks = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelWeeklyRecurWeeks"
            label.Text = "Weeks On:"
            label.EnableViewState = False
            Return label
        End Function

        ''' <summary>
        ''' Holder for the weekly day choices. Unlike the section placeholders it is not hidden, so
        ''' it shows whenever its parent section does. No children are added here.
        ''' </summary>
        Private Function BuildPlaceHolderWeeklyDays() As SolneZa.SDK.Web.UI.PlaceHolder
            Dim holder As New SolneZa.SDK.Web.UI.PlaceHolder()
            PlaceHolderWeeklyDays = holder
            holder.ID = "PlaceHolderWeeklyDays"
            ' The flag type is an assembly-qualified name, with the type first and the assembly
            ' after the comma; the column count 4 is passed as is. The months and numeric-days
            ' holders below follow the same pattern.
            holder.FlagType = "SolneZa.TaskScheduler.SDK.Objects.Days, SolneZa.TaskScheduler.SDK"
            holder.FlagColumns = 4
            Return holder
        End Function

        ''' <summary>
        ''' Weekly section: a start row, a recur row with the count and the Weeks On label, then a
        ''' third row whose empty name cell keeps the day holder under the value column.
        ''' </summary>
        Private Function BuildPlaceHolderWeekly() As SolneZa.SDK.Web.UI.PlaceHolder
            Dim holder As New SolneZa.SDK.Web.UI.PlaceHolder()
            PlaceHolderWeekly = holder
            holder.ID = "PlaceHolderWeekly"
            holder.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = holder
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildLabelWeeklyStart())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildDateTimeWeeklyStartTime())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>    " & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildLabelWeeklyRecur())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildNumericTextBoxWeeklyRecur())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&nbsp;" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildLabelWeeklyRecurWeeks())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>    " & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">" & vbCrLf & "    </td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildPlaceHolderWeeklyDays())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf))
            Return holder
        End Function

        Private Function BuildLabelMonthlyStart() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelMonthlyStart = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelMonthlyStart"
            label.Text = "Start:"
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildDateTimeMonthlyStartTime() As interface_base_usercontrols_objectselection_datetime_ascx
            Dim picker As New interface_base_usercontrols_objectselection_datetime_ascx()
            DateTimeMonthlyStartTime = picker
            picker.InitializeAsUserControl(Me.Page)
            picker.ID = "DateTimeMonthlyStartTime"
            Return picker
        End Function

        Private Function BuildLabelMonthlyMonth() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelMonthlyMonth = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelMonthlyMonth"
            label.Text = "Months:"
            label.EnableViewState = False
            Return label
        End Function

        ''' <summary>
        ''' Month choices for the monthly section, set up like the weekly day holder but with a
        ''' months flag type.
        ''' </summary>
        Private Function BuildPlaceHolderMonthlyMonths() As SolneZa.SDK.Web.UI.PlaceHolder
            Dim holder As New SolneZa.SDK.Web.UI.PlaceHolder()
            PlaceHolderMonthlyMonths = holder
            holder.ID = "PlaceHolderMonthlyMonths"
            holder.FlagType = "SolneZa.TaskScheduler.SDK.Objects.Months, SolneZa.TaskScheduler.SDK"
            holder.FlagColumns = 4
            Return holder
        End Function

        Private Function BuildLabelMonthlyDays() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelMonthlyDays = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelMonthlyDays"
            label.Text = "Days:"
            label.EnableViewState = False
            Return label
        End Function

        ''' <summary>
        ''' Day-of-month choices, again with four columns and a numeric-days flag type.
        ''' </summary>
        Private Function BuildPlaceHolderMonthlyDays() As SolneZa.SDK.Web.UI.PlaceHolder
            Dim holder As New SolneZa.SDK.Web.UI.PlaceHolder()
            PlaceHolderMonthlyDays = holder
            holder.ID = "PlaceHolderMonthlyDays"
            holder.FlagType = "SolneZa.TaskScheduler.SDK.Objects.NumericDays, SolneZa.TaskScheduler.SDK"
            holder.FlagColumns = 4
            Return holder
        End Function

        ''' <summary>
        ''' Monthly section: a start row, then months and days rows whose name cells carry the extra
        ''' Top class, unlike the start row.
        ''' </summary>
        Private Function BuildPlaceHolderMonthly() As SolneZa.SDK.Web.UI.PlaceHolder
            Dim holder As New SolneZa.SDK.Web.UI.PlaceHolder()
            PlaceHolderMonthly = holder
            holder.ID = "PlaceHolderMonthly"
            holder.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = holder
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildLabelMonthlyStart())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildDateTimeMonthlyStartTime())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>    " & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName Top"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildLabelMonthlyMonth())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildPlaceHolderMonthlyMonths())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>    " & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName Top"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildLabelMonthlyDays())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildPlaceHolderMonthlyDays())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf))
            Return holder
        End Function

        ''' <summary>
        ''' The check box sits in its own hidden placeholder, so its visibility is set separately
        ''' from the repeat options holder.
        ''' </summary>
        Private Function BuildCheckBoxRepeatTask() As SolneZa.SDK.Web.UI.CheckBox
            Dim box As New SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxRepeatTask = box
            box.SkinID = "CheckBox"
            box.ApplyStyleSheetSkin(Me.Page)
            box.ID = "CheckBoxRepeatTask"
            ' Each tick or untick posts back, so the server sees the repeat setting before the
            ' next render.
            box.AutoPostBack = True
            box.Text = "Repeat task"
            box.ToolTip = "Specify if the task will be executed again one or more times within the following 24 hours."
            Return box
        End Function

        ''' <summary>
        ''' Holds only the check box, in a row with an empty name cell, and starts hidden like the
        ''' schedule sections.
        ''' </summary>
        Private Function BuildPlaceHolderRepeatTask() As SolneZa.SDK.Web.UI.PlaceHolder
            Dim holder As New SolneZa.SDK.Web.UI.PlaceHolder()
            PlaceHolderRepeatTask = holder
            holder.ID = "PlaceHolderRepeatTask"
            holder.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = holder
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">" & vbCrLf & "    </td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildCheckBoxRepeatTask())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf))
            Return holder
        End Function

        Private Function BuildLabelRepeatEvery() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelRepeatEvery = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelRepeatEvery"
            label.Text = "Repeat Every:"
            label.EnableViewState = False
            Return label
        End Function

        ''' <summary>
        ''' Repeat interval count. The render delegate below writes this box's client ID into the
        ''' script, so the box must be in the tree before rendering.
        ''' </summary>
        Private Function BuildNumericTextBoxRepeatInterval() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim box As New SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxRepeatInterval = box
            box.SkinID = "NumericTextBoxUInt"
            box.ApplyStyleSheetSkin(Me.Page)
            box.ID = "NumericTextBoxRepeatInterval"
            ' Both repeat counts start at 0, unlike the recurrence counts, which start at 1.
            box.Value = New Double?(0.0)
            Return box
        End Function

        ''' <summary>
        ''' Unit list for the repeat interval. Its items are added here, so it has exactly two
        ''' entries.
        ''' </summary>
        Private Function BuildDropDownListRepeatInterval() As SolneZa.SDK.Web.UI.DropDownList
            Dim list As New SolneZa.SDK.Web.UI.DropDownList()
            DropDownListRepeatInterval = list
            list.SkinID = "DropDownList"
            list.ApplyStyleSheetSkin(Me.Page)
            list.ID = "DropDownListRepeatInterval"
            ' The attribute is written onto the rendered select element, linking a browser change
            ' to RepeatIntervalChanged, which the script block at the end of the tree defines.
            ' Renaming either side breaks the link.
            CType(list, System.Web.UI.IAttributeAccessor).SetAttribute("onchange", "RepeatIntervalChanged(this)")
            ' The item values are the strings 0 and 1. With no other selection the first item,
            ' Minutes, is the one selected.
            list.Items.Add(New System.Web.UI.WebControls.ListItem("Minutes", "0"))
            list.Items.Add(New System.Web.UI.WebControls.ListItem("Hours", "1"))
            Return list
        End Function

        Private Function BuildLabelRepeatIntervalFor() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelRepeatIntervalFor = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelRepeatIntervalFor"
            label.Text = "For:"
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildNumericTextBoxRepeatIntervalFor() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim box As New SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxRepeatIntervalFor = box
            box.SkinID = "NumericTextBoxUInt"
            box.ApplyStyleSheetSkin(Me.Page)
            box.ID = "NumericTextBoxRepeatIntervalFor"
            box.Value = New Double?(0.0)
            Return box
        End Function

        ''' <summary>
        ''' Unit list for the repeat duration, with the same two items; unlike the interval list it
        ''' gets no change handler.
        ''' </summary>
        Private Function BuildDropDownListRepeatIntervalFor() As SolneZa.SDK.Web.UI.DropDownList
            Dim list As New SolneZa.SDK.Web.UI.DropDownList()
            DropDownListRepeatIntervalFor = list
            list.SkinID = "DropDownList"
            list.ApplyStyleSheetSkin(Me.Page)
            list.ID = "DropDownListRepeatIntervalFor"
            list.Items.Add(New System.Web.UI.WebControls.ListItem("Minutes", "0"))
            list.Items.Add(New System.Web.UI.WebControls.ListItem("Hours", "1"))
            Return list
        End Function

        ''' <summary>
        ''' Repeat options section: an every row with a count and a unit, then a for row with a
        ''' count and a unit, all hidden at first.
        ''' </summary>
        Private Function BuildPlaceHolderRepeatTaskOptions() As SolneZa.SDK.Web.UI.PlaceHolder
            Dim holder As New SolneZa.SDK.Web.UI.PlaceHolder()
            PlaceHolderRepeatTaskOptions = holder
            holder.ID = "PlaceHolderRepeatTaskOptions"
            holder.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = holder
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildLabelRepeatEvery())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildNumericTextBoxRepeatInterval())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&nbsp;" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildDropDownListRepeatInterval())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>    " & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildLabelRepeatIntervalFor())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildNumericTextBoxRepeatIntervalFor())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&nbsp;" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildDropDownListRepeatIntervalFor())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf))
            Return holder
        End Function

        ''' <summary>
        ''' The block renders through a delegate rather than through child controls, so its script
        ''' text is produced at render time.
        ''' </summary>
        Private Function BuildRadScriptBlock1() As Telerik.Web.UI.RadScriptBlock
            Dim block As New Telerik.Web.UI.RadScriptBlock()
            RadScriptBlock1 = block
            block.ID = "RadScriptBlock1"
            ' SetRenderMethodDelegate makes the block call RenderRadScriptBlock1 with the writer
            ' and this container in place of its usual child rendering.
            block.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf RenderRadScriptBlock1))
            Return block
        End Function

        ''' <summary>
        ''' Writes the opening of a script that defines RepeatIntervalChanged, then the repeat
        ''' interval box's client ID inside the $find call, then the remainder from the string
        ''' resource.
        ''' </summary>
        Private Sub RenderRadScriptBlock1(writer As System.Web.UI.HtmlTextWriter, parameterContainer As System.Web.UI.Control)
            writer.Write(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "    function RepeatIntervalChanged(ctrl) {" & vbCrLf & "        var repeatinterval = $find(""")
            ' ClientID is read at render time, when the box has its final place among naming
            ' containers, so the script refers to the ID actually rendered.
            writer.Write(NumericTextBoxRepeatInterval.ClientID)
            ' Writes from the shared string resource, with the two numbers and the flag passed as
            ' given. The resource pointer has to be set first, which FrameworkInitialize does
            ' before the tree exists.
            Me.WriteUTF8ResourceString(writer, 0, 359, True)
        End Sub

        ''' <summary>
        ''' Adds the top-level children, in render order, to the control passed in;
        ''' FrameworkInitialize passes Me.
        ''' </summary>
        Private Sub BuildControlTree(ctrl As interface_taskscheduler_usercontrols_trigger_ascx)
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' The markup opens with a tr row and no table element, so the host must place this
            ' control inside a table.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildLabelType())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildDropDownListType())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf))
            ' The sections follow the type row in a fixed order, each separated by a line break
            ' literal. Because all of them start hidden, showing one only takes its Visible flag.
            parser.AddParsedSubObject(BuildPlaceHolderOneTime())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(BuildPlaceHolderDaily())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(BuildPlaceHolderWeekly())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(BuildPlaceHolderMonthly())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(BuildPlaceHolderRepeatTask())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(BuildPlaceHolderRepeatTaskOptions())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            ' Added last, so the script follows all rows and comes after the repeat interval box
            ' it looks up.
            parser.AddParsedSubObject(BuildRadScriptBlock1())
        End Sub

        ''' <summary>
        ''' Called while the control is being set up, before its Init; the base call comes first,
        ''' then the resource pointer, then the tree.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Set before the tree is built and so before any render, since RenderRadScriptBlock1
            ' reads from it.
            Me.SetStringResourcePointer(stringResource, 0)
            ' Passing Me makes this control the parent of every top-level child.
            BuildControlTree(Me)
        End Sub

    End Class
End Namespace
