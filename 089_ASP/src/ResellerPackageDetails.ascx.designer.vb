Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_resellerpackagedetails_ascx
    Inherits Global.Web.GameHosting.ResellerPackageDetails

    Private Shared __initialized As Boolean

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ResellerPackageDetails.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile,Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''SupportAutoEvents property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return false
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance,Global.ASP.global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxManager1() As Global.Telerik.Web.UI.RadAjaxManagerProxy
        Dim proxy As New Global.Telerik.Web.UI.RadAjaxManagerProxy()
        Me.RadAjaxManager1 = proxy
        proxy.ID = "RadAjaxManager1"
        Return proxy
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "<table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName Top"">" & vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelGames() As Global.SolneZa.SDK.Web.UI.Label
        Dim labelControl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelGames = labelControl
        labelControl.SkinID = "Label"
        labelControl.ApplyStyleSheetSkin(Me.Page)
        labelControl.ID = "LabelGames"
        labelControl.Text = "Game Servers:"
        labelControl.EnableViewState = False
        Return labelControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue Top"">" & vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlListBoxGameServers() As Global.SolneZa.SDK.Web.UI.ListBox
        Dim listBoxControl As New Global.SolneZa.SDK.Web.UI.ListBox()
        Me.ListBoxGameServers = listBoxControl
        listBoxControl.SkinID = "ListBox"
        listBoxControl.ApplyStyleSheetSkin(Me.Page)
        CType(listBoxControl, IAttributeAccessor).SetAttribute("style", "min-width:300px")
        listBoxControl.ID = "ListBoxGameServers"
        listBoxControl.DataTextField = "NameWithOperatingSystem"
        listBoxControl.DataValueField = "GameId"
        listBoxControl.SelectionMode = ListSelectionMode.Multiple
        listBoxControl.Rows = 8
        listBoxControl.ToolTip = "Select the game servers that are available in this package."
        Return listBoxControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName Top"">" & vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelVoices() As Global.SolneZa.SDK.Web.UI.Label
        Dim labelControl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelVoices = labelControl
        labelControl.SkinID = "Label"
        labelControl.ApplyStyleSheetSkin(Me.Page)
        labelControl.ID = "LabelVoices"
        labelControl.Text = "Voice Servers:"
        labelControl.EnableViewState = False
        Return labelControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue Top"">" & vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlListBoxVoiceServers() As Global.SolneZa.SDK.Web.UI.ListBox
        Dim listBoxControl As New Global.SolneZa.SDK.Web.UI.ListBox()
        Me.ListBoxVoiceServers = listBoxControl
        listBoxControl.SkinID = "ListBox"
        listBoxControl.ApplyStyleSheetSkin(Me.Page)
        CType(listBoxControl, IAttributeAccessor).SetAttribute("style", "min-width:300px")
        listBoxControl.ID = "ListBoxVoiceServers"
        listBoxControl.DataTextField = "NameWithOperatingSystem"
        listBoxControl.DataValueField = "GameId"
        listBoxControl.SelectionMode = ListSelectionMode.Multiple
        listBoxControl.Rows = 8
        listBoxControl.ToolTip = "Select the voice servers that are available in this package."
        Return listBoxControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelServerSelection() As Global.SolneZa.SDK.Web.UI.Label
        Dim labelControl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelServerSelection = labelControl
        labelControl.SkinID = "Label"
        labelControl.ApplyStyleSheetSkin(Me.Page)
        labelControl.ID = "LabelServerSelection"
        labelControl.Text = "Server Selection:"
        labelControl.EnableViewState = False
        Return labelControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListServerSelection() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim dropDownControl As New Global.SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListServerSelection = dropDownControl
        dropDownControl.SkinID = "DropDownList"
        dropDownControl.ApplyStyleSheetSkin(Me.Page)
        dropDownControl.ID = "DropDownListServerSelection"
        dropDownControl.EnumAssembly = "SolneZa.GameHosting.SDK"
        dropDownControl.EnumType = "SolneZa.GameHosting.SDK.Resources.Objects.ServerSelectionMethod"
        dropDownControl.ToolTip = "The method used to determine where the game and voice server will be installed.<p><b>Server with less slots</b>: The server with the least number of slots will be used.</p><p><b>Round robin</b>: The server with the longest time since the last game or voice server installation will be used.</p><p><b>CPU load balancing: </b>The server with the lowest average CPU usage will be used.</p>"
        Return dropDownControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName Top"">" & vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelServers() As Global.SolneZa.SDK.Web.UI.Label
        Dim labelControl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelServers = labelControl
        labelControl.SkinID = "Label"
        labelControl.ApplyStyleSheetSkin(Me.Page)
        labelControl.ID = "LabelServers"
        labelControl.Text = "Servers:"
        labelControl.EnableViewState = False
        Return labelControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue Top"">" & vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlListBoxServers() As Global.SolneZa.SDK.Web.UI.ListBox
        Dim listBoxControl As New Global.SolneZa.SDK.Web.UI.ListBox()
        Me.ListBoxServers = listBoxControl
        listBoxControl.SkinID = "ListBox"
        listBoxControl.ApplyStyleSheetSkin(Me.Page)
        CType(listBoxControl, IAttributeAccessor).SetAttribute("style", "min-width:300px")
        listBoxControl.ID = "ListBoxServers"
        listBoxControl.DataTextField = "Name"
        listBoxControl.DataValueField = "ServerId"
        listBoxControl.SelectionMode = ListSelectionMode.Multiple
        listBoxControl.Rows = 8
        listBoxControl.ToolTip = "Select the servers where the game and voice servers will be created. If you select [All Servers] new servers will be selected automatically."
        Return listBoxControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName""></td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxEnableTeamspeakReselling() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBoxControl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxEnableTeamspeakReselling = checkBoxControl
        checkBoxControl.SkinID = "CheckBox"
        checkBoxControl.ApplyStyleSheetSkin(Me.Page)
        checkBoxControl.ID = "CheckBoxEnableTeamspeakReselling"
        checkBoxControl.Text = "Enable Teamspeak reselling"
        checkBoxControl.ToolTip = "Enable the reselling of Teamspeak voice servers in this package."
        Return checkBoxControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelTeamspeakServerSelection() As Global.SolneZa.SDK.Web.UI.Label
        Dim labelControl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelTeamspeakServerSelection = labelControl
        labelControl.SkinID = "Label"
        labelControl.ApplyStyleSheetSkin(Me.Page)
        labelControl.ID = "LabelTeamspeakServerSelection"
        labelControl.Text = "Teamspeak Selection:"
        labelControl.EnableViewState = False
        Return labelControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue Top"">" & vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListTeamspeakServerSelection() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim dropDownControl As New Global.SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListTeamspeakServerSelection = dropDownControl
        dropDownControl.SkinID = "DropDownList"
        dropDownControl.ApplyStyleSheetSkin(Me.Page)
        dropDownControl.ID = "DropDownListTeamspeakServerSelection"
        dropDownControl.EnumAssembly = "SolneZa.GameHosting.SDK"
        dropDownControl.EnumType = "SolneZa.GameHosting.SDK.Resources.Objects.ServerSelectionMethod"
        dropDownControl.ToolTip = "The method used to determine where the Teamspeak voice server will be installed.<p><b>Server with less slots</b>: The Teamspeak server with the least number of slots will be used.</p><p><b>Round robin</b>: The Teamspeak server with the longest time since the last Teamspeak voice server installation will be used.</p><p>"
        Return dropDownControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName Top"">" & vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelTeamspeakServers() As Global.SolneZa.SDK.Web.UI.Label
        Dim labelControl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelTeamspeakServers = labelControl
        labelControl.SkinID = "Label"
        labelControl.ApplyStyleSheetSkin(Me.Page)
        labelControl.ID = "LabelTeamspeakServers"
        labelControl.Text = "Teamspeak Servers:"
        labelControl.EnableViewState = False
        Return labelControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue Top"">" & vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlListBoxTeamspeakServers() As Global.SolneZa.SDK.Web.UI.ListBox
        Dim listBoxControl As New Global.SolneZa.SDK.Web.UI.ListBox()
        Me.ListBoxTeamspeakServers = listBoxControl
        listBoxControl.SkinID = "ListBox"
        listBoxControl.ApplyStyleSheetSkin(Me.Page)
        CType(listBoxControl, IAttributeAccessor).SetAttribute("style", "min-width:300px")
        listBoxControl.ID = "ListBoxTeamspeakServers"
        listBoxControl.DataTextField = "NameWithVersion"
        listBoxControl.DataValueField = "TeamSpeakId"
        listBoxControl.SelectionMode = ListSelectionMode.Multiple
        listBoxControl.Rows = 8
        listBoxControl.ToolTip = "Select the Teamspeak servers where the virtual servers will be created. If you select [All Teamspeak Servers] new Teamspeak servers will be selected automatically."
        Return listBoxControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelSlotsType() As Global.SolneZa.SDK.Web.UI.Label
        Dim labelControl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelSlotsType = labelControl
        labelControl.SkinID = "Label"
        labelControl.ApplyStyleSheetSkin(Me.Page)
        labelControl.ID = "LabelSlotsType"
        labelControl.Text = "Slots Type:"
        labelControl.EnableViewState = False
        Return labelControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonAllSharedSlots() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim radioControl As New Global.SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonAllSharedSlots = radioControl
        radioControl.SkinID = "RadioButton"
        radioControl.ApplyStyleSheetSkin(Me.Page)
        radioControl.ID = "RadioButtonAllSharedSlots"
        radioControl.Text = "Shared slots"
        radioControl.GroupName = "SlotsType"
        radioControl.AutoPostBack = True
        radioControl.ToolTip = "The assigned slots are shared among all game and voice servers including Teamspeak."
        Return radioControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonSeparateGameVoiceSlots() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim radioControl As New Global.SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonSeparateGameVoiceSlots = radioControl
        radioControl.SkinID = "RadioButton"
        radioControl.ApplyStyleSheetSkin(Me.Page)
        radioControl.ID = "RadioButtonSeparateGameVoiceSlots"
        radioControl.Text = "Separate game and voice slots"
        radioControl.GroupName = "SlotsType"
        radioControl.AutoPostBack = True
        radioControl.ToolTip = "Assign separate slots for game and voice servers. Teamspeak voice servers use regular voice slots."
        Return radioControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonAllSeparateSlots() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim radioControl As New Global.SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonAllSeparateSlots = radioControl
        radioControl.SkinID = "RadioButton"
        radioControl.ApplyStyleSheetSkin(Me.Page)
        radioControl.ID = "RadioButtonAllSeparateSlots"
        radioControl.Text = "All separate slots"
        radioControl.GroupName = "SlotsType"
        radioControl.AutoPostBack = True
        radioControl.ToolTip = "Assign separate slots for game, voice and Teamspeak servers."
        Return radioControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelSharedSlots() As Global.SolneZa.SDK.Web.UI.Label
        Dim labelControl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelSharedSlots = labelControl
        labelControl.SkinID = "Label"
        labelControl.ApplyStyleSheetSkin(Me.Page)
        labelControl.ID = "LabelSharedSlots"
        labelControl.Text = "Shared Slots:"
        labelControl.EnableViewState = False
        Return labelControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim labelControl As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelSharedSlots()
        CType(cell, IParserAccessor).AddParsedSubObject(labelControl)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxSharedSlots() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim numericControl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxSharedSlots = numericControl
        numericControl.SkinID = "NumericTextBoxMaxInt"
        numericControl.ApplyStyleSheetSkin(Me.Page)
        numericControl.ID = "NumericTextBoxSharedSlots"
        Return numericControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim numericControl As Global.SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxSharedSlots()
        CType(cell, IParserAccessor).AddParsedSubObject(numericControl)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal cells As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control22()
        cells.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control23()
        cells.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRSharedSlots() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.TRSharedSlots = row
        row.ID = "TRSharedSlots"
        Me.__BuildControl__control21(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelGameSlots() As Global.SolneZa.SDK.Web.UI.Label
        Dim labelControl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelGameSlots = labelControl
        labelControl.SkinID = "Label"
        labelControl.ApplyStyleSheetSkin(Me.Page)
        labelControl.ID = "LabelGameSlots"
        labelControl.Text = "Game Slots:"
        labelControl.EnableViewState = False
        Return labelControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim labelControl As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelGameSlots()
        CType(cell, IParserAccessor).AddParsedSubObject(labelControl)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxGameSlots() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim numericControl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxGameSlots = numericControl
        numericControl.SkinID = "NumericTextBoxMaxInt"
        numericControl.ApplyStyleSheetSkin(Me.Page)
        numericControl.ID = "NumericTextBoxGameSlots"
        Return numericControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim numericControl As Global.SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxGameSlots()
        CType(cell, IParserAccessor).AddParsedSubObject(numericControl)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control25(ByVal cells As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control26()
        cells.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control27()
        cells.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRGameSlots() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.TRGameSlots = row
        row.ID = "TRGameSlots"
        Me.__BuildControl__control25(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelVoiceSlots() As Global.SolneZa.SDK.Web.UI.Label
        Dim labelControl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelVoiceSlots = labelControl
        labelControl.SkinID = "Label"
        labelControl.ApplyStyleSheetSkin(Me.Page)
        labelControl.ID = "LabelVoiceSlots"
        labelControl.Text = "Voice Slots:"
        labelControl.EnableViewState = False
        Return labelControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim labelControl As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelVoiceSlots()
        CType(cell, IParserAccessor).AddParsedSubObject(labelControl)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxVoiceSlots() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim numericControl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxVoiceSlots = numericControl
        numericControl.SkinID = "NumericTextBoxMaxInt"
        numericControl.ApplyStyleSheetSkin(Me.Page)
        numericControl.ID = "NumericTextBoxVoiceSlots"
        Return numericControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim numericControl As Global.SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxVoiceSlots()
        CType(cell, IParserAccessor).AddParsedSubObject(numericControl)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control29(ByVal cells As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control30()
        cells.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control31()
        cells.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRVoiceSlots() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.TRVoiceSlots = row
        row.ID = "TRVoiceSlots"
        Me.__BuildControl__control29(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelTeamspeakSlots() As Global.SolneZa.SDK.Web.UI.Label
        Dim labelControl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelTeamspeakSlots = labelControl
        labelControl.SkinID = "Label"
        labelControl.ApplyStyleSheetSkin(Me.Page)
        labelControl.ID = "LabelTeamspeakSlots"
        labelControl.Text = "Teamspeak Slots:"
        labelControl.EnableViewState = False
        Return labelControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim labelControl As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelTeamspeakSlots()
        CType(cell, IParserAccessor).AddParsedSubObject(labelControl)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxTeamspeakSlots() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim numericControl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxTeamspeakSlots = numericControl
        numericControl.SkinID = "NumericTextBoxMaxInt"
        numericControl.ApplyStyleSheetSkin(Me.Page)
        numericControl.ID = "NumericTextBoxTeamspeakSlots"
        Return numericControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim numericControl As Global.SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxTeamspeakSlots()
        CType(cell, IParserAccessor).AddParsedSubObject(numericControl)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control33(ByVal cells As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control34()
        cells.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control35()
        cells.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRTeamspeakSlots() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.TRTeamspeakSlots = row
        row.ID = "TRTeamspeakSlots"
        Me.__BuildControl__control33(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelServiceLimit() As Global.SolneZa.SDK.Web.UI.Label
        Dim labelControl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelServiceLimit = labelControl
        labelControl.SkinID = "Label"
        labelControl.ApplyStyleSheetSkin(Me.Page)
        labelControl.ID = "LabelServiceLimit"
        labelControl.Text = "Service Limit:"
        labelControl.EnableViewState = False
        Return labelControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim labelControl As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelServiceLimit()
        CType(cell, IParserAccessor).AddParsedSubObject(labelControl)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxServiceLimit() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim numericControl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxServiceLimit = numericControl
        numericControl.SkinID = "NumericTextBoxMaxInt"
        numericControl.ApplyStyleSheetSkin(Me.Page)
        numericControl.ID = "NumericTextBoxServiceLimit"
        numericControl.ToolTip = "Specify a service limit for this package. The limit applies to game and voice services, not Teamspeak services."
        Return numericControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim numericControl As Global.SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxServiceLimit()
        CType(cell, IParserAccessor).AddParsedSubObject(numericControl)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control37(ByVal cells As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control38()
        cells.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control39()
        cells.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRServiceLimit() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.TRServiceLimit = row
        row.ID = "TRServiceLimit"
        Me.__BuildControl__control37(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panelControl As New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelContainer = panelControl
        panelControl.ApplyStyleSheetSkin(Me.Page)
        panelControl.ID = "PanelContainer"
        Dim parser As IParserAccessor = panelControl
        parser.AddParsedSubObject(Me.__BuildControl__control3())
        parser.AddParsedSubObject(Me.__BuildControlLabelGames())
        parser.AddParsedSubObject(Me.__BuildControl__control4())
        parser.AddParsedSubObject(Me.__BuildControlListBoxGameServers())
        parser.AddParsedSubObject(Me.__BuildControl__control5())
        parser.AddParsedSubObject(Me.__BuildControlLabelVoices())
        parser.AddParsedSubObject(Me.__BuildControl__control6())
        parser.AddParsedSubObject(Me.__BuildControlListBoxVoiceServers())
        parser.AddParsedSubObject(Me.__BuildControl__control7())
        parser.AddParsedSubObject(Me.__BuildControlLabelServerSelection())
        parser.AddParsedSubObject(Me.__BuildControl__control8())
        parser.AddParsedSubObject(Me.__BuildControlDropDownListServerSelection())
        parser.AddParsedSubObject(Me.__BuildControl__control9())
        parser.AddParsedSubObject(Me.__BuildControlLabelServers())
        parser.AddParsedSubObject(Me.__BuildControl__control10())
        parser.AddParsedSubObject(Me.__BuildControlListBoxServers())
        parser.AddParsedSubObject(Me.__BuildControl__control11())
        parser.AddParsedSubObject(Me.__BuildControlCheckBoxEnableTeamspeakReselling())
        parser.AddParsedSubObject(Me.__BuildControl__control12())
        parser.AddParsedSubObject(Me.__BuildControlLabelTeamspeakServerSelection())
        parser.AddParsedSubObject(Me.__BuildControl__control13())
        parser.AddParsedSubObject(Me.__BuildControlDropDownListTeamspeakServerSelection())
        parser.AddParsedSubObject(Me.__BuildControl__control14())
        parser.AddParsedSubObject(Me.__BuildControlLabelTeamspeakServers())
        parser.AddParsedSubObject(Me.__BuildControl__control15())
        parser.AddParsedSubObject(Me.__BuildControlListBoxTeamspeakServers())
        parser.AddParsedSubObject(Me.__BuildControl__control16())
        parser.AddParsedSubObject(Me.__BuildControlLabelSlotsType())
        parser.AddParsedSubObject(Me.__BuildControl__control17())
        parser.AddParsedSubObject(Me.__BuildControlRadioButtonAllSharedSlots())
        parser.AddParsedSubObject(Me.__BuildControl__control18())
        parser.AddParsedSubObject(Me.__BuildControlRadioButtonSeparateGameVoiceSlots())
        parser.AddParsedSubObject(Me.__BuildControl__control19())
        parser.AddParsedSubObject(Me.__BuildControlRadioButtonAllSeparateSlots())
        parser.AddParsedSubObject(Me.__BuildControl__control20())
        parser.AddParsedSubObject(Me.__BuildControlTRSharedSlots())
        parser.AddParsedSubObject(Me.__BuildControl__control24())
        parser.AddParsedSubObject(Me.__BuildControlTRGameSlots())
        parser.AddParsedSubObject(Me.__BuildControl__control28())
        parser.AddParsedSubObject(Me.__BuildControlTRVoiceSlots())
        parser.AddParsedSubObject(Me.__BuildControl__control32())
        parser.AddParsedSubObject(Me.__BuildControlTRTeamspeakSlots())
        parser.AddParsedSubObject(Me.__BuildControl__control36())
        parser.AddParsedSubObject(Me.__BuildControlTRServiceLimit())
        parser.AddParsedSubObject(Me.__BuildControl__control40())
        Return panelControl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal container As interface_gamehosting_usercontrols_resellerpackagedetails_ascx)
        Dim ajaxProxy As Global.Telerik.Web.UI.RadAjaxManagerProxy = Me.__BuildControlRadAjaxManager1()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(ajaxProxy)
        Dim literal As LiteralControl = Me.__BuildControl__control2()
        parser.AddParsedSubObject(literal)
        Dim panelControl As Global.SolneZa.SDK.Web.UI.Panel = Me.__BuildControlPanelContainer()
        parser.AddParsedSubObject(panelControl)
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
