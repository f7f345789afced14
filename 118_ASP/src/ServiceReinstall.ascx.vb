' Builds the whole control tree of a game-service reinstall form when the control initializes, on
' top of the ServiceReinstall1 base class. FrameworkInitialize calls BuildControlTree, which adds
' an AJAX manager proxy and a container panel. The container holds a two-tab strip, a toolbar user
' control and a multi-page whose two page views match the tabs through their ID strings. Each
' Build method creates one control, stores it in the inherited field of the same name, applies
' skin settings and appends its children in render order through
' IParserAccessor.AddParsedSubObject, with literal whitespace and raw HTML between them. The AJAX
' settings tie each auto-postback radio button to the panel that its postback refreshes.
Option Strict On
Option Explicit On

Namespace ASP
''' <summary>
''' Every control field assigned below, such as PanelConfig or RadioButtonReinstallTime, is declared
''' nowhere in this class, so with Option Explicit On it must be inherited from ServiceReinstall1.
''' After FrameworkInitialize runs, these fields point at the live controls in the tree.
''' </summary>
Public Class interface_gamehosting_usercontrols_servicereinstall_ascx
    Inherits Global.Web.GameHosting.ServiceReinstall1

    ''' <summary>
    ''' Shared by all instances of the control. The first constructor run sets it to True, and every
    ''' later construction sees True and skips the block.
    ''' </summary>
    Private Shared _initialized As Boolean

    Public Sub New()
        ' Gives the control its app-relative location, so relative paths and theme lookups resolve
        ' against the .ascx folder and not against the hosting page.
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ServiceReinstall.ascx"
        ' Nothing locks this check. Two threads constructing at once could both enter, but both
        ' would only write True.
        If Not _initialized Then
            _initialized = True
        End If
    End Sub

    ''' <summary>
    ''' CType throws InvalidCastException if the configured profile is not a DefaultProfile
    ''' instance, and the cast runs on every read of the property.
    ''' </summary>
    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returning False turns off by-name wiring, so methods named Page_Load and similar are not
    ''' bound automatically. Lifecycle handlers must be attached with Handles or AddHandler.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' The cast throws if the running application object is not the global_asax type, and the check
    ''' happens again on each access.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    ''' <summary>
    ''' The AJAX configuration is three levels deep: BuildAjaxSettings calls one BuildAjaxSetting
    ''' method per radio button, that calls BuildUpdatedControls, and that calls one
    ''' BuildUpdatedPanel method. The ControlID string is matched by ID and must equal the ID set in
    ''' BuildControlPanelConfig. If either side is renamed, the radio postback no longer refreshes
    ''' the panel.
    ''' </summary>
    Private Function BuildUpdatedPanelDefaultValues() As Telerik.Web.UI.AjaxUpdatedControl
        Dim ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        ctrl.ControlID = "PanelConfig"
        ' Unit.Empty leaves the height of the updated panel's wrapper unset, so it follows its
        ' content.
        ctrl.UpdatePanelHeight = System.Web.UI.WebControls.Unit.Empty
        Return ctrl
    End Function

    ''' <summary>
    ''' The collection passed in is the owning setting's UpdatedControls. Each such method adds
    ''' exactly one target, so one initiator refreshes one panel.
    ''' </summary>
    Private Sub BuildUpdatedControlsDefaultValues(ByVal collection As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updated As Telerik.Web.UI.AjaxUpdatedControl = BuildUpdatedPanelDefaultValues()
        collection.Add(updated)
    End Sub

    ''' <summary>
    ''' AjaxControlID must equal the radio ID set in BuildControlRadioButtonDefaultValues. Because
    ''' that radio has AutoPostBack on, its postback goes through AJAX and refreshes only
    ''' PanelConfig, not the whole page.
    ''' </summary>
    Private Function BuildAjaxSettingDefaultValues() As Telerik.Web.UI.AjaxSetting
        Dim setting As New Telerik.Web.UI.AjaxSetting()
        setting.AjaxControlID = "RadioButtonDefaultValues"
        BuildUpdatedControlsDefaultValues(setting.UpdatedControls)
        Return setting
    End Function

    ''' <summary>
    ''' This has the same shape as the DefaultValues chain and also targets PanelConfig. Both
    ''' "Reinstall Using" choices therefore redraw the same configuration panel.
    ''' </summary>
    Private Function BuildUpdatedPanelConfigEditor() As Telerik.Web.UI.AjaxUpdatedControl
        Dim ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        ctrl.ControlID = "PanelConfig"
        ctrl.UpdatePanelHeight = System.Web.UI.WebControls.Unit.Empty
        Return ctrl
    End Function

    Private Sub BuildUpdatedControlsConfigEditor(ByVal collection As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updated As Telerik.Web.UI.AjaxUpdatedControl = BuildUpdatedPanelConfigEditor()
        collection.Add(updated)
    End Sub

    ''' <summary>
    ''' This links the ConfigEditor radio to PanelConfig. The two settings are separate objects
    ''' because an AjaxSetting has only one initiating control.
    ''' </summary>
    Private Function BuildAjaxSettingConfigEditor() As Telerik.Web.UI.AjaxSetting
        Dim setting As New Telerik.Web.UI.AjaxSetting()
        setting.AjaxControlID = "RadioButtonConfigEditor"
        BuildUpdatedControlsConfigEditor(setting.UpdatedControls)
        Return setting
    End Function

    ''' <summary>
    ''' The schedule radios target PanelAdvanced, the panel that holds the reinstall-time picker,
    ''' and not PanelConfig.
    ''' </summary>
    Private Function BuildUpdatedPanelReinstallNow() As Telerik.Web.UI.AjaxUpdatedControl
        Dim ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        ctrl.ControlID = "PanelAdvanced"
        ctrl.UpdatePanelHeight = System.Web.UI.WebControls.Unit.Empty
        Return ctrl
    End Function

    Private Sub BuildUpdatedControlsReinstallNow(ByVal collection As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updated As Telerik.Web.UI.AjaxUpdatedControl = BuildUpdatedPanelReinstallNow()
        collection.Add(updated)
    End Sub

    ''' <summary>
    ''' This wires the "Now" radio, whose ID is set in BuildControlRadioButtonReinstallNow, to a
    ''' partial refresh of PanelAdvanced.
    ''' </summary>
    Private Function BuildAjaxSettingReinstallNow() As Telerik.Web.UI.AjaxSetting
        Dim setting As New Telerik.Web.UI.AjaxSetting()
        setting.AjaxControlID = "RadioButtonReinstallNow"
        BuildUpdatedControlsReinstallNow(setting.UpdatedControls)
        Return setting
    End Function

    Private Function BuildUpdatedPanelReinstallTime() As Telerik.Web.UI.AjaxUpdatedControl
        Dim ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        ctrl.ControlID = "PanelAdvanced"
        ctrl.UpdatePanelHeight = System.Web.UI.WebControls.Unit.Empty
        Return ctrl
    End Function

    Private Sub BuildUpdatedControlsReinstallTime(ByVal collection As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updated As Telerik.Web.UI.AjaxUpdatedControl = BuildUpdatedPanelReinstallTime()
        collection.Add(updated)
    End Sub

    ''' <summary>
    ''' This wires the "At the specified time" radio to PanelAdvanced. Together with the
    ''' ReinstallNow setting, a change in either direction redraws the panel.
    ''' </summary>
    Private Function BuildAjaxSettingReinstallTime() As Telerik.Web.UI.AjaxSetting
        Dim setting As New Telerik.Web.UI.AjaxSetting()
        setting.AjaxControlID = "RadioButtonReinstallTime"
        BuildUpdatedControlsReinstallTime(setting.UpdatedControls)
        Return setting
    End Function

    ''' <summary>
    ''' Adds four settings in a fixed order. The two ReinstallUsing radios map to PanelConfig, and
    ''' the two ReinstallSchedule radios map to PanelAdvanced.
    ''' </summary>
    Private Sub BuildAjaxSettings(ByVal collection As Telerik.Web.UI.AjaxSettingsCollection)
        Dim settingDefaultValues As Telerik.Web.UI.AjaxSetting = BuildAjaxSettingDefaultValues()
        collection.Add(settingDefaultValues)
        Dim settingConfigEditor As Telerik.Web.UI.AjaxSetting = BuildAjaxSettingConfigEditor()
        collection.Add(settingConfigEditor)
        Dim settingReinstallNow As Telerik.Web.UI.AjaxSetting = BuildAjaxSettingReinstallNow()
        collection.Add(settingReinstallNow)
        Dim settingReinstallTime As Telerik.Web.UI.AjaxSetting = BuildAjaxSettingReinstallTime()
        collection.Add(settingReinstallTime)
    End Sub

    ''' <summary>
    ''' A RadAjaxManagerProxy lets a user control declare AJAX settings that the page-level
    ''' RadAjaxManager applies. The field is assigned before configuration, so it refers to the same
    ''' instance that gets added to the tree.
    ''' </summary>
    Private Function BuildControlRadAjaxManagerProxy1() As Telerik.Web.UI.RadAjaxManagerProxy
        Dim ctrl As New Telerik.Web.UI.RadAjaxManagerProxy()
        RadAjaxManagerProxy1 = ctrl
        ctrl.ID = "RadAjaxManagerProxy1"
        BuildAjaxSettings(ctrl.AjaxSettings)
        Return ctrl
    End Function

    ''' <summary>
    ''' Holds only line breaks, which keep the rendered output laid out the way the markup spaced
    ''' it.
    ''' </summary>
    Private Function BuildLiteralAfterProxy() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & vbCrLf)
    End Function

    ''' <summary>
    ''' Opens a div that wraps the tab strip and the toolbar. BuildLiteralAfterToolBar emits the
    ''' matching close tag, so the two literals must stay paired with exactly those two controls
    ''' between them.
    ''' </summary>
    Private Function BuildLiteralContainerStart() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
    End Function

    ''' <summary>
    ''' RadTab is not given an ID property here. The ID goes in through
    ''' IAttributeAccessor.SetAttribute, the same path used for attributes written in markup.
    ''' </summary>
    Private Function BuildControlTabConfig() As Telerik.Web.UI.RadTab
        Dim ctrl As New Telerik.Web.UI.RadTab()
        TabConfig = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabConfig")
        ctrl.Text = "Configuration"
        ' PageViewID must equal the ID of a RadPageView inside the multi-page named by the strip's
        ' MultiPageID. Selecting this tab then shows PageViewConfig.
        ctrl.PageViewID = "PageViewConfig"
        Return ctrl
    End Function

    ''' <summary>
    ''' This is the second tab. Its PageViewID points at PageViewAdvanced, which holds the
    ''' scheduling controls.
    ''' </summary>
    Private Function BuildControlTabAdvanced() As Telerik.Web.UI.RadTab
        Dim ctrl As New Telerik.Web.UI.RadTab()
        TabAdvanced = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabAdvanced")
        ctrl.Text = "Advanced"
        ctrl.PageViewID = "PageViewAdvanced"
        Return ctrl
    End Function

    ''' <summary>
    ''' Tab order sets the indexes: Configuration is 0 and Advanced is 1. The strip's SelectedIndex
    ''' 0 and the multi-page's SelectedIndex 0 both rely on this order.
    ''' </summary>
    Private Sub BuildTabs(ByVal collection As Telerik.Web.UI.RadTabCollection)
        Dim tabConfigCtrl As Telerik.Web.UI.RadTab = BuildControlTabConfig()
        collection.Add(tabConfigCtrl)
        Dim tabAdvancedCtrl As Telerik.Web.UI.RadTab = BuildControlTabAdvanced()
        collection.Add(tabAdvancedCtrl)
    End Sub

    ''' <summary>
    ''' SkinID is set before ApplyStyleSheetSkin because the style sheet skin is looked up by
    ''' SkinID. Reversing the two would apply the default skin. MultiPageID links the strip to
    ''' RadMultiPageReinstall by ID string.
    ''' </summary>
    Private Function BuildControlRadTabStripReinstall() As Telerik.Web.UI.RadTabStrip
        Dim ctrl As New Telerik.Web.UI.RadTabStrip()
        RadTabStripReinstall = ctrl
        ctrl.SkinID = "RadTabStrip"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadTabStripReinstall"
        ctrl.MultiPageID = "RadMultiPageReinstall"
        ctrl.SelectedIndex = 0
        BuildTabs(ctrl.Tabs)
        Return ctrl
    End Function

    Private Function BuildLiteralAfterTabStrip() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "    ")
    End Function

    ''' <summary>
    ''' The toolbar is an .ascx user control created in code. InitializeAsUserControl attaches it to
    ''' the page and runs its own initialization, so its children exist before it joins this tree.
    ''' </summary>
    Private Function BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim ctrl As New interface_base_usercontrols_tabtoolbar_ascx()
        TabToolBar1 = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "TabToolBar1"
        Return ctrl
    End Function

    ''' <summary>
    ''' Closes the div opened by BuildLiteralContainerStart. The multi-page added after this sits
    ''' outside that div.
    ''' </summary>
    Private Function BuildLiteralAfterToolBar() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf)
    End Function

    Private Function BuildLiteralMultiPageStart() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "    ")
    End Function

    Private Function BuildLiteralPageViewConfigStart() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "        ")
    End Function

    Private Function BuildLiteralConfigTableStart() As System.Web.UI.LiteralControl
        ' Opens the configuration table and a full-width spacer row. The table stays open until
        ' BuildLiteralConfigTableEnd, so everything added to PanelConfig in between must render as
        ' table rows.
        Return New System.Web.UI.LiteralControl(vbCrLf & "            <table cellpadding=""0"" cellspacing=""0"" border=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
    End Function

    ''' <summary>
    ''' The name cell has only the FieldName class and no content, because the checkbox in the value
    ''' cell carries its own caption text.
    ''' </summary>
    Private Function BuildCellKeepWorkshopFilesName() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Return cell
    End Function

    Private Function BuildLiteralKeepWorkshopFilesValueStart() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                            ")
    End Function

    ''' <summary>
    ''' The checkbox starts unchecked and has no AutoPostBack. Its state reaches the server only
    ''' with the next full or AJAX postback.
    ''' </summary>
    Private Function BuildControlCheckBoxKeepWorkshopFiles() As SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxKeepWorkshopFiles = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxKeepWorkshopFiles"
        ctrl.Text = "Keep list of installed Workshop files"
        Return ctrl
    End Function

    Private Function BuildLiteralKeepWorkshopFilesValueEnd() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                        ")
    End Function

    ''' <summary>
    ''' Children go in the order leading whitespace, checkbox, trailing whitespace.
    ''' AddParsedSubObject appends, so the call order is the render order.
    ''' </summary>
    Private Function BuildCellKeepWorkshopFilesValue() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literalStart As System.Web.UI.LiteralControl = BuildLiteralKeepWorkshopFilesValueStart()
        Dim checkBox As SolneZa.SDK.Web.UI.CheckBox
        Dim literalEnd As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literalStart)
        checkBox = BuildControlCheckBoxKeepWorkshopFiles()
        parser.AddParsedSubObject(checkBox)
        literalEnd = BuildLiteralKeepWorkshopFilesValueEnd()
        parser.AddParsedSubObject(literalEnd)
        Return cell
    End Function

    Private Sub BuildCellsKeepWorkshopFiles(ByVal collection As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = BuildCellKeepWorkshopFilesName()
        collection.Add(nameCell)
        Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = BuildCellKeepWorkshopFilesValue()
        collection.Add(valueCell)
    End Sub

    ''' <summary>
    ''' Giving the row an ID and storing it in TRKeepWorkshopFiles makes the whole two-cell row one
    ''' server control that code can reach through the field.
    ''' </summary>
    Private Function BuildControlTRKeepWorkshopFiles() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New System.Web.UI.HtmlControls.HtmlTableRow()
        TRKeepWorkshopFiles = row
        row.ID = "TRKeepWorkshopFiles"
        BuildCellsKeepWorkshopFiles(row.Cells)
        Return row
    End Function

    Private Function BuildLiteralAfterKeepWorkshopFiles() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                    ")
    End Function

    Private Function BuildLiteralReinstallUsingNameStart() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                            ")
    End Function

    ''' <summary>
    ''' With view state off, the label's text is not carried across postbacks. Text set at runtime
    ''' must be set again on every request, or it reverts to "Reinstall Using:".
    ''' </summary>
    Private Function BuildControlLabelReinstallUsing() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As New SolneZa.SDK.Web.UI.Label()
        LabelReinstallUsing = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelReinstallUsing"
        ctrl.EnableViewState = False
        ctrl.Text = "Reinstall Using:"
        Return ctrl
    End Function

    Private Function BuildLiteralReinstallUsingNameEnd() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                        ")
    End Function

    ''' <summary>
    ''' The name cell holds the label between whitespace literals, and the value cell next to it
    ''' holds the two radios.
    ''' </summary>
    Private Function BuildCellReinstallUsingName() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalStart As System.Web.UI.LiteralControl = BuildLiteralReinstallUsingNameStart()
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim literalEnd As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literalStart)
        label = BuildControlLabelReinstallUsing()
        parser.AddParsedSubObject(label)
        literalEnd = BuildLiteralReinstallUsingNameEnd()
        parser.AddParsedSubObject(literalEnd)
        Return cell
    End Function

    Private Function BuildLiteralReinstallUsingValueStart() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                            ")
    End Function

    ''' <summary>
    ''' GroupName "ReinstallUsing" makes this radio and RadioButtonConfigEditor mutually exclusive
    ''' in the browser. This one starts checked, so a first request shows "Default values" selected.
    ''' AutoPostBack posts on change, and the AJAX setting limits the refresh to PanelConfig.
    ''' </summary>
    Private Function BuildControlRadioButtonDefaultValues() As SolneZa.SDK.Web.UI.RadioButton
        Dim ctrl As New SolneZa.SDK.Web.UI.RadioButton()
        RadioButtonDefaultValues = ctrl
        ctrl.SkinID = "RadioButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadioButtonDefaultValues"
        ctrl.AutoPostBack = True
        ctrl.Checked = True
        ctrl.GroupName = "ReinstallUsing"
        ctrl.Text = "Default values"
        Return ctrl
    End Function

    ''' <summary>
    ''' Same group as DefaultValues but not checked initially. Only one radio per group should start
    ''' checked, or the browser keeps the last one rendered.
    ''' </summary>
    Private Function BuildControlRadioButtonConfigEditor() As SolneZa.SDK.Web.UI.RadioButton
        Dim ctrl As New SolneZa.SDK.Web.UI.RadioButton()
        RadioButtonConfigEditor = ctrl
        ctrl.SkinID = "RadioButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadioButtonConfigEditor"
        ctrl.AutoPostBack = True
        ctrl.GroupName = "ReinstallUsing"
        ctrl.Text = "Configuration editor"
        Return ctrl
    End Function

    Private Function BuildLiteralReinstallUsingValueEnd() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                        ")
    End Function

    ''' <summary>
    ''' Both radios share one FieldValue cell, DefaultValues first. Their visual order follows the
    ''' AddParsedSubObject calls.
    ''' </summary>
    Private Function BuildCellReinstallUsingValue() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literalStart As System.Web.UI.LiteralControl = BuildLiteralReinstallUsingValueStart()
        Dim defaultValues, configEditor As SolneZa.SDK.Web.UI.RadioButton
        Dim literalEnd As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literalStart)
        defaultValues = BuildControlRadioButtonDefaultValues()
        parser.AddParsedSubObject(defaultValues)
        configEditor = BuildControlRadioButtonConfigEditor()
        parser.AddParsedSubObject(configEditor)
        literalEnd = BuildLiteralReinstallUsingValueEnd()
        parser.AddParsedSubObject(literalEnd)
        Return cell
    End Function

    Private Sub BuildCellsReinstallUsing(ByVal collection As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = BuildCellReinstallUsingName()
        collection.Add(nameCell)
        Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = BuildCellReinstallUsingValue()
        collection.Add(valueCell)
    End Sub

    ''' <summary>
    ''' The row ID lets the "Reinstall Using" row be reached as one control, separate from the
    ''' workshop-files row above it.
    ''' </summary>
    Private Function BuildControlTRReinstallUsing() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New System.Web.UI.HtmlControls.HtmlTableRow()
        TRReinstallUsing = row
        row.ID = "TRReinstallUsing"
        BuildCellsReinstallUsing(row.Cells)
        Return row
    End Function

    Private Function BuildLiteralAfterReinstallUsing() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                    ")
    End Function

    ''' <summary>
    ''' This placeholder renders inside the open table, after the two rows. Anything added to it
    ''' must render table rows to keep the HTML valid. With view state off, its content must be
    ''' rebuilt on each request.
    ''' </summary>
    Private Function BuildControlPlaceHolderReinstallSettings() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderReinstallSettings = ctrl
        ctrl.ID = "PlaceHolderReinstallSettings"
        ctrl.EnableViewState = False
        Return ctrl
    End Function

    Private Function BuildLiteralConfigTableEnd() As System.Web.UI.LiteralControl
        ' Adds the closing spacer row and closes the table opened by BuildLiteralConfigTableStart.
        ' This literal must stay the last child of PanelConfig.
        Return New System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "            </table>" & vbCrLf & "        ")
    End Function

    ''' <summary>
    ''' No SkinID is set, so ApplyStyleSheetSkin uses the Panel type's default style sheet skin. Its
    ''' ID is the target named by two AJAX settings. The children render in this order: table start,
    ''' workshop row, reinstall-using row, placeholder, table end.
    ''' </summary>
    Private Function BuildControlPanelConfig() As SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New SolneZa.SDK.Web.UI.Panel()
        PanelConfig = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelConfig"
        Dim tableStart As System.Web.UI.LiteralControl = BuildLiteralConfigTableStart()
        Dim keepWorkshopRow As System.Web.UI.HtmlControls.HtmlTableRow
        Dim afterKeepWorkshop As System.Web.UI.LiteralControl
        Dim reinstallUsingRow As System.Web.UI.HtmlControls.HtmlTableRow
        Dim afterReinstallUsing As System.Web.UI.LiteralControl
        Dim settingsHolder As SolneZa.SDK.Web.UI.PlaceHolder
        Dim tableEnd As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(tableStart)
        keepWorkshopRow = BuildControlTRKeepWorkshopFiles()
        parser.AddParsedSubObject(keepWorkshopRow)
        afterKeepWorkshop = BuildLiteralAfterKeepWorkshopFiles()
        parser.AddParsedSubObject(afterKeepWorkshop)
        reinstallUsingRow = BuildControlTRReinstallUsing()
        parser.AddParsedSubObject(reinstallUsingRow)
        afterReinstallUsing = BuildLiteralAfterReinstallUsing()
        parser.AddParsedSubObject(afterReinstallUsing)
        settingsHolder = BuildControlPlaceHolderReinstallSettings()
        parser.AddParsedSubObject(settingsHolder)
        tableEnd = BuildLiteralConfigTableEnd()
        parser.AddParsedSubObject(tableEnd)
        Return ctrl
    End Function

    Private Function BuildLiteralPageViewConfigEnd() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "    ")
    End Function

    ''' <summary>
    ''' Selected = True, together with the multi-page's SelectedIndex 0, makes this view the one
    ''' shown on first render.
    ''' </summary>
    Private Function BuildControlPageViewConfig() As Telerik.Web.UI.RadPageView
        Dim ctrl As New Telerik.Web.UI.RadPageView()
        PageViewConfig = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageViewConfig"
        ctrl.Selected = True
        Dim literalStart As System.Web.UI.LiteralControl = BuildLiteralPageViewConfigStart()
        Dim panel As SolneZa.SDK.Web.UI.Panel
        Dim literalEnd As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literalStart)
        panel = BuildControlPanelConfig()
        parser.AddParsedSubObject(panel)
        literalEnd = BuildLiteralPageViewConfigEnd()
        parser.AddParsedSubObject(literalEnd)
        Return ctrl
    End Function

    Private Function BuildLiteralBetweenPageViews() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "    ")
    End Function

    Private Function BuildLiteralPageViewAdvancedStart() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "        ")
    End Function

    Private Function BuildLiteralAdvancedTableStart() As System.Web.UI.LiteralControl
        ' This literal leaves the first row's FieldName cell open. The schedule label is inserted
        ' into that cell, and BuildLiteralAfterScheduleLabel then closes it, so the HTML tags are
        ' split across consecutive literals.
        Return New System.Web.UI.LiteralControl(vbCrLf & "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
    End Function

    Private Function BuildControlLabelScheduleReinstall() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As New SolneZa.SDK.Web.UI.Label()
        LabelScheduleReinstall = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelScheduleReinstall"
        ctrl.EnableViewState = False
        ctrl.Text = "Reinstall:"
        Return ctrl
    End Function

    Private Function BuildLiteralAfterScheduleLabel() As System.Web.UI.LiteralControl
        ' Closes the label cell and opens the FieldValue cell that receives both schedule radios.
        Return New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
    End Function

    ''' <summary>
    ''' The schedule radios use group "ReinstallSchedule", separate from "ReinstallUsing", so each
    ''' pair has its own selection. "Now" starts checked.
    ''' </summary>
    Private Function BuildControlRadioButtonReinstallNow() As SolneZa.SDK.Web.UI.RadioButton
        Dim ctrl As New SolneZa.SDK.Web.UI.RadioButton()
        RadioButtonReinstallNow = ctrl
        ctrl.SkinID = "RadioButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadioButtonReinstallNow"
        ctrl.Checked = True
        ctrl.GroupName = "ReinstallSchedule"
        ctrl.Text = "Now"
        ctrl.AutoPostBack = True
        Return ctrl
    End Function

    Private Function BuildLiteralAfterReinstallNow() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                            ")
    End Function

    ''' <summary>
    ''' Starts unchecked. Choosing it posts back, and the AJAX setting refreshes PanelAdvanced,
    ''' which also holds the date-time picker.
    ''' </summary>
    Private Function BuildControlRadioButtonReinstallTime() As SolneZa.SDK.Web.UI.RadioButton
        Dim ctrl As New SolneZa.SDK.Web.UI.RadioButton()
        RadioButtonReinstallTime = ctrl
        ctrl.SkinID = "RadioButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadioButtonReinstallTime"
        ctrl.GroupName = "ReinstallSchedule"
        ctrl.Text = "At the specified time"
        ctrl.AutoPostBack = True
        Return ctrl
    End Function

    Private Function BuildLiteralAfterReinstallTime() As System.Web.UI.LiteralControl
        ' Closes the radio cell and the first row, then opens the second row's name cell for the
        ' time label.
        Return New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
    End Function

    Private Function BuildControlLabelCreateTime() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As New SolneZa.SDK.Web.UI.Label()
        LabelCreateTime = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCreateTime"
        ctrl.EnableViewState = False
        ctrl.Text = "Reinstall Time:"
        Return ctrl
    End Function

    ''' <summary>
    ''' Closes the time-label cell and opens the value cell that the date-time picker fills.
    ''' </summary>
    Private Function BuildLiteralAfterCreateTimeLabel() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
    End Function

    ''' <summary>
    ''' A nested .ascx created in code. InitializeAsUserControl must run before the control is
    ''' added, so that its own child tree is built.
    ''' </summary>
    Private Function BuildControlDateTimeReinstallTime() As interface_base_usercontrols_objectselection_datetime_ascx
        Dim ctrl As New interface_base_usercontrols_objectselection_datetime_ascx()
        DateTimeReinstallTime = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "DateTimeReinstallTime"
        Return ctrl
    End Function

    Private Function BuildLiteralAdvancedTableEnd() As System.Web.UI.LiteralControl
        ' Closes the picker cell and its row, adds a spacer row and closes the table opened by
        ' BuildLiteralAdvancedTableStart.
        Return New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "         ")
    End Function

    ''' <summary>
    ''' The order of the Dim lines has no effect. The AddParsedSubObject calls alone decide the
    ''' render order: table start, schedule label, Now, At time, time label, picker, table end.
    ''' Reordering those calls would break the split HTML literals.
    ''' </summary>
    Private Function BuildControlPanelAdvanced() As SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New SolneZa.SDK.Web.UI.Panel()
        PanelAdvanced = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelAdvanced"
        Dim tableStart As System.Web.UI.LiteralControl = BuildLiteralAdvancedTableStart()
        Dim dateTimePicker As interface_base_usercontrols_objectselection_datetime_ascx
        Dim tableEnd As System.Web.UI.LiteralControl
        Dim scheduleLabel As SolneZa.SDK.Web.UI.Label
        Dim afterScheduleLabel As System.Web.UI.LiteralControl
        Dim reinstallNow As SolneZa.SDK.Web.UI.RadioButton
        Dim afterReinstallNow As System.Web.UI.LiteralControl
        Dim reinstallTime As SolneZa.SDK.Web.UI.RadioButton
        Dim afterReinstallTime As System.Web.UI.LiteralControl
        Dim createTimeLabel As SolneZa.SDK.Web.UI.Label
        Dim afterCreateTimeLabel As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(tableStart)
        scheduleLabel = BuildControlLabelScheduleReinstall()
        parser.AddParsedSubObject(scheduleLabel)
        afterScheduleLabel = BuildLiteralAfterScheduleLabel()
        parser.AddParsedSubObject(afterScheduleLabel)
        reinstallNow = BuildControlRadioButtonReinstallNow()
        parser.AddParsedSubObject(reinstallNow)
        afterReinstallNow = BuildLiteralAfterReinstallNow()
        parser.AddParsedSubObject(afterReinstallNow)
        reinstallTime = BuildControlRadioButtonReinstallTime()
        parser.AddParsedSubObject(reinstallTime)
        afterReinstallTime = BuildLiteralAfterReinstallTime()
        parser.AddParsedSubObject(afterReinstallTime)
        createTimeLabel = BuildControlLabelCreateTime()
        parser.AddParsedSubObject(createTimeLabel)
        afterCreateTimeLabel = BuildLiteralAfterCreateTimeLabel()
        parser.AddParsedSubObject(afterCreateTimeLabel)
        dateTimePicker = BuildControlDateTimeReinstallTime()
        parser.AddParsedSubObject(dateTimePicker)
        tableEnd = BuildLiteralAdvancedTableEnd()
        parser.AddParsedSubObject(tableEnd)
        Return ctrl
    End Function

    Private Function BuildLiteralPageViewAdvancedEnd() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "    ")
    End Function

    ''' <summary>
    ''' No Selected flag is set, so this view stays hidden until its tab is chosen.
    ''' </summary>
    Private Function BuildControlPageViewAdvanced() As Telerik.Web.UI.RadPageView
        Dim ctrl As New Telerik.Web.UI.RadPageView()
        PageViewAdvanced = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageViewAdvanced"
        Dim literalStart As System.Web.UI.LiteralControl = BuildLiteralPageViewAdvancedStart()
        Dim panel As SolneZa.SDK.Web.UI.Panel
        Dim literalEnd As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literalStart)
        panel = BuildControlPanelAdvanced()
        parser.AddParsedSubObject(panel)
        literalEnd = BuildLiteralPageViewAdvancedEnd()
        parser.AddParsedSubObject(literalEnd)
        Return ctrl
    End Function

    Private Function BuildLiteralMultiPageEnd() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf)
    End Function

    ''' <summary>
    ''' SelectedIndex 0 picks PageViewConfig, which is the first page view added below and matches
    ''' the tab strip's SelectedIndex 0. ScrollBars Auto shows scroll bars only when a view
    ''' overflows.
    ''' </summary>
    Private Function BuildControlRadMultiPageReinstall() As Telerik.Web.UI.RadMultiPage
        Dim ctrl As New Telerik.Web.UI.RadMultiPage()
        RadMultiPageReinstall = ctrl
        ctrl.SkinID = "RadMultiPage"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadMultiPageReinstall"
        ctrl.SelectedIndex = 0
        ctrl.ScrollBars = Telerik.Web.UI.MultiPageScrollBars.Auto
        Dim literalStart As System.Web.UI.LiteralControl = BuildLiteralMultiPageStart()
        Dim pageViewConfigCtrl As Telerik.Web.UI.RadPageView
        Dim literalBetween As System.Web.UI.LiteralControl
        Dim pageViewAdvancedCtrl As Telerik.Web.UI.RadPageView
        Dim literalEnd As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literalStart)
        pageViewConfigCtrl = BuildControlPageViewConfig()
        parser.AddParsedSubObject(pageViewConfigCtrl)
        literalBetween = BuildLiteralBetweenPageViews()
        parser.AddParsedSubObject(literalBetween)
        pageViewAdvancedCtrl = BuildControlPageViewAdvanced()
        parser.AddParsedSubObject(pageViewAdvancedCtrl)
        literalEnd = BuildLiteralMultiPageEnd()
        parser.AddParsedSubObject(literalEnd)
        Return ctrl
    End Function

    Private Function BuildLiteralContainerEnd() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf)
    End Function

    ''' <summary>
    ''' SkinID "Panel" is set before ApplyStyleSheetSkin so that the named skin applies. This panel
    ''' is the outer child that holds the tab strip, the toolbar and the multi-page.
    ''' </summary>
    Private Function BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New SolneZa.SDK.Web.UI.Panel()
        PanelContainer = ctrl
        ctrl.SkinID = "Panel"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelContainer"
        ctrl.IsHeaderContainer = True
        Dim literalStart As System.Web.UI.LiteralControl = BuildLiteralContainerStart()
        Dim tabStrip As Telerik.Web.UI.RadTabStrip
        Dim afterTabStrip As System.Web.UI.LiteralControl
        Dim toolBar As interface_base_usercontrols_tabtoolbar_ascx
        Dim afterToolBar As System.Web.UI.LiteralControl
        Dim multiPage As Telerik.Web.UI.RadMultiPage
        Dim literalEnd As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literalStart)
        tabStrip = BuildControlRadTabStripReinstall()
        parser.AddParsedSubObject(tabStrip)
        afterTabStrip = BuildLiteralAfterTabStrip()
        parser.AddParsedSubObject(afterTabStrip)
        toolBar = BuildControlTabToolBar1()
        parser.AddParsedSubObject(toolBar)
        afterToolBar = BuildLiteralAfterToolBar()
        parser.AddParsedSubObject(afterToolBar)
        multiPage = BuildControlRadMultiPageReinstall()
        parser.AddParsedSubObject(multiPage)
        literalEnd = BuildLiteralContainerEnd()
        parser.AddParsedSubObject(literalEnd)
        Return ctrl
    End Function

    ''' <summary>
    ''' The control itself gets three direct children: the AJAX proxy, a whitespace literal and the
    ''' container panel. Everything else hangs below the container.
    ''' </summary>
    Private Sub BuildControlTree(ByVal ctrl As interface_gamehosting_usercontrols_servicereinstall_ascx)
        Dim proxy As Telerik.Web.UI.RadAjaxManagerProxy = BuildControlRadAjaxManagerProxy1()
        Dim afterProxy As System.Web.UI.LiteralControl
        Dim container As SolneZa.SDK.Web.UI.Panel
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(proxy)
        afterProxy = BuildLiteralAfterProxy()
        parser.AddParsedSubObject(afterProxy)
        container = BuildControlPanelContainer()
        parser.AddParsedSubObject(container)
    End Sub

    ''' <summary>
    ''' MyBase runs first, then the tree is built. Because this happens before the Init phase, view
    ''' state and posted values can load into these controls later in the lifecycle.
    ''' </summary>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        BuildControlTree(Me)
    End Sub
End Class
End Namespace
