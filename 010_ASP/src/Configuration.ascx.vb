Imports System.Web.UI
Imports SDK = SolneZa.SDK.Web.UI

Namespace ASP
''' <summary>
''' Lays out the whole first-run setup wizard in code: an outer 640 by 600 pixel panel with a
''' header, a message row, the step panels inside MasterPanel, and a button bar. Each build function
''' creates one control, stores it in the inherited member of the same name, applies its skin, sets
''' its properties and returns it to the parent that adopts it.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_configuration_usercontrols_configuration_ascx
    Inherits Global.Web.Configuration.Configuration

    ''' <summary>
    ''' Shared, so one value is seen by every instance of this control in the application domain. It
    ''' is False until the first instance is constructed.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Only the virtual path is set here. No child control is created in the constructor, because
    ''' the skins need the owning page, which is only available once FrameworkInitialize runs.
    ''' </summary>
    Public Sub New()
        ' Relative URLs inside this control resolve against this path. If the .ascx is moved or
        ' renamed without changing this string, they resolve against the old location.
        Me.AppRelativeVirtualPath = "~/Interface/Configuration/UserControls/Configuration.ascx"
        ' Only the first instance built after the application domain starts enters this block.
        ' Every later construction finds the flag already True and skips it.
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' CType throws InvalidCastException if the profile object on the context is not a
    ''' DefaultProfile or a type derived from it.
    ''' </summary>
    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            ' CType of Nothing yields Nothing. If the context carries no profile object, this
            ' property returns Nothing rather than throwing, and the failure only shows up when a
            ' caller reads a member of the result.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' With False, methods named like Page_Load are not bound to events by name. Any handler for
    ''' this control must be attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' CType throws InvalidCastException if the running application object is not a global_asax.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            ' As with Profile, a Nothing application instance passes through CType as Nothing
            ' without an InvalidCastException.
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    ''' <summary>
    ''' Opens the center element. __BuildControl__control110 closes it, so the two must stay first
    ''' and last in __BuildControlTree.
    ''' </summary>
    Private Function __BuildControl__control2() As LiteralControl
        ' __BuildControlTree adds this as the first child of the user control, so the whole
        ' configuration panel renders between this opening tag and the closing literal.
        Return New LiteralControl(vbCrLf & "<center>" & vbCrLf & "    ")
    End Function

    ''' <summary>
    ''' __BuildControlPanelConfiguration calls this once, as the first child of the outer panel. Its
    ''' markup is the first thing inside the panel's element, and the id written in it is plain
    ''' HTML, so it gets no naming-container prefix.
    ''' </summary>
    Private Function __BuildControl__control3() As LiteralControl
        ' Opens ConfigurationTable and its first row with the 80px logo cell. The row and table
        ' are only closed by later sibling literals, ending with __BuildControl__control109.
        ' Reordering or dropping a literal therefore leaves the table's HTML unbalanced.
        Return New LiteralControl(vbCrLf & "        <table border=""0"" cellpadding=""0"" cellspacing=""0"" style=""width:100%;height:100%;"" id=""ConfigurationTable"" class=""Table"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""left"" style=""height:80px;"">" & vbCrLf & "                    ")
    End Function

    ''' <summary>
    ''' Sets no SkinID, so ApplyStyleSheetSkin applies the theme's default skin for this control
    ''' type.
    ''' </summary>
    Private Function __BuildControlLogo() As SDK.Image
        ' The image is created anew each time the tree is built, which happens once per instance
        ' of this user control and so once per request.
        Dim ctrl As New SDK.Image()
        ' The inherited member is assigned before anything else, so other code sees the control
        ' even while its properties are still being set. This builder must run only once per
        ' instance, otherwise the member points at whichever control was built last.
        Logo = ctrl
        ' Skin values are applied first. Every property set after this line overrides the skin, so
        ' moving a property above this call lets the skin win instead.
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ' The URL is set again on every request, so nothing is lost by keeping it out of view
        ' state.
        ctrl.EnableViewState = False
        ' Setting False here would drop the whole img element. The logo cell would then hold only
        ' the two line breaks that __BuildControl__control4 writes after it.
        ctrl.Visible = True
        ' The ID is assigned after the skin is applied because the skin lookup uses SkinID and the
        ' control type, not the ID. The id rendered to the browser gains this user control's
        ' naming-container prefix.
        ctrl.ID = "Logo"
        ' An app-relative URL resolves from the application root, so the logo path does not depend
        ' on where this control sits.
        ctrl.ImageUrl = "~/App_Themes/Default/Images/Logo.png"
        ' AlternateText is a single space, not empty, so the rendered img carries a non-empty alt
        ' attribute.
        ctrl.AlternateText = " "
        ' The returned image is adopted by PanelConfiguration, which places it inside the 80px
        ' cell that __BuildControl__control3 left open.
        Return ctrl
    End Function

    ''' <summary>
    ''' Adds two line breaks after the logo, closes the logo cell, and opens the first row's second
    ''' cell, right-aligned with class Top, which receives the version label.
    ''' </summary>
    Private Function __BuildControl__control4() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    <br /><br />" & vbCrLf & "                </td>" & vbCrLf & "                <td class=""Top"" align=""right"">" & vbCrLf & "                    ")
    End Function

    ''' <summary>
    ''' Placed in the right-hand cell of the outer table's first row. That row is the only one with
    ''' two cells, which is why every later outer row uses colspan 2.
    ''' </summary>
    Private Function __BuildControlLabelSolneZaVersion() As SDK.Label
        Dim ctrl As New SDK.Label()
        ' As with Logo, the inherited member is set before skin and ID, so it refers to this
        ' control from the moment it exists.
        LabelSolneZaVersion = ctrl
        ' SkinID must be set before ApplyStyleSheetSkin. Set afterwards, it would have no effect
        ' for this request.
        ctrl.SkinID = "VersionInfoLabel"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ' No Text is set here, so the label renders empty unless a value is assigned at runtime.
        ' With view state on, an assigned value survives postbacks.
        ctrl.ID = "LabelSolneZaVersion"
        Return ctrl
    End Function

    ''' <summary>
    ''' Closes the first row and opens the second. Its single 70px cell spans both columns of the
    ''' logo row, so the header label gets the full table width.
    ''' </summary>
    Private Function __BuildControl__control5() As LiteralControl
        Return New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""left"" style=""height:70px;"" colspan=""2"">" & vbCrLf & "                    ")
    End Function

    ''' <summary>
    ''' The builder sets no Text, so the header label starts empty on every request until code
    ''' assigns a value.
    ''' </summary>
    Private Function __BuildControlLabelHeader() As SDK.Label
        Dim ctrl As New SDK.Label()
        LabelHeader = ctrl
        ' Uses the named skin "Label", the same skin as every field-name caption in the step
        ' panels, so the header and the captions share whatever that skin sets.
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelHeader"
        ' Text is written as markup, not escaped. Whoever assigns it must supply well-formed HTML
        ' and escape any literal "<" or "&".
        ctrl.HtmlEncode = False
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes two line breaks under the header, closes the header row, and opens a 45px row
    ''' spanning both columns for the message control.
    ''' </summary>
    Private Function __BuildControl__control6() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    <br /><br />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td style=""height:45px;"" colspan=""2"">" & vbCrLf & "                    ")
    End Function

    ''' <summary>
    ''' The message control sits between the header and the step area, so anything it shows appears
    ''' above whichever step panel is visible.
    ''' </summary>
    Private Function __BuildControlMessage1() As SDK.Message
        Dim ctrl As New SDK.Message()
        Message1 = ctrl
        ' No SkinID is set, so only the default skin for this message type applies, if the theme
        ' defines one.
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "Message1"
        Return ctrl
    End Function

    ''' <summary>
    ''' Every step panel renders inside the single cell this literal opens, so the 30px left padding
    ''' indents all of the steps alike relative to the header.
    ''' </summary>
    Private Function __BuildControl__control7() As LiteralControl
        ' This 30px-padded cell hosts MasterPanel. __BuildControl__control104 closes the cell and
        ' opens the button row.
        Return New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""Top"" style=""padding-left:30px;"" colspan=""2"">" & vbCrLf & "                    ")
    End Function

    Private Function __BuildControl__control8() As LiteralControl
        ' Holds only a line break and spaces. It adds no element, so its place among MasterPanel's
        ' children affects only the formatting of the emitted HTML; the same holds for the other
        ' whitespace literals between step panels.
        Return New LiteralControl(vbCrLf & "                        ")
    End Function

    Private Function __BuildControl__control9() As LiteralControl
        ' Opens a table that __BuildControl__control11 closes. Because both literals sit inside
        ' PanelIntro, hiding the panel removes the whole table.
        Return New LiteralControl(vbCrLf & "                            <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldValue"">")
    End Function

    ''' <summary>
    ''' Created inside PanelIntro. While the intro step is hidden, neither server-type button
    ''' renders, and so neither posts a value.
    ''' </summary>
    Private Function __BuildControlRadioButtonMasterServer() As SDK.RadioButton
        Dim ctrl As New SDK.RadioButton()
        RadioButtonMasterServer = ctrl
        ctrl.SkinID = "RadioButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadioButtonMasterServer"
        ctrl.Text = "The master server"
        ' The shared GroupName makes the two server-type buttons mutually exclusive in the
        ' browser. Renaming the group on only one of them lets both be checked.
        ctrl.GroupName = "ServerType"
        ' The master server is the default choice on the first request.
        ctrl.Checked = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Closes the master-server row and opens a second one-column row for the remote-server option.
    ''' No whitespace is written before the button, so it sits directly after the cell's opening
    ''' tag.
    ''' </summary>
    Private Function __BuildControl__control10() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldValue"">")
    End Function

    ''' <summary>
    ''' Second member of the ServerType group. It sets no Checked, so on the first request
    ''' RadioButtonMasterServer.Checked is True and this button's Checked is False.
    ''' </summary>
    Private Function __BuildControlRadioButtonRemoteServer() As SDK.RadioButton
        Dim ctrl As New SDK.RadioButton()
        RadioButtonRemoteServer = ctrl
        ctrl.SkinID = "RadioButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadioButtonRemoteServer"
        ctrl.Text = "A remote server"
        ctrl.GroupName = "ServerType"
        Return ctrl
    End Function

    ''' <summary>
    ''' Closes the remote-server row and the two-row intro table that __BuildControl__control9
    ''' opened.
    ''' </summary>
    Private Function __BuildControl__control11() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </table>" & vbCrLf & "                        ")
    End Function

    ''' <summary>
    ''' This is the only step panel that does not start hidden, so it is the step shown on the first
    ''' request.
    ''' </summary>
    Private Function __BuildControlPanelIntro() As SDK.Panel
        Dim ctrl As New SDK.Panel()
        PanelIntro = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelIntro"
        ' HorizontalAlign is set after the skin, so it overrides any alignment the default panel
        ' skin gives. Each step panel sets Left the same way.
        ctrl.HorizontalAlign = WebControls.HorizontalAlign.Left
        ' The order of AddParsedSubObject calls is the render order. The literals open and close
        ' table tags across siblings, so the sequence must stay intact.
        Dim parser As IParserAccessor = ctrl
        ' AddParsedSubObject is protected on Control, so on another control it can only be reached
        ' through the IParserAccessor interface. Each call appends the object to that control's
        ' Controls collection.
        parser.AddParsedSubObject(__BuildControl__control9())
        parser.AddParsedSubObject(__BuildControlRadioButtonMasterServer())
        parser.AddParsedSubObject(__BuildControl__control10())
        parser.AddParsedSubObject(__BuildControlRadioButtonRemoteServer())
        parser.AddParsedSubObject(__BuildControl__control11())
        Return ctrl
    End Function

    Private Function __BuildControl__control12() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        ")
    End Function

    ''' <summary>
    ''' Opens the licence table with two columns, FieldName for captions and FieldValue for inputs.
    ''' Its three rows pair the key, name and company labels with their boxes.
    ''' </summary>
    Private Function __BuildControl__control13() As LiteralControl
        Return New LiteralControl(vbCrLf & "                            <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">")
    End Function

    Private Function __BuildControlLabelLicenseKey() As SDK.Label
        Dim ctrl As New SDK.Label()
        LabelLicenseKey = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelLicenseKey"
        ' Text is set after ApplyStyleSheetSkin, so this caption wins over any Text the Label skin
        ' might carry. Every caption in this control follows the same order.
        ctrl.Text = "License Key:"
        Return ctrl
    End Function

    Private Function __BuildControl__control14() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                    <td class=""FieldValue"">")
    End Function

    ''' <summary>
    ''' Built inside PanelMasterLicInfo, which starts hidden, so the key box only renders once that
    ''' step is made visible.
    ''' </summary>
    Private Function __BuildControlTextBoxLicenseKey() As SDK.MaskedTextBox
        Dim ctrl As New SDK.MaskedTextBox()
        TextBoxLicenseKey = ctrl
        ctrl.SkinID = "MaskedTextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxLicenseKey"
        ' Five groups of five characters joined by four hyphens: 5 × 5 + 4 = 29 characters in the
        ' masked value.
        ctrl.Mask = "aaaaa-aaaaa-aaaaa-aaaaa-aaaaa"
        ' Width is set after the skin, so it overrides any width the MaskedTextBox skin gives. The
        ' same 300 pixels is used for the name and company boxes, so the three inputs line up in
        ' the FieldValue column.
        ctrl.Width = New WebControls.Unit(300.0, WebControls.UnitType.Pixel)
        ' Focusing the box selects its whole contents, so a pasted key replaces the old one
        ' instead of being inserted into it.
        ctrl.SelectionOnFocus = Telerik.Web.UI.SelectionOnFocus.SelectAll
        Return ctrl
    End Function

    Private Function __BuildControl__control15() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">")
    End Function

    Private Function __BuildControlLabelLicenseName() As SDK.Label
        Dim ctrl As New SDK.Label()
        LabelLicenseName = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelLicenseName"
        ctrl.Text = "Name:"
        Return ctrl
    End Function

    Private Function __BuildControl__control16() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                    <td class=""FieldValue"">")
    End Function

    ''' <summary>
    ''' Plain text box for the licence name. Unlike the key box it has no Mask, so its input is not
    ''' held to the key's five-group pattern.
    ''' </summary>
    Private Function __BuildControlTextBoxLicenseName() As SDK.TextBox
        Dim ctrl As New SDK.TextBox()
        TextBoxLicenseName = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxLicenseName"
        ctrl.Width = New WebControls.Unit(300.0, WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    Private Function __BuildControl__control17() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">")
    End Function

    Private Function __BuildControlLabelLicenseCompany() As SDK.Label
        Dim ctrl As New SDK.Label()
        LabelLicenseCompany = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelLicenseCompany"
        ctrl.Text = "Company:"
        Return ctrl
    End Function

    Private Function __BuildControl__control18() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                    <td class=""FieldValue"">")
    End Function

    ''' <summary>
    ''' Third licence input. Like the name box it has no mask and is fixed at 300 pixels wide.
    ''' </summary>
    Private Function __BuildControlTextBoxLicenseCompany() As SDK.TextBox
        Dim ctrl As New SDK.TextBox()
        TextBoxLicenseCompany = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxLicenseCompany"
        ctrl.Width = New WebControls.Unit(300.0, WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' Closes the company row and the licence table. Its trailing spaces only indent the HTML that
    ''' follows.
    ''' </summary>
    Private Function __BuildControl__control19() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </table>" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlPanelMasterLicInfo() As SDK.Panel
        Dim ctrl As New SDK.Panel()
        PanelMasterLicInfo = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelMasterLicInfo"
        ctrl.HorizontalAlign = WebControls.HorizontalAlign.Left
        ' Hidden on the first request. It is still created and keeps view state, so values typed
        ' on this step survive while other steps are shown.
        ctrl.Visible = False
        ' The panel gets thirteen children. Literals and controls alternate, a literal sits
        ' between any two controls, and the first and last children are the literals that open and
        ' close the table.
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control13())
        parser.AddParsedSubObject(__BuildControlLabelLicenseKey())
        parser.AddParsedSubObject(__BuildControl__control14())
        parser.AddParsedSubObject(__BuildControlTextBoxLicenseKey())
        parser.AddParsedSubObject(__BuildControl__control15())
        parser.AddParsedSubObject(__BuildControlLabelLicenseName())
        parser.AddParsedSubObject(__BuildControl__control16())
        parser.AddParsedSubObject(__BuildControlTextBoxLicenseName())
        parser.AddParsedSubObject(__BuildControl__control17())
        parser.AddParsedSubObject(__BuildControlLabelLicenseCompany())
        parser.AddParsedSubObject(__BuildControl__control18())
        parser.AddParsedSubObject(__BuildControlTextBoxLicenseCompany())
        parser.AddParsedSubObject(__BuildControl__control19())
        Return ctrl
    End Function

    Private Function __BuildControl__control20() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        ")
    End Function

    Private Function __BuildControl__control21() As LiteralControl
        ' Opens the database table. Unlike the other step tables, it stays open across both
        ' placeholders and is closed only by __BuildControl__control44.
        Return New LiteralControl(vbCrLf & "                            <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">")
    End Function

    ''' <summary>
    ''' Caption for the engine list in the first row of the database table.
    ''' </summary>
    Private Function __BuildControlLabelDBMS() As SDK.Label
        Dim ctrl As New SDK.Label()
        LabelDBMS = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelDBMS"
        ctrl.Text = "DBMS:"
        Return ctrl
    End Function

    Private Function __BuildControl__control22() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                    <td class=""FieldValue"">")
    End Function

    ''' <summary>
    ''' SQLite is the preselected engine. Code comparing SelectedValue must use "SqLite" and "MySql"
    ''' exactly as written here, not the display text.
    ''' </summary>
    Private Function __BuildControl__control24() As WebControls.ListItem
        Dim item As New WebControls.ListItem()
        ' A DropDownList allows only one selected item, and rendering fails with an exception if
        ' more are marked. Changing the preselected engine therefore means moving this flag, not
        ' adding a second one.
        item.Selected = True
        item.Value = "SqLite"
        item.Text = "SQLite"
        Return item
    End Function

    Private Function __BuildControl__control25() As WebControls.ListItem
        Dim item As New WebControls.ListItem()
        ' No Selected flag is set, so MySQL becomes the selection only when the user picks it or
        ' code selects the value "MySql".
        item.Value = "MySql"
        item.Text = "MySQL"
        Return item
    End Function

    ''' <summary>
    ''' Items are added in this order, so SQLite is index 0 and MySQL is index 1.
    ''' </summary>
    Private Sub __BuildControl__control23(items As WebControls.ListItemCollection)
        ' A posted value is matched against these Value strings. For example, a post carrying
        ' "MySql" selects index 1, and one carrying "SqLite" selects index 0.
        items.Add(__BuildControl__control24())
        items.Add(__BuildControl__control25())
    End Sub

    ''' <summary>
    ''' The engine selector's skin, ID and AutoPostBack are set first, and its two items are added
    ''' last.
    ''' </summary>
    Private Function __BuildControlDropDownListDBMS() As SDK.DropDownList
        Dim ctrl As New SDK.DropDownList()
        DropDownListDBMS = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListDBMS"
        ' Changing the engine posts the page back at once. Any field not kept in view state is
        ' rebuilt on that round trip.
        ctrl.AutoPostBack = True
        ' Passes this list's own Items collection, so the two ListItems belong to this list alone.
        __BuildControl__control23(ctrl.Items)
        Return ctrl
    End Function

    Private Function __BuildControl__control26() As LiteralControl
        ' Closes only the DBMS row and leaves the table open. The rows inside the two placeholders
        ' then become rows of the same table.
        Return New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                ")
    End Function

    Private Function __BuildControl__control27() As LiteralControl
        ' Opens the Server row. It is the first of five server rows (Server, User, Password,
        ' Database and Additional Parameters), each a FieldName cell followed by a FieldValue
        ' cell.
        Return New LiteralControl(vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td class=""FieldName"">")
    End Function

    Private Function __BuildControlLabelDatabaseServer() As SDK.Label
        Dim ctrl As New SDK.Label()
        LabelDatabaseServer = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelDatabaseServer"
        ctrl.Text = "Server:"
        Return ctrl
    End Function

    Private Function __BuildControl__control28() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                        <td class=""FieldValue"">")
    End Function

    ''' <summary>
    ''' No Width is set here, unlike the licence boxes, so the server-connection boxes take their
    ''' width from the TextBox skin or the browser.
    ''' </summary>
    Private Function __BuildControlTextBoxDatabaseServer() As SDK.TextBox
        Dim ctrl As New SDK.TextBox()
        TextBoxDatabaseServer = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxDatabaseServer"
        Return ctrl
    End Function

    Private Function __BuildControl__control29() As LiteralControl
        ' Closes the Server row and opens the User row. The same close-and-open pattern repeats
        ' between each pair of database rows.
        Return New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td class=""FieldName"">")
    End Function

    Private Function __BuildControlLabelDatabaseServerUser() As SDK.Label
        Dim ctrl As New SDK.Label()
        LabelDatabaseServerUser = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelDatabaseServerUser"
        ctrl.Text = "User:"
        Return ctrl
    End Function

    Private Function __BuildControl__control30() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                        <td class=""FieldValue"">")
    End Function

    Private Function __BuildControlTextBoxDatabaseServerUser() As SDK.TextBox
        Dim ctrl As New SDK.TextBox()
        TextBoxDatabaseServerUser = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxDatabaseServerUser"
        Return ctrl
    End Function

    Private Function __BuildControl__control31() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td class=""FieldName"">")
    End Function

    Private Function __BuildControlLabelDatabaseServerPassword() As SDK.Label
        Dim ctrl As New SDK.Label()
        LabelDatabaseServerPassword = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelDatabaseServerPassword"
        ctrl.Text = "Password:"
        Return ctrl
    End Function

    Private Function __BuildControl__control32() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                        <td class=""FieldValue"">")
    End Function

    ''' <summary>
    ''' Built like the other server boxes but switched to password mode below, which changes both
    ''' how it renders and what it keeps across postbacks.
    ''' </summary>
    Private Function __BuildControlTextBoxDatabaseServerPassword() As SDK.TextBox
        Dim ctrl As New SDK.TextBox()
        TextBoxDatabaseServerPassword = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxDatabaseServerPassword"
        ' In password mode the browser masks the input and ASP.NET does not write the value back
        ' into the page. After any postback, such as the DBMS list posting back, this field comes
        ' back empty.
        ctrl.TextMode = WebControls.TextBoxMode.Password
        Return ctrl
    End Function

    Private Function __BuildControl__control33() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td class=""FieldName"">")
    End Function

    Private Function __BuildControlLabelDatabaseName() As SDK.Label
        Dim ctrl As New SDK.Label()
        LabelDatabaseName = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelDatabaseName"
        ctrl.Text = "Database:"
        Return ctrl
    End Function

    Private Function __BuildControl__control34() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                        <td class=""FieldValue"">")
    End Function

    Private Function __BuildControlTextBoxDatabaseName() As SDK.TextBox
        Dim ctrl As New SDK.TextBox()
        TextBoxDatabaseName = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxDatabaseName"
        Return ctrl
    End Function

    Private Function __BuildControl__control35() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td class=""FieldName"">")
    End Function

    Private Function __BuildControlLabelDatabaseServerAdditionalParameters() As SDK.Label
        Dim ctrl As New SDK.Label()
        LabelDatabaseServerAdditionalParameters = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelDatabaseServerAdditionalParameters"
        ' Same caption text as LabelDatabaseFileAdditionalParameters. The two labels differ only
        ' in ID and in the placeholder that holds them, so code must read the matching box for the
        ' selected engine.
        ctrl.Text = "Additional Parameters:"
        Return ctrl
    End Function

    Private Function __BuildControl__control36() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                        <td class=""FieldValue"">")
    End Function

    Private Function __BuildControlTextBoxDatabaseServerAdditionalParameters() As SDK.TextBox
        Dim ctrl As New SDK.TextBox()
        TextBoxDatabaseServerAdditionalParameters = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxDatabaseServerAdditionalParameters"
        Return ctrl
    End Function

    Private Function __BuildControl__control37() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                ")
    End Function

    ''' <summary>
    ''' A PlaceHolder writes no tag of its own, so its literal rows join the surrounding table
    ''' directly. Hiding it removes those rows as a block without breaking the table. It has no
    ''' skin, so no ApplyStyleSheetSkin call is made.
    ''' </summary>
    Private Function __BuildControlPlaceHolderDatabaseServer() As SDK.PlaceHolder
        ' Only the ID is set before the children are added. No skin call and no visibility change
        ' are made here.
        Dim ctrl As New SDK.PlaceHolder()
        PlaceHolderDatabaseServer = ctrl
        ctrl.ID = "PlaceHolderDatabaseServer"
        Dim parser As IParserAccessor = ctrl
        ' Twenty-one children: five captions, five boxes and eleven literals (5 + 5 + 11 = 21).
        ' __BuildControl__control27 opens the first row and __BuildControl__control37 closes the
        ' last.
        parser.AddParsedSubObject(__BuildControl__control27())
        parser.AddParsedSubObject(__BuildControlLabelDatabaseServer())
        parser.AddParsedSubObject(__BuildControl__control28())
        parser.AddParsedSubObject(__BuildControlTextBoxDatabaseServer())
        parser.AddParsedSubObject(__BuildControl__control29())
        parser.AddParsedSubObject(__BuildControlLabelDatabaseServerUser())
        parser.AddParsedSubObject(__BuildControl__control30())
        parser.AddParsedSubObject(__BuildControlTextBoxDatabaseServerUser())
        parser.AddParsedSubObject(__BuildControl__control31())
        parser.AddParsedSubObject(__BuildControlLabelDatabaseServerPassword())
        parser.AddParsedSubObject(__BuildControl__control32())
        parser.AddParsedSubObject(__BuildControlTextBoxDatabaseServerPassword())
        parser.AddParsedSubObject(__BuildControl__control33())
        parser.AddParsedSubObject(__BuildControlLabelDatabaseName())
        parser.AddParsedSubObject(__BuildControl__control34())
        parser.AddParsedSubObject(__BuildControlTextBoxDatabaseName())
        parser.AddParsedSubObject(__BuildControl__control35())
        parser.AddParsedSubObject(__BuildControlLabelDatabaseServerAdditionalParameters())
        parser.AddParsedSubObject(__BuildControl__control36())
        parser.AddParsedSubObject(__BuildControlTextBoxDatabaseServerAdditionalParameters())
        parser.AddParsedSubObject(__BuildControl__control37())
        Return ctrl
    End Function

    Private Function __BuildControl__control38() As LiteralControl
        ' Whitespace between the two placeholders. It sits inside the table but outside any row.
        Return New LiteralControl(vbCrLf & "                                ")
    End Function

    Private Function __BuildControl__control39() As LiteralControl
        ' Opens the Database File row. This placeholder's two rows follow the server rows in the
        ' same table.
        Return New LiteralControl(vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td class=""FieldName"">")
    End Function

    Private Function __BuildControlLabelDatabaseFile() As SDK.Label
        Dim ctrl As New SDK.Label()
        LabelDatabaseFile = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelDatabaseFile"
        ctrl.Text = "Database File:"
        Return ctrl
    End Function

    Private Function __BuildControl__control40() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                        <td class=""FieldValue"">")
    End Function

    ''' <summary>
    ''' Box for the database file. It sets no width, like the server-connection boxes.
    ''' </summary>
    Private Function __BuildControlTextBoxDatabaseFile() As SDK.TextBox
        Dim ctrl As New SDK.TextBox()
        TextBoxDatabaseFile = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxDatabaseFile"
        Return ctrl
    End Function

    Private Function __BuildControl__control41() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td class=""FieldName"">")
    End Function

    Private Function __BuildControlLabelDatabaseFileAdditionalParameters() As SDK.Label
        Dim ctrl As New SDK.Label()
        LabelDatabaseFileAdditionalParameters = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelDatabaseFileAdditionalParameters"
        ctrl.Text = "Additional Parameters:"
        Return ctrl
    End Function

    Private Function __BuildControl__control42() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                        <td class=""FieldValue"">")
    End Function

    Private Function __BuildControlTextBoxDatabaseFileAdditionalParameters() As SDK.TextBox
        Dim ctrl As New SDK.TextBox()
        TextBoxDatabaseFileAdditionalParameters = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxDatabaseFileAdditionalParameters"
        Return ctrl
    End Function

    Private Function __BuildControl__control43() As LiteralControl
        ' Closes the last file row but not the table. __BuildControl__control44, added after this
        ' placeholder, closes the table.
        Return New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                ")
    End Function

    ''' <summary>
    ''' Neither placeholder is hidden here. Both the server rows and the file rows render unless one
    ''' of them is hidden at runtime.
    ''' </summary>
    Private Function __BuildControlPlaceHolderDatabaseFile() As SDK.PlaceHolder
        Dim ctrl As New SDK.PlaceHolder()
        PlaceHolderDatabaseFile = ctrl
        ctrl.ID = "PlaceHolderDatabaseFile"
        Dim parser As IParserAccessor = ctrl
        ' Nine children: two captions, two boxes and five literals (2 + 2 + 5 = 9).
        parser.AddParsedSubObject(__BuildControl__control39())
        parser.AddParsedSubObject(__BuildControlLabelDatabaseFile())
        parser.AddParsedSubObject(__BuildControl__control40())
        parser.AddParsedSubObject(__BuildControlTextBoxDatabaseFile())
        parser.AddParsedSubObject(__BuildControl__control41())
        parser.AddParsedSubObject(__BuildControlLabelDatabaseFileAdditionalParameters())
        parser.AddParsedSubObject(__BuildControl__control42())
        parser.AddParsedSubObject(__BuildControlTextBoxDatabaseFileAdditionalParameters())
        parser.AddParsedSubObject(__BuildControl__control43())
        Return ctrl
    End Function

    Private Function __BuildControl__control44() As LiteralControl
        ' Closes the table that __BuildControl__control21 opened. With both placeholders visible
        ' it holds eight rows: DBMS, five server rows and two file rows.
        Return New LiteralControl(vbCrLf & "                            </table>" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlPanelDBConnection() As SDK.Panel
        Dim ctrl As New SDK.Panel()
        PanelDBConnection = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelDBConnection"
        ctrl.HorizontalAlign = WebControls.HorizontalAlign.Left
        ' Hidden on the first request, like every later step panel.
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        ' The order is DBMS row, server placeholder, whitespace, file placeholder, then the table
        ' close. Moving a placeholder after __BuildControl__control44 would put its rows outside
        ' the table.
        parser.AddParsedSubObject(__BuildControl__control21())
        parser.AddParsedSubObject(__BuildControlLabelDBMS())
        parser.AddParsedSubObject(__BuildControl__control22())
        parser.AddParsedSubObject(__BuildControlDropDownListDBMS())
        parser.AddParsedSubObject(__BuildControl__control26())
        parser.AddParsedSubObject(__BuildControlPlaceHolderDatabaseServer())
        parser.AddParsedSubObject(__BuildControl__control38())
        parser.AddParsedSubObject(__BuildControlPlaceHolderDatabaseFile())
        parser.AddParsedSubObject(__BuildControl__control44())
        Return ctrl
    End Function

    Private Function __BuildControl__control45() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        ")
    End Function

    Private Function __BuildControl__control46() As LiteralControl
        ' Opens the server-details table. Its literals put line breaks and indentation around each
        ' control, which changes only the HTML source, not the layout.
        Return New LiteralControl(vbCrLf & "                            <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">" & vbCrLf & "                                        ")
    End Function

    ''' <summary>
    ''' Caption for the primary IP list. Its view-state setting is covered in the body.
    ''' </summary>
    Private Function __BuildControlLabelMonitorIp() As SDK.Label
        Dim ctrl As New SDK.Label()
        LabelMonitorIp = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelMonitorIp"
        ctrl.Text = "Primary IP:"
        ' The text is fixed in this builder and set again on every request. If the text is changed
        ' at runtime, the change is lost on the next postback because view state is off.
        ctrl.EnableViewState = False
        Return ctrl
    End Function

    Private Function __BuildControl__control47() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""FieldValue"">" & vbCrLf & "                                        ")
    End Function

    ''' <summary>
    ''' Sets no SkinID and adds no items, unlike DropDownListDBMS. The list renders empty until it
    ''' is filled at runtime, and SelectedValue is an empty string while it has no items.
    ''' </summary>
    Private Function __BuildControlDropDownListPrimaryIp() As SDK.DropDownList
        ' No items are added here. Items added at runtime after view-state tracking begins are
        ' saved in view state, so with view state on they come back on postbacks without being
        ' added again.
        Dim ctrl As New SDK.DropDownList()
        DropDownListPrimaryIp = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListPrimaryIp"
        ' Tooltip text is set after the skin, so the skin cannot replace it.
        ctrl.ToolTip = "The server's primary IP. This IP must be configured in the server's network settings."
        Return ctrl
    End Function

    Private Function __BuildControl__control48() As LiteralControl
        ' Closes the primary IP row and opens the firewall IP row, which keeps the same FieldName
        ' and FieldValue cell pair.
        Return New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">" & vbCrLf & "                                        ")
    End Function

    Private Function __BuildControlLabelFirewallIp() As SDK.Label
        Dim ctrl As New SDK.Label()
        LabelFirewallIp = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelFirewallIp"
        ' The order of EnableViewState and Text makes no difference here. Both are set in
        ' FrameworkInitialize, before view-state tracking starts, so neither value is written into
        ' view state.
        ctrl.EnableViewState = False
        ctrl.Text = "Router/Hardware Firewall IP:"
        Return ctrl
    End Function

    Private Function __BuildControl__control49() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""FieldValue"">" & vbCrLf & "                                        ")
    End Function

    ''' <summary>
    ''' Sets no width. Its tooltip asks for a blank value when there is no hardware firewall, so an
    ''' empty Text is an expected input, not only a missing one.
    ''' </summary>
    Private Function __BuildControlTextBoxFirewallIp() As SDK.TextBox
        Dim ctrl As New SDK.TextBox()
        TextBoxFirewallIp = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxFirewallIp"
        ctrl.ToolTip = "If this server is behind a hardware firewall enter the external IP. Leave blank if there is no hardware firewall configured."
        Return ctrl
    End Function

    Private Function __BuildControl__control50() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">" & vbCrLf & "                                        ")
    End Function

    Private Function __BuildControlLabelStandardPort() As SDK.Label
        Dim ctrl As New SDK.Label()
        LabelStandardPort = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelStandardPort"
        ctrl.EnableViewState = False
        ctrl.Text = "Standard Port:"
        Return ctrl
    End Function

    Private Function __BuildControl__control51() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""FieldValue"">" & vbCrLf & "                                        ")
    End Function

    ''' <summary>
    ''' The NumericTextBoxUInt skin is shared with the secure port box, so both port inputs take the
    ''' same numeric settings from the theme.
    ''' </summary>
    Private Function __BuildControlNumericTextBoxStandardPort() As SDK.NumericTextBox
        Dim ctrl As New SDK.NumericTextBox()
        NumericTextBoxStandardPort = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxStandardPort"
        ctrl.ToolTip = "The port used by the SolneZa monitor for standard connections. This port is used for http uploads and downloads."
        Return ctrl
    End Function

    Private Function __BuildControl__control52() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">" & vbCrLf & "                                        ")
    End Function

    Private Function __BuildControlLabelSecurePort() As SDK.Label
        Dim ctrl As New SDK.Label()
        LabelSecurePort = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelSecurePort"
        ctrl.Text = "Secure Port:"
        ctrl.EnableViewState = False
        Return ctrl
    End Function

    Private Function __BuildControl__control53() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""FieldValue"">" & vbCrLf & "                                        ")
    End Function

    ''' <summary>
    ''' Second port input. It shares the skin of the standard port box, so a theme change to
    ''' NumericTextBoxUInt affects both ports.
    ''' </summary>
    Private Function __BuildControlNumericTextBoxSecurePort() As SDK.NumericTextBox
        Dim ctrl As New SDK.NumericTextBox()
        NumericTextBoxSecurePort = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxSecurePort"
        ctrl.ToolTip = "The port used by the SolneZa monitor for secure connections."
        Return ctrl
    End Function

    Private Function __BuildControl__control54() As LiteralControl
        ' Closes the secure port row. The next child is a server-side HtmlTableRow that writes its
        ' own tr, so no row is opened here.
        Return New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                ")
    End Function

    Private Function __BuildControl__control57() As LiteralControl
        ' The name cell of the firewall row holds only whitespace. It renders as an empty first
        ' column, which keeps the checkbox under the input column.
        Return New LiteralControl(vbCrLf & "                                    ")
    End Function

    ''' <summary>
    ''' The cell is built as a server control, so its class is set as a raw attribute string. The
    ''' value is written to the td exactly as given.
    ''' </summary>
    Private Function __BuildControl__control56() As HtmlControls.HtmlTableCell
        ' HtmlTableCell("td") sets the tag name. Using the FieldName and FieldValue classes of the
        ' literal cells keeps server rows styled like the rest of the table.
        Dim cell As New HtmlControls.HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control57())
        Return cell
    End Function

    Private Function __BuildControl__control59() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                        ")
    End Function

    ''' <summary>
    ''' No AutoPostBack is set, so a change to this box reaches the server only with the next
    ''' postback of the form.
    ''' </summary>
    Private Function __BuildControlCheckBoxWindowsFirewallSupport() As SDK.CheckBox
        Dim ctrl As New SDK.CheckBox()
        CheckBoxWindowsFirewallSupport = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxWindowsFirewallSupport"
        ctrl.Text = "Enable support for Windows Firewall"
        ctrl.ToolTip = "If enabled, required ports will be opened in Windows Firewall automatically."
        Return ctrl
    End Function

    Private Function __BuildControl__control60() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                    ")
    End Function

    ''' <summary>
    ''' Value cell of the firewall row. Whitespace literals surround the checkbox, as in the literal
    ''' rows.
    ''' </summary>
    Private Function __BuildControl__control58() As HtmlControls.HtmlTableCell
        Dim cell As New HtmlControls.HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control59())
        parser.AddParsedSubObject(__BuildControlCheckBoxWindowsFirewallSupport())
        parser.AddParsedSubObject(__BuildControl__control60())
        Return cell
    End Function

    ''' <summary>
    ''' Cells are added in render order: the name cell first, then the value cell.
    ''' </summary>
    Private Sub __BuildControl__control55(cells As HtmlControls.HtmlTableCellCollection)
        ' Two cells are added, name then value, matching the two-column layout of the literal rows
        ' around this row.
        cells.Add(__BuildControl__control56())
        cells.Add(__BuildControl__control58())
    End Sub

    ''' <summary>
    ''' A server-side row can be hidden as a unit. The plain literal rows around it cannot be
    ''' addressed individually. This row starts visible.
    ''' </summary>
    Private Function __BuildControlTRWindowsFirewall() As HtmlControls.HtmlTableRow
        ' HtmlTableRow renders its own tr tag. The literals on either side must end and start rows
        ' exactly at its boundaries, as __BuildControl__control54 and __BuildControl__control61
        ' do.
        Dim row As New HtmlControls.HtmlTableRow()
        TRWindowsFirewall = row
        row.ID = "TRWindowsFirewall"
        __BuildControl__control55(row.Cells)
        Return row
    End Function

    ''' <summary>
    ''' Opens a whole row with an empty FieldName cell and opens the value cell for the uPnP
    ''' checkbox. __BuildControl__control62 closes both.
    ''' </summary>
    Private Function __BuildControl__control61() As LiteralControl
        ' The uPnP row is plain markup. It always renders while PanelServerDetails is visible.
        Return New LiteralControl(vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">" & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""FieldValue"">" & vbCrLf & "                                        ")
    End Function

    Private Function __BuildControlCheckBoxuPnPRouterSupport() As SDK.CheckBox
        Dim ctrl As New SDK.CheckBox()
        CheckBoxuPnPRouterSupport = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxuPnPRouterSupport"
        ctrl.Text = "Enable support for uPnP port forwarding"
        ' The tooltip string contains HTML tags, a line break and a red span, and is assigned to
        ' ToolTip exactly as written.
        ctrl.ToolTip = "If enabled, required ports will be forward in the router/firewall automatically.<br/><span style='color:red;'>Only enable if the server is behind a router or hardware firewall with uPnP enabled. </span>"
        Return ctrl
    End Function

    Private Function __BuildControl__control62() As LiteralControl
        ' Closes the uPnP row before the server-side TRUseCustomCert row adds its own tr.
        Return New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                ")
    End Function

    Private Function __BuildControl__control65() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                    ")
    End Function

    ''' <summary>
    ''' Empty name cell for the certificate-checkbox row, built the same way as the firewall row's
    ''' name cell.
    ''' </summary>
    Private Function __BuildControl__control64() As HtmlControls.HtmlTableCell
        Dim cell As New HtmlControls.HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control65())
        Return cell
    End Function

    Private Function __BuildControl__control67() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                        ")
    End Function

    ''' <summary>
    ''' Lives in TRUseCustomCert, so while that row is hidden this checkbox neither renders nor
    ''' posts.
    ''' </summary>
    Private Function __BuildControlCheckBoxCustomCertificate() As SDK.CheckBox
        Dim ctrl As New SDK.CheckBox()
        CheckBoxCustomCertificate = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxCustomCertificate"
        ctrl.Text = "Use custom server certificate"
        ' Ticking or clearing the box posts back at once, before Next is pressed.
        ctrl.AutoPostBack = True
        Return ctrl
    End Function

    Private Function __BuildControl__control68() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                    ")
    End Function

    ''' <summary>
    ''' Value cell that holds the custom-certificate checkbox between two whitespace literals.
    ''' </summary>
    Private Function __BuildControl__control66() As HtmlControls.HtmlTableCell
        Dim cell As New HtmlControls.HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control67())
        parser.AddParsedSubObject(__BuildControlCheckBoxCustomCertificate())
        parser.AddParsedSubObject(__BuildControl__control68())
        Return cell
    End Function

    Private Sub __BuildControl__control63(cells As HtmlControls.HtmlTableCellCollection)
        cells.Add(__BuildControl__control64())
        cells.Add(__BuildControl__control66())
    End Sub

    ''' <summary>
    ''' Holds the certificate checkbox. It sits between the uPnP row and TRCustomCert, which holds
    ''' the certificate list.
    ''' </summary>
    Private Function __BuildControlTRUseCustomCert() As HtmlControls.HtmlTableRow
        Dim row As New HtmlControls.HtmlTableRow()
        TRUseCustomCert = row
        row.ID = "TRUseCustomCert"
        ' Starts hidden, so the certificate checkbox is not rendered until this row is made
        ' visible at runtime. While hidden, the checkbox keeps its last view-state value.
        row.Visible = False
        __BuildControl__control63(row.Cells)
        Return row
    End Function

    Private Function __BuildControl__control69() As LiteralControl
        ' Whitespace between the two server-side certificate rows. It sits inside the table but
        ' outside any row.
        Return New LiteralControl(vbCrLf & "                                ")
    End Function

    Private Function __BuildControl__control72() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                        ")
    End Function

    ''' <summary>
    ''' Caption for the certificate list. Like the IP and port captions, it has view state off.
    ''' </summary>
    Private Function __BuildControlLabelCustomCertificate() As SDK.Label
        Dim ctrl As New SDK.Label()
        LabelCustomCertificate = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCustomCertificate"
        ctrl.Text = "Certificate:"
        ctrl.EnableViewState = False
        Return ctrl
    End Function

    Private Function __BuildControl__control73() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                    ")
    End Function

    Private Function __BuildControl__control71() As HtmlControls.HtmlTableCell
        Dim cell As New HtmlControls.HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control72())
        parser.AddParsedSubObject(__BuildControlLabelCustomCertificate())
        parser.AddParsedSubObject(__BuildControl__control73())
        Return cell
    End Function

    ''' <summary>
    ''' No items are added, as with DropDownListPrimaryIp, but this list uses the named DropDownList
    ''' skin.
    ''' </summary>
    Private Function __BuildControlDropDownListCertificates() As SDK.DropDownList
        Dim ctrl As New SDK.DropDownList()
        DropDownListCertificates = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListCertificates"
        Return ctrl
    End Function

    ''' <summary>
    ''' Unlike the other value cells, this one has no whitespace literals, so the list's tag sits
    ''' directly inside the td.
    ''' </summary>
    Private Function __BuildControl__control74() As HtmlControls.HtmlTableCell
        Dim cell As New HtmlControls.HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControlDropDownListCertificates())
        Return cell
    End Function

    Private Sub __BuildControl__control70(cells As HtmlControls.HtmlTableCellCollection)
        cells.Add(__BuildControl__control71())
        cells.Add(__BuildControl__control74())
    End Sub

    ''' <summary>
    ''' Holds the certificate caption and list. It comes after TRUseCustomCert, so the checkbox row
    ''' renders above the list when both are shown.
    ''' </summary>
    Private Function __BuildControlTRCustomCert() As HtmlControls.HtmlTableRow
        Dim row As New HtmlControls.HtmlTableRow()
        TRCustomCert = row
        row.ID = "TRCustomCert"
        ' Starts hidden, and the certificate list inside it has no items until they are filled at
        ' runtime.
        row.Visible = False
        __BuildControl__control70(row.Cells)
        Return row
    End Function

    Private Function __BuildControl__control75() As LiteralControl
        ' Closes the server-details table. On the first request it shows six rows (IP, firewall
        ' IP, two ports, Windows Firewall, uPnP), because the two certificate rows start hidden;
        ' with them shown it has 6 + 2 = 8.
        Return New LiteralControl(vbCrLf & "                            </table>" & vbCrLf & "                        ")
    End Function

    ''' <summary>
    ''' The server details step: IP, firewall IP, the two ports, and the firewall, uPnP and
    ''' certificate options. It is hidden on the first request.
    ''' </summary>
    Private Function __BuildControlPanelServerDetails() As SDK.Panel
        Dim ctrl As New SDK.Panel()
        PanelServerDetails = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelServerDetails"
        ctrl.HorizontalAlign = WebControls.HorizontalAlign.Left
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        ' Twenty-five children in render order. TRWindowsFirewall, TRUseCustomCert and
        ' TRCustomCert are each a single child, so any of them can be hidden without touching the
        ' literal rows around them.
        parser.AddParsedSubObject(__BuildControl__control46())
        parser.AddParsedSubObject(__BuildControlLabelMonitorIp())
        parser.AddParsedSubObject(__BuildControl__control47())
        parser.AddParsedSubObject(__BuildControlDropDownListPrimaryIp())
        parser.AddParsedSubObject(__BuildControl__control48())
        parser.AddParsedSubObject(__BuildControlLabelFirewallIp())
        parser.AddParsedSubObject(__BuildControl__control49())
        parser.AddParsedSubObject(__BuildControlTextBoxFirewallIp())
        parser.AddParsedSubObject(__BuildControl__control50())
        parser.AddParsedSubObject(__BuildControlLabelStandardPort())
        parser.AddParsedSubObject(__BuildControl__control51())
        parser.AddParsedSubObject(__BuildControlNumericTextBoxStandardPort())
        parser.AddParsedSubObject(__BuildControl__control52())
        parser.AddParsedSubObject(__BuildControlLabelSecurePort())
        parser.AddParsedSubObject(__BuildControl__control53())
        parser.AddParsedSubObject(__BuildControlNumericTextBoxSecurePort())
        parser.AddParsedSubObject(__BuildControl__control54())
        parser.AddParsedSubObject(__BuildControlTRWindowsFirewall())
        parser.AddParsedSubObject(__BuildControl__control61())
        parser.AddParsedSubObject(__BuildControlCheckBoxuPnPRouterSupport())
        parser.AddParsedSubObject(__BuildControl__control62())
        parser.AddParsedSubObject(__BuildControlTRUseCustomCert())
        parser.AddParsedSubObject(__BuildControl__control69())
        parser.AddParsedSubObject(__BuildControlTRCustomCert())
        parser.AddParsedSubObject(__BuildControl__control75())
        Return ctrl
    End Function

    Private Function __BuildControl__control76() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        ")
    End Function

    Private Function __BuildControl__control77() As LiteralControl
        ' Opens the finish table. It has one column and two rows, one for each restart option.
        Return New LiteralControl(vbCrLf & "                            <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td>")
    End Function

    ''' <summary>
    ''' Lives in PanelFinish, which starts hidden, so the restart choice posts only once the finish
    ''' step is shown.
    ''' </summary>
    Private Function __BuildControlRadioButtonRestartMonitor() As SDK.RadioButton
        Dim ctrl As New SDK.RadioButton()
        RadioButtonRestartMonitor = ctrl
        ctrl.SkinID = "RadioButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadioButtonRestartMonitor"
        ctrl.Text = "Restart the monitor (recommended)"
        ' The "Restart" group is separate from "ServerType", so the restart choice does not clear
        ' the server-type choice. Restart is the default.
        ctrl.GroupName = "Restart"
        ctrl.Checked = True
        Return ctrl
    End Function

    Private Function __BuildControl__control78() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td>")
    End Function

    ''' <summary>
    ''' Second member of the Restart group. It sets no Checked, so on the first request it is False
    ''' while RadioButtonRestartMonitor is True.
    ''' </summary>
    Private Function __BuildControlRadioButtonDontRestartMonitor() As SDK.RadioButton
        Dim ctrl As New SDK.RadioButton()
        RadioButtonDontRestartMonitor = ctrl
        ctrl.SkinID = "RadioButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadioButtonDontRestartMonitor"
        ctrl.Text = "Don't restart the monitor"
        ctrl.GroupName = "Restart"
        Return ctrl
    End Function

    Private Function __BuildControl__control79() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </table>" & vbCrLf & "                        ")
    End Function

    ''' <summary>
    ''' Finish step. Its two radio buttons form the Restart group, exactly one of which is checked
    ''' at the start.
    ''' </summary>
    Private Function __BuildControlPanelFinish() As SDK.Panel
        Dim ctrl As New SDK.Panel()
        PanelFinish = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelFinish"
        ctrl.HorizontalAlign = WebControls.HorizontalAlign.Left
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        ' Five children: the table-opening literal, the restart button, the row break literal, the
        ' don't-restart button, and the table-closing literal.
        parser.AddParsedSubObject(__BuildControl__control77())
        parser.AddParsedSubObject(__BuildControlRadioButtonRestartMonitor())
        parser.AddParsedSubObject(__BuildControl__control78())
        parser.AddParsedSubObject(__BuildControlRadioButtonDontRestartMonitor())
        parser.AddParsedSubObject(__BuildControl__control79())
        Return ctrl
    End Function

    Private Function __BuildControl__control80() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        ")
    End Function

    Private Function __BuildControl__control81() As LiteralControl
        ' Opens the remote-config table. Its first row has a single cell spanning both columns for
        ' the instructions, and the second pairs a caption with the file input.
        Return New LiteralControl(vbCrLf & "                            <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldValue"" colspan=""2"">")
    End Function

    ''' <summary>
    ''' The builder sets no Text, so the instructions label renders empty until text is assigned at
    ''' runtime.
    ''' </summary>
    Private Function __BuildControlLabelConfigFileInstructions() As SDK.Label
        Dim ctrl As New SDK.Label()
        LabelConfigFileInstructions = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelConfigFileInstructions"
        ' Instructions are written as markup, not escaped. Any text assigned must already be
        ' well-formed HTML.
        ctrl.HtmlEncode = False
        Return ctrl
    End Function

    Private Function __BuildControl__control82() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">")
    End Function

    Private Function __BuildControlLabelConfigFile() As SDK.Label
        Dim ctrl As New SDK.Label()
        LabelConfigFile = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelConfigFile"
        ctrl.Text = "Config File:"
        Return ctrl
    End Function

    Private Function __BuildControl__control83() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                                    <td class=""FieldValue"">")
    End Function

    ''' <summary>
    ''' Browsers do not refill a file input after a postback. The uploaded file must be read on the
    ''' same request that carries it, or it has to be chosen again.
    ''' </summary>
    Private Function __BuildControlFileUploadConfigFile() As WebControls.FileUpload
        ' A plain WebControls.FileUpload rather than an SDK control, so only standard FileUpload
        ' behaviour applies.
        Dim ctrl As New WebControls.FileUpload()
        FileUploadConfigFile = ctrl
        ' Sets no SkinID, so only the theme's default FileUpload skin applies.
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "FileUploadConfigFile"
        ' The form must use multipart/form-data for the file to be sent. FileUpload sets that
        ' encoding during its own PreRender, which runs only while the control is visible, so a
        ' hidden PanelRemoteConfig also leaves the form's encoding unchanged.
        Return ctrl
    End Function

    Private Function __BuildControl__control84() As LiteralControl
        ' Closes the file row and the remote-config table.
        Return New LiteralControl("</td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </table>" & vbCrLf & "                        ")
    End Function

    ''' <summary>
    ''' Remote configuration step. It holds the instructions label and the config file input.
    ''' </summary>
    Private Function __BuildControlPanelRemoteConfig() As SDK.Panel
        Dim ctrl As New SDK.Panel()
        PanelRemoteConfig = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelRemoteConfig"
        ctrl.HorizontalAlign = WebControls.HorizontalAlign.Left
        ' While this panel is hidden the file input is not rendered at all, so no file can be
        ' posted until this step is shown.
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control81())
        parser.AddParsedSubObject(__BuildControlLabelConfigFileInstructions())
        parser.AddParsedSubObject(__BuildControl__control82())
        parser.AddParsedSubObject(__BuildControlLabelConfigFile())
        parser.AddParsedSubObject(__BuildControl__control83())
        parser.AddParsedSubObject(__BuildControlFileUploadConfigFile())
        parser.AddParsedSubObject(__BuildControl__control84())
        Return ctrl
    End Function

    Private Function __BuildControl__control85() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        ")
    End Function

    Private Function __BuildControl__control86() As LiteralControl
        ' Opens the overrides table. Its first row pairs a caption with a text box, and every
        ' later row holds one checkbox in the value column.
        Return New LiteralControl(vbCrLf & "                            <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">" & vbCrLf & "                                        ")
    End Function

    Private Function __BuildControlLabelRestrictedFiles() As SDK.Label
        Dim ctrl As New SDK.Label()
        LabelRestrictedFiles = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelRestrictedFiles"
        ' View state is off for this caption, like the other fixed captions in the server-details
        ' and overrides steps.
        ctrl.EnableViewState = False
        ctrl.Text = "Restricted Files:"
        Return ctrl
    End Function

    Private Function __BuildControl__control87() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""FieldValue"">" & vbCrLf & "                                        ")
    End Function

    Private Function __BuildControlTextBoxRestrictedFiles() As SDK.TextBox
        Dim ctrl As New SDK.TextBox()
        TextBoxRestrictedFiles = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxRestrictedFiles"
        ' The example list in the tooltip splits on ';' into four patterns, showing the format the
        ' box expects.
        ctrl.ToolTip = "The files that will always be restricted. These can't be uploaded, downloaded, modified or deleted. Specify more than one file by separating them with <b>;</b> Wildcards are supported. For example: app.exe;mod*.dll;game*.dll;pak?.pk?"
        Return ctrl
    End Function

    Private Function __BuildControl__control88() As LiteralControl
        ' Closes the restricted-files row and opens a checkbox row whose FieldName cell is empty.
        ' The next three literals repeat this same close-and-open pattern.
        Return New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">" & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""FieldValue"">" & vbCrLf & "                                        ")
    End Function

    Private Function __BuildControlCheckBoxPreventServiceChanges() As SDK.CheckBox
        Dim ctrl As New SDK.CheckBox()
        ' None of the overrides checkboxes sets Checked or AutoPostBack, so all start unchecked
        ' and post their state only with the next form submission.
        CheckBoxPreventServiceChanges = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxPreventServiceChanges"
        ctrl.Text = "Disable changes to the service settings (paths and executable file)"
        ctrl.ToolTip = "Prevent a service's executable file and paths from being changed in the service settings."
        Return ctrl
    End Function

    Private Function __BuildControl__control89() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">" & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""FieldValue"">" & vbCrLf & "                                        ")
    End Function

    Private Function __BuildControlCheckBoxDisableManualServices() As SDK.CheckBox
        Dim ctrl As New SDK.CheckBox()
        CheckBoxDisableManualServices = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxDisableManualServices"
        ctrl.Text = "Disable manual services"
        ctrl.ToolTip = "Prevent a manual service from being created."
        Return ctrl
    End Function

    Private Function __BuildControl__control90() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">" & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""FieldValue"">" & vbCrLf & "                                        ")
    End Function

    Private Function __BuildControlCheckBoxDisableCustomFtpDirectories() As SDK.CheckBox
        Dim ctrl As New SDK.CheckBox()
        CheckBoxDisableCustomFtpDirectories = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxDisableCustomFtpDirectories"
        ctrl.Text = "Disable custom FTP directories"
        ctrl.ToolTip = "Disable custom FTP directories for all users."
        Return ctrl
    End Function

    Private Function __BuildControl__control91() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">" & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""FieldValue"">" & vbCrLf & "                                        ")
    End Function

    Private Function __BuildControlCheckBoxRestrictServiceExecutables() As SDK.CheckBox
        Dim ctrl As New SDK.CheckBox()
        CheckBoxRestrictServiceExecutables = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxRestrictServiceExecutables"
        ctrl.Text = "Restrict service executables"
        ctrl.ToolTip = "The service's executable will always be restricted. The file can't be downloaded, modified or deleted."
        Return ctrl
    End Function

    Private Function __BuildControl__control92() As LiteralControl
        ' Closes the Restrict service executables row so that the server-side
        ' TRRestrictLinuxExecutables can render its own tr next.
        Return New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                ")
    End Function

    Private Function __BuildControl__control95() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                    ")
    End Function

    ''' <summary>
    ''' Empty name cell for the Linux-executables row, matching the empty name cells of the literal
    ''' checkbox rows.
    ''' </summary>
    Private Function __BuildControl__control94() As HtmlControls.HtmlTableCell
        Dim cell As New HtmlControls.HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control95())
        Return cell
    End Function

    Private Function __BuildControl__control97() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                        ")
    End Function

    Private Function __BuildControlCheckBoxRestrictLinuxExecutables() As SDK.CheckBox
        Dim ctrl As New SDK.CheckBox()
        CheckBoxRestrictLinuxExecutables = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxRestrictLinuxExecutables"
        ctrl.Text = "Restrict Linux executables"
        ctrl.ToolTip = "On Linux, files with execute permissions will always be restricted. They can't be downloaded, modified or deleted."
        Return ctrl
    End Function

    Private Function __BuildControl__control98() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                    ")
    End Function

    ''' <summary>
    ''' Value cell that holds the Linux-executables checkbox, with whitespace literals on either
    ''' side.
    ''' </summary>
    Private Function __BuildControl__control96() As HtmlControls.HtmlTableCell
        Dim cell As New HtmlControls.HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control97())
        parser.AddParsedSubObject(__BuildControlCheckBoxRestrictLinuxExecutables())
        parser.AddParsedSubObject(__BuildControl__control98())
        Return cell
    End Function

    Private Sub __BuildControl__control93(cells As HtmlControls.HtmlTableCellCollection)
        cells.Add(__BuildControl__control94())
        cells.Add(__BuildControl__control96())
    End Sub

    ''' <summary>
    ''' Like TRWindowsFirewall, this row is a server control so it can be hidden as a unit. It
    ''' starts visible.
    ''' </summary>
    Private Function __BuildControlTRRestrictLinuxExecutables() As HtmlControls.HtmlTableRow
        Dim row As New HtmlControls.HtmlTableRow()
        TRRestrictLinuxExecutables = row
        row.ID = "TRRestrictLinuxExecutables"
        __BuildControl__control93(row.Cells)
        Return row
    End Function

    Private Function __BuildControl__control99() As LiteralControl
        ' Reopens a literal row after the server-side row, with an empty name cell, for the
        ' scripting checkbox.
        Return New LiteralControl(vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">" & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""FieldValue"">" & vbCrLf & "                                        ")
    End Function

    ''' <summary>
    ''' The caption advises against enabling this option. The checkbox itself starts unchecked, like
    ''' every other overrides checkbox.
    ''' </summary>
    Private Function __BuildControlCheckBoxDisableScripting() As SDK.CheckBox
        Dim ctrl As New SDK.CheckBox()
        CheckBoxDisableScripting = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxDisableScripting"
        ctrl.Text = "Disable scripts (not recommended)"
        ctrl.ToolTip = "Disable execution of scripts that execute on install, uninstall and other events for this server."
        Return ctrl
    End Function

    Private Function __BuildControl__control100() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">" & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""FieldValue"">" & vbCrLf & "                                        ")
    End Function

    Private Function __BuildControlCheckBoxDisableUnsafeTasks() As SDK.CheckBox
        Dim ctrl As New SDK.CheckBox()
        CheckBoxDisableUnsafeTasks = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxDisableUnsafeTasks"
        ctrl.Text = "Disable unsafe recurring tasks"
        ctrl.ToolTip = "Disable creation of recurring tasks that can be unsafe (database backup, ftp upload, etc)."
        Return ctrl
    End Function

    Private Function __BuildControl__control101() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">" & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""FieldValue"">" & vbCrLf & "                                        ")
    End Function

    Private Function __BuildControlCheckBoxDisableExternalDownloads() As SDK.CheckBox
        Dim ctrl As New SDK.CheckBox()
        CheckBoxDisableExternalDownloads = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxDisableExternalDownloads"
        ctrl.Text = "Disable downloads from external websites"
        ctrl.ToolTip = "Disable automatic download of files from external servers."
        Return ctrl
    End Function

    Private Function __BuildControl__control102() As LiteralControl
        ' Closes the last checkbox row and the overrides table, which then holds nine rows while
        ' TRRestrictLinuxExecutables is visible.
        Return New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </table>" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlPanelOverrides() As SDK.Panel
        Dim ctrl As New SDK.Panel()
        PanelOverrides = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelOverrides"
        ctrl.HorizontalAlign = WebControls.HorizontalAlign.Left
        ' The overrides step is hidden on the first request.
        ctrl.Visible = False
        ' Twenty-one children. TRRestrictLinuxExecutables is the only row in this panel that can
        ' be hidden on its own.
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control86())
        parser.AddParsedSubObject(__BuildControlLabelRestrictedFiles())
        parser.AddParsedSubObject(__BuildControl__control87())
        parser.AddParsedSubObject(__BuildControlTextBoxRestrictedFiles())
        parser.AddParsedSubObject(__BuildControl__control88())
        parser.AddParsedSubObject(__BuildControlCheckBoxPreventServiceChanges())
        parser.AddParsedSubObject(__BuildControl__control89())
        parser.AddParsedSubObject(__BuildControlCheckBoxDisableManualServices())
        parser.AddParsedSubObject(__BuildControl__control90())
        parser.AddParsedSubObject(__BuildControlCheckBoxDisableCustomFtpDirectories())
        parser.AddParsedSubObject(__BuildControl__control91())
        parser.AddParsedSubObject(__BuildControlCheckBoxRestrictServiceExecutables())
        parser.AddParsedSubObject(__BuildControl__control92())
        parser.AddParsedSubObject(__BuildControlTRRestrictLinuxExecutables())
        parser.AddParsedSubObject(__BuildControl__control99())
        parser.AddParsedSubObject(__BuildControlCheckBoxDisableScripting())
        parser.AddParsedSubObject(__BuildControl__control100())
        parser.AddParsedSubObject(__BuildControlCheckBoxDisableUnsafeTasks())
        parser.AddParsedSubObject(__BuildControl__control101())
        parser.AddParsedSubObject(__BuildControlCheckBoxDisableExternalDownloads())
        parser.AddParsedSubObject(__BuildControl__control102())
        Return ctrl
    End Function

    Private Function __BuildControl__control103() As LiteralControl
        ' Trailing whitespace after the last step panel, closing out MasterPanel's children.
        Return New LiteralControl(vbCrLf & "                    ")
    End Function

    ''' <summary>
    ''' Holds every step panel in a fixed sibling order: intro, licence, database, server details,
    ''' finish, remote config and overrides. This is render order only; which step is visible is
    ''' decided at runtime.
    ''' </summary>
    Private Function __BuildControlMasterPanel() As SDK.Panel
        ' Nothing in this builder hides MasterPanel or sets its alignment. Which step shows
        ' depends only on the Visible values of its child panels.
        Dim ctrl As New SDK.Panel()
        MasterPanel = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "MasterPanel"
        Dim parser As IParserAccessor = ctrl
        ' Fifteen children: seven step panels, each preceded by a whitespace literal, plus one
        ' trailing literal (7 + 7 + 1 = 15). On the first request only PanelIntro is visible among
        ' the seven.
        parser.AddParsedSubObject(__BuildControl__control8())
        parser.AddParsedSubObject(__BuildControlPanelIntro())
        parser.AddParsedSubObject(__BuildControl__control12())
        parser.AddParsedSubObject(__BuildControlPanelMasterLicInfo())
        parser.AddParsedSubObject(__BuildControl__control20())
        parser.AddParsedSubObject(__BuildControlPanelDBConnection())
        parser.AddParsedSubObject(__BuildControl__control45())
        parser.AddParsedSubObject(__BuildControlPanelServerDetails())
        parser.AddParsedSubObject(__BuildControl__control76())
        parser.AddParsedSubObject(__BuildControlPanelFinish())
        parser.AddParsedSubObject(__BuildControl__control80())
        parser.AddParsedSubObject(__BuildControlPanelRemoteConfig())
        parser.AddParsedSubObject(__BuildControl__control85())
        parser.AddParsedSubObject(__BuildControlPanelOverrides())
        parser.AddParsedSubObject(__BuildControl__control103())
        Return ctrl
    End Function

    Private Function __BuildControl__control104() As LiteralControl
        ' Closes the MasterPanel cell and opens the 60px button row. __BuildControl__control109
        ' closes that row and the outer table.
        Return New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td style=""height:60px;"" valign=""middle"" colspan=""2"">" & vbCrLf & "                    ")
    End Function

    Private Function __BuildControl__control105() As LiteralControl
        ' Whitespace before the Back button.
        Return New LiteralControl(vbCrLf & "                        ")
    End Function

    ''' <summary>
    ''' Back and Next share the NormalButton skin, while Finish uses SaveButton, so the theme can
    ''' style Finish differently.
    ''' </summary>
    Private Function __BuildControlButtonBack() As SDK.Button
        Dim ctrl As New SDK.Button()
        ButtonBack = ctrl
        ctrl.SkinID = "NormalButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "ButtonBack"
        ctrl.Text = "Back"
        Return ctrl
    End Function

    Private Function __BuildControl__control106() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        ")
    End Function

    Private Function __BuildControlButtonNext() As SDK.Button
        Dim ctrl As New SDK.Button()
        ButtonNext = ctrl
        ctrl.SkinID = "NormalButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "ButtonNext"
        ctrl.Text = "Next"
        ' Of the three buttons, only Next sets DefaultButton.
        ctrl.DefaultButton = True
        Return ctrl
    End Function

    Private Function __BuildControl__control107() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        ")
    End Function

    ''' <summary>
    ''' Finish sits after Next inside PanelButtons, so showing it at runtime places it at the end of
    ''' the button row.
    ''' </summary>
    Private Function __BuildControlButtonFinish() As SDK.Button
        Dim ctrl As New SDK.Button()
        ButtonFinish = ctrl
        ctrl.SkinID = "SaveButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "ButtonFinish"
        ctrl.Text = "Finish"
        ' Finish starts hidden, so only Back and Next appear on the first request.
        ctrl.Visible = False
        Return ctrl
    End Function

    Private Function __BuildControl__control108() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    ")
    End Function

    Private Function __BuildControlPanelButtons() As SDK.Panel
        Dim ctrl As New SDK.Panel()
        PanelButtons = ctrl
        ' This is the only panel given a named skin. The other panels get the theme's default
        ' panel skin.
        ctrl.SkinID = "Panel"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelButtons"
        ctrl.HorizontalAlign = WebControls.HorizontalAlign.Center
        ' Seven children: Back, Next and Finish, each preceded by a whitespace literal, plus one
        ' trailing literal.
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control105())
        parser.AddParsedSubObject(__BuildControlButtonBack())
        parser.AddParsedSubObject(__BuildControl__control106())
        parser.AddParsedSubObject(__BuildControlButtonNext())
        parser.AddParsedSubObject(__BuildControl__control107())
        parser.AddParsedSubObject(__BuildControlButtonFinish())
        parser.AddParsedSubObject(__BuildControl__control108())
        Return ctrl
    End Function

    Private Function __BuildControl__control109() As LiteralControl
        ' Closes the button cell, its row and the outer table opened by __BuildControl__control3.
        ' The trailing spaces only indent the closing center tag in the HTML source.
        Return New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    ")
    End Function

    ''' <summary>
    ''' Outer wizard box. It gets the default panel skin, then a fixed size, an inline border style,
    ''' centre alignment and a CSS class.
    ''' </summary>
    Private Function __BuildControlPanelConfiguration() As SDK.Panel
        Dim ctrl As New SDK.Panel()
        PanelConfiguration = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelConfiguration"
        ' Size comes from Width and Height, while the border and rounding come from the inline
        ' style string below. Size changes belong in these properties, not in the style string.
        ctrl.Width = New WebControls.Unit(640.0, WebControls.UnitType.Pixel)
        ' The outer table inside uses height:100%. Its fixed rows add up to 80 + 70 + 45 + 60 =
        ' 255 of these 600 pixels, and the step row has no height of its own.
        ctrl.Height = New WebControls.Unit(600.0, WebControls.UnitType.Pixel)
        ' The string is written as the element's style attribute.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "border-radius:8px;border: 1px solid rgb(242, 242, 242)")
        ctrl.HorizontalAlign = WebControls.HorizontalAlign.Center
        ' CssClass is set after the skin, so this class replaces any class the default panel skin
        ' sets.
        ctrl.CssClass = "SolneZa_ConfigurationUtilityContainer"
        Dim parser As IParserAccessor = ctrl
        ' Thirteen children: six controls (logo, version label, header, message, MasterPanel and
        ' the button panel) interleaved with seven literals that build the outer table.
        parser.AddParsedSubObject(__BuildControl__control3())
        parser.AddParsedSubObject(__BuildControlLogo())
        parser.AddParsedSubObject(__BuildControl__control4())
        parser.AddParsedSubObject(__BuildControlLabelSolneZaVersion())
        parser.AddParsedSubObject(__BuildControl__control5())
        parser.AddParsedSubObject(__BuildControlLabelHeader())
        parser.AddParsedSubObject(__BuildControl__control6())
        parser.AddParsedSubObject(__BuildControlMessage1())
        parser.AddParsedSubObject(__BuildControl__control7())
        parser.AddParsedSubObject(__BuildControlMasterPanel())
        parser.AddParsedSubObject(__BuildControl__control104())
        parser.AddParsedSubObject(__BuildControlPanelButtons())
        parser.AddParsedSubObject(__BuildControl__control109())
        Return ctrl
    End Function

    Private Function __BuildControl__control110() As LiteralControl
        ' Closes the center element opened by __BuildControl__control2. It is the last child of
        ' the user control.
        Return New LiteralControl(vbCrLf & "</center>")
    End Function

    ''' <summary>
    ''' Adds exactly three top-level children: the opening center literal, the configuration panel
    ''' and the closing center literal.
    ''' </summary>
    Private Sub __BuildControlTree(ctrl As interface_configuration_usercontrols_configuration_ascx)
        ' The user control itself is passed in as ctrl (FrameworkInitialize passes Me), so these
        ' calls fill its own Controls collection.
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control2())
        ' __BuildControlPanelConfiguration runs every nested builder before returning, so the
        ' whole subtree is complete when it is added here.
        parser.AddParsedSubObject(__BuildControlPanelConfiguration())
        parser.AddParsedSubObject(__BuildControl__control110())
    End Sub

    ''' <summary>
    ''' The whole tree is attached here, before this control's Init phase, so every child exists by
    ''' ID when view state and posted values are loaded. Building it later would lose the values
    ''' posted back to these controls.
    ''' </summary>
    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization runs first, so the page and theme are set up before the skins
        ' are applied in __BuildControlTree.
        MyBase.FrameworkInitialize()
        ' Runs once per instance. Every property set in the builders is applied before view-state
        ' tracking starts, so none of it is saved in view state, and each request reproduces it by
        ' running the builders again.
        __BuildControlTree(Me)
    End Sub

End Class
End Namespace
