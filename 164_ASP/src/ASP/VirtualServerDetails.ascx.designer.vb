Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP

    Public Class interface_gamehosting_usercontrols_virtualserverdetails_ascx
        Inherits Global.Web.GameHosting.VirtualServerDetails

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/VirtualServerDetails.ascx"
        End Sub

        Protected ReadOnly Property Profile As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        Private Function BuildLiteral2() As LiteralControl
            Return New LiteralControl(vbCrLf & "<table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        End Function

        Private Function BuildControlCheckBoxDisableNewServices() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxDisableNewServices = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxDisableNewServices"
            checkBox.Text = "Disable new services"
            checkBox.Checked = False
            Return checkBox
        End Function

        Private Function BuildLiteral3() As LiteralControl
            Return New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName Top"">" & vbCrLf & "            ")
        End Function

        Private Function BuildControlLabelUserFilesPath() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelUserFilesPath = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelUserFilesPath"
            label.EnableViewState = False
            label.Text = "User Files Path:"
            Return label
        End Function

        Private Function BuildLiteral4() As LiteralControl
            Return New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue Top"">" & vbCrLf & "            ")
        End Function

        Private Function BuildControlTextBoxUserFilesPath() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxUserFilesPath = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxUserFilesPath"
            textBox.MaxLength = 255
            textBox.Text = "C:\TCAFiles\Users"
            textBox.ToolTip = "The path where the game servers will be created."
            Return textBox
        End Function

        Private Function BuildLiteral5() As LiteralControl
            Return New LiteralControl(vbCrLf & "            ")
        End Function

        Private Function BuildControlLabel1() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            Label1 = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "Label1"
            label.EnableViewState = False
            label.Text = "If required, mount the drive or create a symlink to the path shown BEFORE creating the virtual server"
            Return label
        End Function

        Private Function BuildControlLinuxMountInstructions() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            LinuxMountInstructions = div
            CType(div, IAttributeAccessor).SetAttribute("class", "Validator")
            div.ID = "LinuxMountInstructions"
            CType(div, IAttributeAccessor).SetAttribute("style", "padding-top:5px;")
            div.Visible = False
            Dim label As Global.SolneZa.SDK.Web.UI.Label = BuildControlLabel1()
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(label)
            Return div
        End Function

        Private Function BuildLiteral6() As LiteralControl
            Return New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        End Function

        Private Function BuildControlLabelFolderTemplate() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelFolderTemplate = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelFolderTemplate"
            label.EnableViewState = False
            label.Text = "Folder Template:"
            Return label
        End Function

        Private Function BuildLiteral7() As LiteralControl
            Return New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        End Function

        Private Function BuildControlTextBoxFolderTemplate() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxFolderTemplate = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxFolderTemplate"
            textBox.MaxLength = 255
            textBox.ToolTip = "The template used to determinte the folder where the game server will be created. With the default values the game server's path will look like this: {0}"
            Return textBox
        End Function

        Private Function BuildLiteral8() As LiteralControl
            Return New LiteralControl(vbCrLf & "            <div class=""Validator"">")
        End Function

        Private Function BuildControlRequiredFieldValidatorTemplate() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
            Dim validator As New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
            RequiredFieldValidatorTemplate = validator
            validator.ApplyStyleSheetSkin(Me.Page)
            validator.ID = "RequiredFieldValidatorTemplate"
            validator.Display = WebControls.ValidatorDisplay.Dynamic
            validator.ControlToValidate = "TextBoxFolderTemplate"
            validator.ValidationGroup = "Server"
            validator.ErrorMessage = "The folder template is required."
            validator.SetFocusOnError = True
            Return validator
        End Function

        Private Function BuildLiteral9() As LiteralControl
            Return New LiteralControl("</div>" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        End Function

        Private Function BuildControlLabelServiceLimit() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelServiceLimit = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelServiceLimit"
            label.Text = "Service Limit:"
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildLiteral10() As LiteralControl
            Return New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        End Function

        Private Function BuildControlNumericTextBoxServiceLimit() As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim numericTextBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxServiceLimit = numericTextBox
            numericTextBox.SkinID = "NumericTextBoxUInt"
            numericTextBox.ApplyStyleSheetSkin(Me.Page)
            numericTextBox.ID = "NumericTextBoxServiceLimit"
            numericTextBox.ToolTip = "Limit the number of services that can be created. Set to 0 to disable. When this limit is reached the billing API and resellers will not be able to create more services on this server."
            Return numericTextBox
        End Function

        Private Function BuildLiteral11() As LiteralControl
            Return New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        End Function

        Private Function BuildControlLabelSlotLimit() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelSlotLimit = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelSlotLimit"
            label.Text = "Slots Limit:"
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildLiteral12() As LiteralControl
            Return New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        End Function

        Private Function BuildControlNumericTextBoxSlotLimit() As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim numericTextBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxSlotLimit = numericTextBox
            numericTextBox.SkinID = "NumericTextBoxUInt"
            numericTextBox.ApplyStyleSheetSkin(Me.Page)
            numericTextBox.ID = "NumericTextBoxSlotLimit"
            numericTextBox.ToolTip = "Limit the number of slots that can be created. Set to 0 to disable. When this limit is reached the billing API and resellers will not be able to create more services on this server."
            Return numericTextBox
        End Function

        Private Function BuildLiteral13() As LiteralControl
            Return New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName""></td>" & vbCrLf & "        <td class=""FieldValue"">")
        End Function

        Private Function BuildControlCheckBoxSeparateVoiceServices() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxSeparateVoiceServices = checkBox
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxSeparateVoiceServices"
            checkBox.Text = "Separate service limit for voice"
            CType(checkBox, IAttributeAccessor).SetAttribute("onclick", "separateVoiceServicesSwitch();")
            Return checkBox
        End Function

        Private Function BuildLiteral14() As LiteralControl
            Return New LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    ")
        End Function

        Private Function BuildLiteral17() As LiteralControl
            Return New LiteralControl(vbCrLf & "            ")
        End Function

        Private Function BuildControlLabelVoiceServiceLimit() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelVoiceServiceLimit = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelVoiceServiceLimit"
            label.Text = "Voice Service Limit:"
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildLiteral18() As LiteralControl
            Return New LiteralControl(vbCrLf & "        ")
        End Function

        Private Function BuildCellVoiceServiceLimitName() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim leading As LiteralControl = BuildLiteral17()
            Dim label As Global.SolneZa.SDK.Web.UI.Label
            Dim trailing As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leading)
            label = BuildControlLabelVoiceServiceLimit()
            parser.AddParsedSubObject(label)
            trailing = BuildLiteral18()
            parser.AddParsedSubObject(trailing)
            Return cell
        End Function

        Private Function BuildLiteral20() As LiteralControl
            Return New LiteralControl(vbCrLf & "            ")
        End Function

        Private Function BuildControlNumericTextBoxVoiceServiceLimit() As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim numericTextBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxVoiceServiceLimit = numericTextBox
            numericTextBox.SkinID = "NumericTextBoxUInt"
            numericTextBox.ApplyStyleSheetSkin(Me.Page)
            numericTextBox.ID = "NumericTextBoxVoiceServiceLimit"
            numericTextBox.ToolTip = "Limit the number of voice services that can be created. Set to 0 to disable. When this limit is reached the billing API and resellers will not be able to create more voice services on this server."
            Return numericTextBox
        End Function

        Private Function BuildLiteral21() As LiteralControl
            Return New LiteralControl(vbCrLf & "        ")
        End Function

        Private Function BuildCellVoiceServiceLimitValue() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leading As LiteralControl = BuildLiteral20()
            Dim numericTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim trailing As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leading)
            numericTextBox = BuildControlNumericTextBoxVoiceServiceLimit()
            parser.AddParsedSubObject(numericTextBox)
            trailing = BuildLiteral21()
            parser.AddParsedSubObject(trailing)
            Return cell
        End Function

        Private Sub BuildCellsVoiceServiceLimit(ByVal cells As HtmlTableCellCollection)
            Dim nameCell As HtmlTableCell = BuildCellVoiceServiceLimitName()
            cells.Add(nameCell)
            Dim valueCell As HtmlTableCell = BuildCellVoiceServiceLimitValue()
            cells.Add(valueCell)
        End Sub

        Private Function BuildControlTRSeparateVoiceServices() As HtmlTableRow
            Dim row As New HtmlTableRow()
            TRSeparateVoiceServices = row
            row.ID = "TRSeparateVoiceServices"
            CType(row, IAttributeAccessor).SetAttribute("style", "display: none;")
            BuildCellsVoiceServiceLimit(row.Cells)
            Return row
        End Function

        Private Function BuildLiteral22() As LiteralControl
            Return New LiteralControl(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName""></td>" & vbCrLf & "        <td class=""FieldValue"">")
        End Function

        Private Function BuildControlCheckBoxSeparateVoiceSlots() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxSeparateVoiceSlots = checkBox
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxSeparateVoiceSlots"
            checkBox.Text = "Separate slots limit for voice"
            CType(checkBox, IAttributeAccessor).SetAttribute("onclick", "separateVoiceSlotsSwitch();")
            Return checkBox
        End Function

        Private Function BuildLiteral23() As LiteralControl
            Return New LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    ")
        End Function

        Private Function BuildLiteral26() As LiteralControl
            Return New LiteralControl(vbCrLf & "            ")
        End Function

        Private Function BuildControlLabelVoiceSlotLimit() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelVoiceSlotLimit = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelVoiceSlotLimit"
            label.Text = "Voice Slots Limit:"
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildLiteral27() As LiteralControl
            Return New LiteralControl(vbCrLf & "        ")
        End Function

        Private Function BuildCellVoiceSlotLimitName() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim leading As LiteralControl = BuildLiteral26()
            Dim label As Global.SolneZa.SDK.Web.UI.Label
            Dim trailing As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leading)
            label = BuildControlLabelVoiceSlotLimit()
            parser.AddParsedSubObject(label)
            trailing = BuildLiteral27()
            parser.AddParsedSubObject(trailing)
            Return cell
        End Function

        Private Function BuildLiteral29() As LiteralControl
            Return New LiteralControl(vbCrLf & "            ")
        End Function

        Private Function BuildControlNumericTextBoxVoiceSlotLimit() As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim numericTextBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxVoiceSlotLimit = numericTextBox
            numericTextBox.SkinID = "NumericTextBoxUInt"
            numericTextBox.ApplyStyleSheetSkin(Me.Page)
            numericTextBox.ID = "NumericTextBoxVoiceSlotLimit"
            numericTextBox.ToolTip = "Limit the number of voice slots that can be created. Set to 0 to disable. When this limit is reached the billing API and resellers will not be able to create more voice services on this server."
            Return numericTextBox
        End Function

        Private Function BuildLiteral30() As LiteralControl
            Return New LiteralControl(vbCrLf & "        ")
        End Function

        Private Function BuildCellVoiceSlotLimitValue() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leading As LiteralControl = BuildLiteral29()
            Dim numericTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim trailing As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leading)
            numericTextBox = BuildControlNumericTextBoxVoiceSlotLimit()
            parser.AddParsedSubObject(numericTextBox)
            trailing = BuildLiteral30()
            parser.AddParsedSubObject(trailing)
            Return cell
        End Function

        Private Sub BuildCellsVoiceSlotLimit(ByVal cells As HtmlTableCellCollection)
            Dim nameCell As HtmlTableCell = BuildCellVoiceSlotLimitName()
            cells.Add(nameCell)
            Dim valueCell As HtmlTableCell = BuildCellVoiceSlotLimitValue()
            cells.Add(valueCell)
        End Sub

        Private Function BuildControlTRSeparateVoiceSlots() As HtmlTableRow
            Dim row As New HtmlTableRow()
            TRSeparateVoiceSlots = row
            row.ID = "TRSeparateVoiceSlots"
            CType(row, IAttributeAccessor).SetAttribute("style", "display: none;")
            BuildCellsVoiceSlotLimit(row.Cells)
            Return row
        End Function

        Private Function BuildLiteral31() As LiteralControl
            Return New LiteralControl(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName Top"">" & vbCrLf & "            ")
        End Function

        Private Function BuildControlLabelAllowedGames() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelAllowedGames = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelAllowedGames"
            label.Text = "Allowed Games:"
            label.EnableViewState = False
            Return label
        End Function

        Private Function BuildLiteral32() As LiteralControl
            Return New LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue Top"">" & vbCrLf & "            ")
        End Function

        Private Function BuildControlListBoxAllowedGames() As Global.SolneZa.SDK.Web.UI.ListBox
            Dim listBox As New Global.SolneZa.SDK.Web.UI.ListBox()
            ListBoxAllowedGames = listBox
            listBox.ApplyStyleSheetSkin(Me.Page)
            CType(listBox, IAttributeAccessor).SetAttribute("style", "min-width:300px")
            listBox.ID = "ListBoxAllowedGames"
            listBox.DataTextField = "NameWithVersion"
            listBox.DataValueField = "TeamSpeakId"
            listBox.SelectionMode = WebControls.ListSelectionMode.Multiple
            listBox.Rows = 8
            listBox.ToolTip = "Select the game and voice types that can be installed on this server by the billing API, resellers or server owner."
            Return listBox
        End Function

        Private Function BuildLiteral33() As LiteralControl
            Return New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName""></td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        End Function

        Private Function BuildControlCheckBoxSkipSuspendedServices() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxSkipSuspendedServices = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxSkipSuspendedServices"
            checkBox.Text = "Exclude suspended services from load balancing "
            Return checkBox
        End Function

        Private Function BuildLiteral34() As LiteralControl
            Return New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName""></td>" & vbCrLf & "        <td class=""FieldValue"">")
        End Function

        Private Function BuildControlCheckBoxCustomGameFilesPath() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxCustomGameFilesPath = checkBox
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxCustomGameFilesPath"
            checkBox.Text = "Custom game files path"
            checkBox.AutoPostBack = True
            Return checkBox
        End Function

        Private Function BuildLiteral35() As LiteralControl
            Return New LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    ")
        End Function

        Private Function BuildLiteral38() As LiteralControl
            Return New LiteralControl(vbCrLf & "            ")
        End Function

        Private Function BuildControlLabelGameFilesPath() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelGameFilesPath = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelGameFilesPath"
            label.EnableViewState = False
            label.Text = "Game Files Path:"
            Return label
        End Function

        Private Function BuildLiteral39() As LiteralControl
            Return New LiteralControl(vbCrLf & "        ")
        End Function

        Private Function BuildCellGameFilesPathName() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim leading As LiteralControl = BuildLiteral38()
            Dim label As Global.SolneZa.SDK.Web.UI.Label
            Dim trailing As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leading)
            label = BuildControlLabelGameFilesPath()
            parser.AddParsedSubObject(label)
            trailing = BuildLiteral39()
            parser.AddParsedSubObject(trailing)
            Return cell
        End Function

        Private Function BuildLiteral41() As LiteralControl
            Return New LiteralControl(vbCrLf & "            ")
        End Function

        Private Function BuildControlTextBoxGameFilesPath() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxGameFilesPath = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxGameFilesPath"
            textBox.MaxLength = 255
            Return textBox
        End Function

        Private Function BuildLiteral42() As LiteralControl
            Return New LiteralControl(vbCrLf & "        ")
        End Function

        Private Function BuildCellGameFilesPathValue() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leading As LiteralControl = BuildLiteral41()
            Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox
            Dim trailing As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leading)
            textBox = BuildControlTextBoxGameFilesPath()
            parser.AddParsedSubObject(textBox)
            trailing = BuildLiteral42()
            parser.AddParsedSubObject(trailing)
            Return cell
        End Function

        Private Sub BuildCellsGameFilesPath(ByVal cells As HtmlTableCellCollection)
            Dim nameCell As HtmlTableCell = BuildCellGameFilesPathName()
            cells.Add(nameCell)
            Dim valueCell As HtmlTableCell = BuildCellGameFilesPathValue()
            cells.Add(valueCell)
        End Sub

        Private Function BuildControlTRCustomGameFilesPath() As HtmlTableRow
            Dim row As New HtmlTableRow()
            TRCustomGameFilesPath = row
            row.ID = "TRCustomGameFilesPath"
            row.Visible = False
            BuildCellsGameFilesPath(row.Cells)
            Return row
        End Function

        Private Function BuildLiteral43() As LiteralControl
            Return New LiteralControl(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf)
        End Function

        Private Function BuildControlPanelGameHosting() As Global.SolneZa.SDK.Web.UI.Panel
            Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
            PanelGameHosting = panel
            panel.SkinID = "Panel"
            panel.ApplyStyleSheetSkin(Me.Page)
            panel.ID = "PanelGameHosting"
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(BuildLiteral2())
            parser.AddParsedSubObject(BuildControlCheckBoxDisableNewServices())
            parser.AddParsedSubObject(BuildLiteral3())
            parser.AddParsedSubObject(BuildControlLabelUserFilesPath())
            parser.AddParsedSubObject(BuildLiteral4())
            parser.AddParsedSubObject(BuildControlTextBoxUserFilesPath())
            parser.AddParsedSubObject(BuildLiteral5())
            parser.AddParsedSubObject(BuildControlLinuxMountInstructions())
            parser.AddParsedSubObject(BuildLiteral6())
            parser.AddParsedSubObject(BuildControlLabelFolderTemplate())
            parser.AddParsedSubObject(BuildLiteral7())
            parser.AddParsedSubObject(BuildControlTextBoxFolderTemplate())
            parser.AddParsedSubObject(BuildLiteral8())
            parser.AddParsedSubObject(BuildControlRequiredFieldValidatorTemplate())
            parser.AddParsedSubObject(BuildLiteral9())
            parser.AddParsedSubObject(BuildControlLabelServiceLimit())
            parser.AddParsedSubObject(BuildLiteral10())
            parser.AddParsedSubObject(BuildControlNumericTextBoxServiceLimit())
            parser.AddParsedSubObject(BuildLiteral11())
            parser.AddParsedSubObject(BuildControlLabelSlotLimit())
            parser.AddParsedSubObject(BuildLiteral12())
            parser.AddParsedSubObject(BuildControlNumericTextBoxSlotLimit())
            parser.AddParsedSubObject(BuildLiteral13())
            parser.AddParsedSubObject(BuildControlCheckBoxSeparateVoiceServices())
            parser.AddParsedSubObject(BuildLiteral14())
            parser.AddParsedSubObject(BuildControlTRSeparateVoiceServices())
            parser.AddParsedSubObject(BuildLiteral22())
            parser.AddParsedSubObject(BuildControlCheckBoxSeparateVoiceSlots())
            parser.AddParsedSubObject(BuildLiteral23())
            parser.AddParsedSubObject(BuildControlTRSeparateVoiceSlots())
            parser.AddParsedSubObject(BuildLiteral31())
            parser.AddParsedSubObject(BuildControlLabelAllowedGames())
            parser.AddParsedSubObject(BuildLiteral32())
            parser.AddParsedSubObject(BuildControlListBoxAllowedGames())
            parser.AddParsedSubObject(BuildLiteral33())
            parser.AddParsedSubObject(BuildControlCheckBoxSkipSuspendedServices())
            parser.AddParsedSubObject(BuildLiteral34())
            parser.AddParsedSubObject(BuildControlCheckBoxCustomGameFilesPath())
            parser.AddParsedSubObject(BuildLiteral35())
            parser.AddParsedSubObject(BuildControlTRCustomGameFilesPath())
            parser.AddParsedSubObject(BuildLiteral43())
            Return panel
        End Function

        Private Function BuildLiteral44() As LiteralControl
            Return New LiteralControl(vbCrLf)
        End Function

        Private Function BuildControlRadScriptBlock1() As Global.Telerik.Web.UI.RadScriptBlock
            Dim scriptBlock As New Global.Telerik.Web.UI.RadScriptBlock()
            RadScriptBlock1 = scriptBlock
            scriptBlock.ID = "RadScriptBlock1"
            scriptBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf RenderRadScriptBlock1))
            Return scriptBlock
        End Function

        Private Sub RenderRadScriptBlock1(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
            writer.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        function separateVoiceSlotsSwitch() {" & vbCrLf & "            var enabled = $get(""")
            writer.Write(CheckBoxSeparateVoiceSlots.ClientID)
            writer.Write(""").checked;" & vbCrLf & "            $get(""")
            writer.Write(TRSeparateVoiceSlots.ClientID)
            writer.Write(""").style.display = enabled ? """" : ""none"";" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function separateVoiceServicesSwitch() {" & vbCrLf & "            var enabled = $get(""")
            writer.Write(CheckBoxSeparateVoiceServices.ClientID)
            writer.Write(""").checked;" & vbCrLf & "            $get(""")
            writer.Write(TRSeparateVoiceServices.ClientID)
            writer.Write(""").style.display = enabled ? """" : ""none"";" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
        End Sub

        Private Sub BuildControlTree(ByVal control As interface_gamehosting_usercontrols_virtualserverdetails_ascx)
            Dim panel As Global.SolneZa.SDK.Web.UI.Panel = BuildControlPanelGameHosting()
            Dim literal As LiteralControl
            Dim scriptBlock As Global.Telerik.Web.UI.RadScriptBlock
            Dim parser As IParserAccessor = control
            parser.AddParsedSubObject(panel)
            literal = BuildLiteral44()
            parser.AddParsedSubObject(literal)
            scriptBlock = BuildControlRadScriptBlock1()
            parser.AddParsedSubObject(scriptBlock)
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
