' Builds the complete control tree for a user-details user control in code. FrameworkInitialize
' calls BuildControlTree, which builds a Telerik Ajax manager proxy and an outer panel, and each
' builder calls the builders of its own children from the top down. Every builder creates one
' control, stores it in the matching inherited field, applies the page's style-sheet skin, sets
' the ID, and then appends children through IParserAccessor. Child controls are interleaved with
' LiteralControl HTML fragments, so the call order is what produces valid table markup. Tab strip
' tabs and multipage views are paired by index and by PageViewID.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports Telerik.Web.UI

Namespace ASP
''' <summary>
''' The fields assigned below, such as TabUserInfo, PanelContainer and Message1, are inherited from
''' Web.Base.UserInformation. That base class also supplies DynamicTabsType and DynamicTabsTabStrip.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_userinformation_ascx
	Inherits Global.Web.Base.UserInformation

	''' <summary>
	''' This flag is Shared, so one value serves every instance in the application domain. The
	''' constructor sets it on the first construction, and it stays True from then on.
	''' </summary>
	Private Shared _initialized As Boolean

	<DebuggerNonUserCode()>
	Public Sub New()
		' Virtual paths, such as a relative NavigateUrl or an image path, are resolved relative to
		' this path. It is set before any child control exists.
		Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/UserInformation.ascx"
		If Not _initialized Then
			_initialized = True
		End If
	End Sub


#Region "Properties"

	''' <summary>
	''' This narrows the context profile to DefaultProfile. DirectCast throws InvalidCastException
	''' if the configured profile is another type.
	''' </summary>
	Protected Shadows ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
		Get
			Return DirectCast(MyBase.Context.Profile, System.Web.Profile.DefaultProfile)
		End Get
	End Property

	''' <summary>
	''' Returning False turns off automatic wiring of handlers named like Page_Load. Any handlers in
	''' the base class must be attached explicitly.
	''' </summary>
	Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
		Get
			Return False
		End Get
	End Property

	''' <summary>
	''' This is a typed view of the running application object. The DirectCast fails with
	''' InvalidCastException unless that object is a global_asax.
	''' </summary>
	Protected Shadows ReadOnly Property ApplicationInstance() As global_asax
		Get
			Return (DirectCast(MyBase.Context.ApplicationInstance, global_asax))
		End Get
	End Property

#End Region


#Region "Methods"

	''' <summary>
	''' Registers two Ajax rules by control ID. Postbacks from the tab strip refresh both the strip
	''' and the multipage. Postbacks from ButtonSaveUser refresh only the multipage. The IDs are
	''' plain strings, so renaming a control requires changing them here too.
	''' </summary>
	<DebuggerNonUserCode()>
	Private Sub BuildAjaxSettings(ByVal settings As AjaxSettingsCollection)
		Dim tabStripSetting As New AjaxSetting()
		tabStripSetting.AjaxControlID = "RadTabStripUserHome"
		Dim updatedTabStrip As New AjaxUpdatedControl()
		updatedTabStrip.ControlID = "RadTabStripUserHome"
		tabStripSetting.UpdatedControls.Add(updatedTabStrip)
		Dim updatedMultiPage As New AjaxUpdatedControl()
		updatedMultiPage.ControlID = "RadMultiPageUserHome"
		tabStripSetting.UpdatedControls.Add(updatedMultiPage)

		' The save rule leaves the tab strip out of its updated controls. A save therefore cannot
		' change which tabs are shown or selected without a full postback.
		Dim saveSetting As New AjaxSetting()
		saveSetting.AjaxControlID = "ButtonSaveUser"
		Dim updatedSaveMultiPage As New AjaxUpdatedControl()
		updatedSaveMultiPage.ControlID = "RadMultiPageUserHome"
		saveSetting.UpdatedControls.Add(updatedSaveMultiPage)

		' Settings are added only after each one's UpdatedControls list is complete.
		settings.Add(tabStripSetting)
		settings.Add(saveSetting)
	End Sub

	<DebuggerNonUserCode()>
	Private Function BuildControlRadAjaxManager1() As RadAjaxManagerProxy
		' Assigning the field before the ID and settings are set lets the base class reach the
		' same instance this method returns.
		Dim proxy As New RadAjaxManagerProxy()
		RadAjaxManager1 = proxy
		proxy.ID = "RadAjaxManager1"
		BuildAjaxSettings(proxy.AjaxSettings)
		Return proxy
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlTabUserInfo() As RadTab
		Dim tab As New RadTab()
		TabUserInfo = tab
		' No SkinID is set before this call, so the tab takes the theme's default RadTab skin, if
		' there is one.
		tab.ApplyStyleSheetSkin(Me.Page)
		' The ID is set through the attribute accessor, the same way the page parser handles an ID
		' attribute in markup.
		DirectCast(tab, IAttributeAccessor).SetAttribute("ID", "TabUserInfo")
		' The $[...] token is stored verbatim in Text. This method does not replace it.
		tab.Text = "$[SelectedUser.UserName] Information"
		' This must equal the ID given in BuildControlPageViewUserInfo, or selecting the tab will
		' not show that view.
		tab.PageViewID = "PageViewUserInfo"
		Return tab
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlTabUserSummary() As RadTab
		Dim tab As New RadTab()
		TabUserSummary = tab
		tab.ApplyStyleSheetSkin(Me.Page)
		DirectCast(tab, IAttributeAccessor).SetAttribute("ID", "TabUserSummary")
		tab.Text = "Summary"
		tab.PageViewID = "PageViewUserSummary"
		' The tab is hidden from the start, but its page view is still built. Showing the summary
		' therefore only takes setting Visible to True elsewhere.
		tab.Visible = False
		Return tab
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlTabUserActions() As RadTab
		Dim tab As New RadTab()
		TabUserActions = tab
		tab.ApplyStyleSheetSkin(Me.Page)
		DirectCast(tab, IAttributeAccessor).SetAttribute("ID", "TabUserActions")
		tab.Text = "Actions"
		tab.PageViewID = "PageViewUserActions"
		Return tab
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlRadTabStripUserHome() As RadTabStrip
		Dim tabStrip As New RadTabStrip()
		RadTabStripUserHome = tabStrip
		' SkinID must be set before ApplyStyleSheetSkin, because the skin is chosen by it.
		' Properties assigned after the call override the skin's values.
		tabStrip.SkinID = "RadTabStrip"
		tabStrip.ApplyStyleSheetSkin(Me.Page)
		tabStrip.ID = "RadTabStripUserHome"
		' Index 0 is TabUserInfo, matching the multipage's SelectedIndex of 0. Both therefore
		' start on the information view.
		tabStrip.SelectedIndex = 0
		' This ties tab clicks to RadMultiPageUserHome by ID. It must match the ID set in
		' BuildControlRadMultiPageUserHome.
		tabStrip.MultiPageID = "RadMultiPageUserHome"
		' Tab order here must match the order of the page views in the multipage: info, summary,
		' actions.
		tabStrip.Tabs.Add(BuildControlTabUserInfo())
		tabStrip.Tabs.Add(BuildControlTabUserSummary())
		tabStrip.Tabs.Add(BuildControlTabUserActions())
		Return tabStrip
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlLabelOwnerId() As SolneZa.SDK.Web.UI.Label
		Dim label As New SolneZa.SDK.Web.UI.Label()
		LabelOwnerId = label
		label.SkinID = "Label"
		label.ApplyStyleSheetSkin(Me.Page)
		label.ID = "LabelOwnerId"
		' With view state off, any text set at runtime is lost on postback and must be set again
		' on each request.
		label.EnableViewState = False
		label.Text = "Parent User:"
		Return label
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlLabelOwnerIdDisplay() As SolneZa.SDK.Web.UI.Label
		Dim label As New SolneZa.SDK.Web.UI.Label()
		LabelOwnerIdDisplay = label
		label.SkinID = "Label"
		label.ApplyStyleSheetSkin(Me.Page)
		label.ID = "LabelOwnerIdDisplay"
		label.EnableViewState = False
		' Both owner display controls start hidden. Code elsewhere must set Visible to show either
		' one.
		label.Visible = False
		Return label
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlHyperLinkOwnerIdDisplay() As SolneZa.SDK.Web.UI.HyperLink
		Dim link As New SolneZa.SDK.Web.UI.HyperLink()
		HyperLinkOwnerIdDisplay = link
		link.SkinID = "HyperLink"
		link.ApplyStyleSheetSkin(Me.Page)
		link.ID = "HyperLinkOwnerIdDisplay"
		link.EnableViewState = False
		link.Visible = False
		link.ToolTip = "The id of this user's parent. The parent user has full control over its children."
		' The literal becomes the link's initial inner content, shown unless code replaces it.
		DirectCast(link, IParserAccessor).AddParsedSubObject(New LiteralControl("[HyperLinkOwnerIdDisplay]"))
		Return link
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlLabelUserEmail() As SolneZa.SDK.Web.UI.Label
		Dim label As New SolneZa.SDK.Web.UI.Label()
		LabelUserEmail = label
		label.SkinID = "Label"
		label.ApplyStyleSheetSkin(Me.Page)
		label.ID = "LabelUserEmail"
		label.EnableViewState = False
		label.Text = "Email:"
		Return label
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlHyperLinkUserEmailDisplay() As SolneZa.SDK.Web.UI.HyperLink
		Dim link As New SolneZa.SDK.Web.UI.HyperLink()
		HyperLinkUserEmailDisplay = link
		link.SkinID = "HyperLink"
		link.ApplyStyleSheetSkin(Me.Page)
		link.ID = "HyperLinkUserEmailDisplay"
		link.EnableViewState = False
		' The bracketed literal is the link's starting content. It stays visible unless the text
		' is changed at runtime.
		DirectCast(link, IParserAccessor).AddParsedSubObject(New LiteralControl("[HyperLinkUserEmailDisplay]"))
		Return link
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlLabelLastLogin() As SolneZa.SDK.Web.UI.Label
		Dim label As New SolneZa.SDK.Web.UI.Label()
		LabelLastLogin = label
		label.SkinID = "Label"
		label.ApplyStyleSheetSkin(Me.Page)
		label.ID = "LabelLastLogin"
		label.EnableViewState = False
		label.Text = "Last Login:"
		Return label
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlLabelLastLoginDisplay() As SolneZa.SDK.Web.UI.Label
		Dim label As New SolneZa.SDK.Web.UI.Label()
		LabelLastLoginDisplay = label
		label.SkinID = "Label"
		label.ApplyStyleSheetSkin(Me.Page)
		label.ID = "LabelLastLoginDisplay"
		label.EnableViewState = False
		Return label
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlLabelUserStatus() As SolneZa.SDK.Web.UI.Label
		Dim label As New SolneZa.SDK.Web.UI.Label()
		LabelUserStatus = label
		label.SkinID = "Label"
		label.ApplyStyleSheetSkin(Me.Page)
		label.ID = "LabelUserStatus"
		label.EnableViewState = False
		label.Text = "Status:"
		Return label
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlLabelUserStatusDisplay() As SolneZa.SDK.Web.UI.Label
		Dim label As New SolneZa.SDK.Web.UI.Label()
		LabelUserStatusDisplay = label
		label.SkinID = "Label"
		label.ApplyStyleSheetSkin(Me.Page)
		label.ID = "LabelUserStatusDisplay"
		label.EnableViewState = False
		' The enum is named by type and assembly strings. Renaming or moving that enum will not be
		' caught at compile time.
		label.EnumType = "SolneZa.SDK.Resources.Objects.UserStatus"
		label.EnumAssembly = "SolneZa.SDK"
		Return label
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlLabelNotes() As SolneZa.SDK.Web.UI.Label
		Dim label As New SolneZa.SDK.Web.UI.Label()
		LabelNotes = label
		label.SkinID = "Label"
		label.ApplyStyleSheetSkin(Me.Page)
		label.ID = "LabelNotes"
		label.EnableViewState = False
		label.Text = "Notes:"
		Return label
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlNotesNameCell() As HtmlTableCell
		' The cell is built with an explicit td tag. The two-word class string applies both CSS
		' classes.
		Dim cell As New HtmlTableCell("td")
		DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName Top")
		Dim parser As IParserAccessor = cell
		' These whitespace literals only reproduce markup indentation around the label. Removing
		' them changes spacing only.
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
		parser.AddParsedSubObject(BuildControlLabelNotes())
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
		Return cell
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlTextBoxLabelNotes() As SolneZa.SDK.Web.UI.TextBoxLabel
		Dim textBoxLabel As New SolneZa.SDK.Web.UI.TextBoxLabel()
		TextBoxLabelNotes = textBoxLabel
		' Unlike the other controls, this one gets no ApplyStyleSheetSkin call. Its skins are
		' named through LabelSkinID and TextBoxSkinID instead.
		textBoxLabel.ID = "TextBoxLabelNotes"
		textBoxLabel.LabelSkinID = "Label"
		textBoxLabel.TextBoxSkinID = "TextArea"
		textBoxLabel.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
		textBoxLabel.ReadOnly = True
		textBoxLabel.HtmlEncode = False
		Return textBoxLabel
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlNotesValueCell() As HtmlTableCell
		Dim cell As New HtmlTableCell("td")
		DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldValue Top")
		Dim parser As IParserAccessor = cell
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
		parser.AddParsedSubObject(BuildControlTextBoxLabelNotes())
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
		Return cell
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlTRNotes() As HtmlTableRow
		Dim row As New HtmlTableRow()
		' TRNotes is a server-side row with an ID, unlike the literal rows around it. This lets
		' code hide the whole notes row at once.
		TRNotes = row
		row.ID = "TRNotes"
		row.Cells.Add(BuildControlNotesNameCell())
		row.Cells.Add(BuildControlNotesValueCell())
		Return row
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlMessage1() As SolneZa.SDK.Web.UI.Message
		Dim message As New SolneZa.SDK.Web.UI.Message()
		Message1 = message
		message.SkinID = "Message"
		message.ApplyStyleSheetSkin(Me.Page)
		message.ID = "Message1"
		' The message starts with only whitespace as content.
		DirectCast(message, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
		Return message
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlPageViewUserInfo() As RadPageView
		Dim pageView As New RadPageView()
		PageViewUserInfo = pageView
		pageView.SkinID = "RadPageView"
		pageView.ApplyStyleSheetSkin(Me.Page)
		pageView.ID = "PageViewUserInfo"
		Dim parser As IParserAccessor = pageView
		' This fragment opens a div, a table and a spacer row, and it ends inside an open
		' FieldName cell. The next control therefore lands in that cell. The fragments that follow
		' close each cell and row, so every pair of literals must stay balanced.
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""ObjectInformationContainer"">" & vbCrLf & "                <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            "))
		parser.AddParsedSubObject(BuildControlLabelOwnerId())
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            "))
		parser.AddParsedSubObject(BuildControlLabelOwnerIdDisplay())
		' The label and the link share one FieldValue cell, and both start hidden. Code can show
		' whichever suits the current user.
		parser.AddParsedSubObject(BuildControlHyperLinkOwnerIdDisplay())
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            "))
		parser.AddParsedSubObject(BuildControlLabelUserEmail())
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            "))
		parser.AddParsedSubObject(BuildControlHyperLinkUserEmailDisplay())
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            "))
		parser.AddParsedSubObject(BuildControlLabelLastLogin())
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            "))
		parser.AddParsedSubObject(BuildControlLabelLastLoginDisplay())
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            "))
		parser.AddParsedSubObject(BuildControlLabelUserStatus())
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            "))
		parser.AddParsedSubObject(BuildControlLabelUserStatusDisplay())
		' The literal ends right after a closing tr. TRNotes is therefore rendered as a sibling
		' row of the table, not inside a cell.
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    "))
		parser.AddParsedSubObject(BuildControlTRNotes())
		' The fragment opens the centered cell that holds Message1. It is closed by the final
		' literal, which also closes the table and div.
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_MediumVerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""Centered SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            "))
		parser.AddParsedSubObject(BuildControlMessage1())
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            </div>" & vbCrLf & "            "))
		Return pageView
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlPlaceHolderSummary() As SolneZa.SDK.Web.UI.PlaceHolder
		Dim placeHolder As New SolneZa.SDK.Web.UI.PlaceHolder()
		PlaceHolderSummary = placeHolder
		placeHolder.ID = "PlaceHolderSummary"
		Return placeHolder
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlPageViewUserSummary() As RadPageView
		Dim pageView As New RadPageView()
		PageViewUserSummary = pageView
		pageView.SkinID = "RadPageView"
		pageView.ApplyStyleSheetSkin(Me.Page)
		pageView.ID = "PageViewUserSummary"
		Dim parser As IParserAccessor = pageView
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    "))
		' The placeholder sits between two spacer rows with no cell around it. Any controls added
		' to it at runtime should render whole table rows.
		parser.AddParsedSubObject(BuildControlPlaceHolderSummary())
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            "))
		Return pageView
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlPlaceHolderActions() As SolneZa.SDK.Web.UI.PlaceHolder
		Dim placeHolder As New SolneZa.SDK.Web.UI.PlaceHolder()
		PlaceHolderActions = placeHolder
		placeHolder.ID = "PlaceHolderActions"
		Return placeHolder
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlPanelActions() As SolneZa.SDK.Web.UI.Panel
		' The panel has no SkinID, so ApplyStyleSheetSkin uses the theme's default Panel skin, if
		' there is one.
		Dim panel As New SolneZa.SDK.Web.UI.Panel()
		PanelActions = panel
		panel.ApplyStyleSheetSkin(Me.Page)
		panel.ID = "PanelActions"
		Dim parser As IParserAccessor = panel
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        "))
		' Runtime content for the actions view goes here. Like the summary placeholder, it sits
		' directly between table rows.
		parser.AddParsedSubObject(BuildControlPlaceHolderActions())
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                "))
		Return panel
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlPageViewUserActions() As RadPageView
		Dim pageView As New RadPageView()
		PageViewUserActions = pageView
		pageView.SkinID = "RadPageView"
		pageView.ApplyStyleSheetSkin(Me.Page)
		pageView.ID = "PageViewUserActions"
		Dim parser As IParserAccessor = pageView
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
		parser.AddParsedSubObject(BuildControlPanelActions())
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
		Return pageView
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlRadMultiPageUserHome() As RadMultiPage
		Dim multiPage As New RadMultiPage()
		RadMultiPageUserHome = multiPage
		multiPage.SkinID = "RadMultiPage"
		multiPage.ApplyStyleSheetSkin(Me.Page)
		multiPage.ID = "RadMultiPageUserHome"
		' Index 0 counts only page views, not the LiteralControl children, so it selects
		' PageViewUserInfo.
		multiPage.SelectedIndex = 0
		Dim parser As IParserAccessor = multiPage
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
		' Page views are added in the same order as the tabs: info, summary, actions. Reordering
		' one without the other breaks the pairing.
		parser.AddParsedSubObject(BuildControlPageViewUserInfo())
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
		parser.AddParsedSubObject(BuildControlPageViewUserSummary())
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
		parser.AddParsedSubObject(BuildControlPageViewUserActions())
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
		Return multiPage
	End Function

	<DebuggerNonUserCode()>
	Private Function BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
		Dim panel As New SolneZa.SDK.Web.UI.Panel()
		PanelContainer = panel
		panel.SkinID = "Panel"
		panel.ApplyStyleSheetSkin(Me.Page)
		panel.ID = "PanelContainer"
		' IsHeaderContainer is a property of the custom Panel and is simply switched on here.
		panel.IsHeaderContainer = True
		Dim parser As IParserAccessor = panel
		' The tab strip is wrapped in a div with the BottomBorder class. The multipage follows
		' outside that div.
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""BottomBorder"">" & vbCrLf & "        "))
		parser.AddParsedSubObject(BuildControlRadTabStripUserHome())
		parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
		parser.AddParsedSubObject(BuildControlRadMultiPageUserHome())
		parser.AddParsedSubObject(New LiteralControl(vbCrLf))
		Return panel
	End Function

	<DebuggerNonUserCode()>
	Private Sub BuildControlTree(ByVal container As interface_base_usercontrols_userinformation_ascx)
		' These base-class properties are plain strings. DynamicTabsTabStrip has to match the tab
		' strip ID set in BuildControlRadTabStripUserHome.
		container.DynamicTabsType = "UserInformation"
		container.DynamicTabsTabStrip = "RadTabStripUserHome"
		Dim ajaxProxy As RadAjaxManagerProxy = BuildControlRadAjaxManager1()
		Dim parser As IParserAccessor = container
		' The Ajax proxy is the first child, ahead of the panel that holds the controls its
		' settings name.
		parser.AddParsedSubObject(ajaxProxy)
		parser.AddParsedSubObject(New LiteralControl(vbCrLf))
		parser.AddParsedSubObject(BuildControlPanelContainer())
		parser.AddParsedSubObject(New LiteralControl(vbCrLf))
	End Sub

	<DebuggerNonUserCode()>
	Protected Overrides Sub FrameworkInitialize()
		' The base initialization runs first. The tree is then built before Init and view-state
		' loading, so all controls and fields exist when later page events run.
		MyBase.FrameworkInitialize()
		BuildControlTree(Me)
	End Sub

#End Region


End Class
End Namespace
