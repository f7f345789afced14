' Builds the server-side control tree for a theme-details options tab and binds each row of it to
' data. The tab holds a page view, then two nested placeholders, then an outer repeater over items
' that expose ThemeOptions. Each outer item holds an inner repeater, and each inner item is one
' option row of editors, hint labels and an image-preview placeholder. Each build function returns
' a fresh control, and its parent adds children through IParserAccessor.AddParsedSubObject in the
' order they render, with literal HTML fragments in between to form the table. The DataBinding
' handlers run per RepeaterItem and read DataItem.Name or DataItem.ThemeOptions to set captions,
' visibility and the inner data source. A Variables row with a drop-down list and an insert
' caption follows.
Imports System.Web.UI.WebControls
Imports SolneZa.SDK.Web

Namespace ASP
Partial Class interface_base_usercontrols_themedetails_ascx
    Inherits Global.Web.Base.ThemeDetails

    ''' <summary>
    ''' Sets the delete check box's caption from the option row's name each time that row is
    ''' data-bound.
    ''' </summary>
    Public Sub __DataBinding__control118(sender as Object, e as System.EventArgs)

        Dim container as System.Web.UI.WebControls.RepeaterItem
        Dim target as SolneZa.SDK.Web.UI.CheckBox

        target = CType(sender,SolneZa.SDK.Web.UI.CheckBox)
        ' BindingContainer is the RepeaterItem that the __BuildControl__control91 template fills,
        ' so this cast only holds while the check box sits inside that template. Binding it
        ' anywhere else throws InvalidCastException.
        container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)

        ' The dots become spaces, the name is lower-cased and "Delete " goes in front. For
        ' example, a Name of "Header.Logo.Image" gives "Delete header logo image". DataBinder.Eval
        ' resolves DataItem and then Name by reflection, so any item type with a Name property
        ' works.
        target.Text = System.Convert.ToString("Delete " & CStr(System.Web.UI.DataBinder.Eval(container, "DataItem.Name")).Replace(".", " ").ToLower(), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Only a line break and indentation placed between the delete check box and the preview
    ''' placeholder. It changes the emitted HTML layout, not the page structure.
    ''' </summary>
    Private Function __BuildControl__control119() as System.Web.UI.LiteralControl

        Dim __ctrl as New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                                    ")
        __ctrl.TemplateControl = Me
        Return __ctrl

    End Function

    Private Function __BuildControl__control121() as System.Web.UI.LiteralControl

        ' Closes the current value cell and starts a further row, with an empty FieldName cell and
        ' a FieldValue cell. This puts the preview image on its own line under the option's
        ' editors.
        Dim __ctrl as New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                                        </td><tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                                        <td class="&Global.Microsoft.VisualBasic.ChrW(34)&"FieldName"&Global.Microsoft.VisualBasic.ChrW(34)&"></td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                                        <td class="&Global.Microsoft.VisualBasic.ChrW(34)&"FieldValue"&Global.Microsoft.VisualBasic.ChrW(34)&">")
        Return __ctrl

    End Function

    ''' <summary>
    ''' ImagePreview sets no SkinID, so ApplyStyleSheetSkin applies only the page theme's default
    ''' skin for this control type, if the theme has one.
    ''' </summary>
    Private Function __BuildControl__control122() as SolneZa.SDK.Web.UI.Image

        Dim __ctrl As New SolneZa.SDK.Web.UI.Image
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "ImagePreview"
        Return __ctrl

    End Function

    ''' <summary>
    ''' Groups the extra row markup and the preview image so that a single Visible flag shows or
    ''' hides both.
    ''' </summary>
    Private Function __BuildControl__control120() as SolneZa.SDK.Web.UI.PlaceHolder

        Dim __ctrl as SolneZa.SDK.Web.UI.PlaceHolder = New SolneZa.SDK.Web.UI.PlaceHolder()

        __ctrl.TemplateControl = Me
        __ctrl.ID = "PlaceHolderFileImagePreview"
        ' Hidden from the start, so neither the row fragment nor the image renders for an item
        ' unless something sets Visible to True for that item's placeholder.
        __ctrl.Visible = false
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)

        Dim __ctrl1 As System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control121()
        ' The row fragment must be added before the image, because the image has to land inside
        ' the FieldValue cell that the fragment opens.
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.Image
        __ctrl2 = Me.__BuildControl__control122()
        __parser.AddParsedSubObject(__ctrl2)
        Return __ctrl

    End Function

    Private Function __BuildControl__control123() as System.Web.UI.LiteralControl

        Dim __ctrl as New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                                    ")
        __ctrl.TemplateControl = Me
        Return __ctrl

    End Function

    ''' <summary>
    ''' Hint label with fixed text. Whether it appears in a row is decided when that row binds, in
    ''' __DataBinding__control124.
    ''' </summary>
    Private Function __BuildControl__control124() as SolneZa.SDK.Web.UI.Label

        Dim __ctrl As New SolneZa.SDK.Web.UI.Label
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "LabelFullScreen"
        ' The leading space keeps the hint apart from the editor that renders just before it.
        __ctrl.Text = " (Full screen mode is recommended for 1080p screens)"
        __ctrl.CssClass = "LabelOff"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control124
        Return __ctrl

    End Function
    ''' <summary>
    ''' Shows the full-screen hint only for options whose Name ends with "FullScreen.Mode.Enabled".
    ''' For example, "Theme.FullScreen.Mode.Enabled" shows it and "Theme.FullScreen.Mode" hides it.
    ''' String.EndsWith here compares case-sensitively, so "fullscreen.mode.enabled" also hides it.
    ''' </summary>
    Public Sub __DataBinding__control124(sender as Object, e as System.EventArgs)

        Dim container as System.Web.UI.WebControls.RepeaterItem
        Dim target as SolneZa.SDK.Web.UI.Label

        target = CType(sender,SolneZa.SDK.Web.UI.Label)
        container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)

        target.Visible = CStr(System.Web.UI.DataBinder.Eval(container, "DataItem.Name")).EndsWith("FullScreen.Mode.Enabled")

    End Sub

    Private Function __BuildControl__control125() as System.Web.UI.LiteralControl

        Dim __ctrl as New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                                    ")
        __ctrl.TemplateControl = Me
        Return __ctrl

    End Function

    ''' <summary>
    ''' Follows the same pattern as LabelFullScreen, but the row's name decides through a different
    ''' suffix.
    ''' </summary>
    Private Function __BuildControl__control126() as SolneZa.SDK.Web.UI.Label

        Dim __ctrl As New SolneZa.SDK.Web.UI.Label
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "LabelPageIconsPerRow"
        __ctrl.Text = " (Only when full screen mode is disabled)"
        __ctrl.CssClass = "LabelOff"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control126
        Return __ctrl

    End Function
    Public Sub __DataBinding__control126(sender as Object, e as System.EventArgs)

        Dim container as System.Web.UI.WebControls.RepeaterItem
        Dim target as SolneZa.SDK.Web.UI.Label

        target = CType(sender,SolneZa.SDK.Web.UI.Label)
        container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)

        ' The suffix must sit at the very end of the name. For example, "Home.Page.Icons.Per.Row"
        ' shows the hint, while "Page.Icons.Per.Row.Max" hides it.
        target.Visible = CStr(System.Web.UI.DataBinder.Eval(container, "DataItem.Name")).EndsWith("Page.Icons.Per.Row")

    End Sub

    Private Function __BuildControl__control127() as System.Web.UI.LiteralControl

        Dim __ctrl as New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                                    ")
        __ctrl.TemplateControl = Me
        Return __ctrl

    End Function

    ''' <summary>
    ''' Follows the same hint-label pattern, shown per row by __DataBinding__control128.
    ''' </summary>
    Private Function __BuildControl__control128() as SolneZa.SDK.Web.UI.Label

        Dim __ctrl As New SolneZa.SDK.Web.UI.Label
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "LabelSideBar"
        __ctrl.Text = " (Disabling will also disable widgets)"
        __ctrl.CssClass = "LabelOff"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control128
        Return __ctrl

    End Function
    Public Sub __DataBinding__control128(sender as Object, e as System.EventArgs)

        Dim container as System.Web.UI.WebControls.RepeaterItem
        Dim target as SolneZa.SDK.Web.UI.Label

        target = CType(sender,SolneZa.SDK.Web.UI.Label)
        container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)

        ' The match is case-sensitive, so a name ending in "SideBar.Enabled" hides the hint even
        ' though the label's ID spells SideBar that way.
        target.Visible = CStr(System.Web.UI.DataBinder.Eval(container, "DataItem.Name")).EndsWith("Sidebar.Enabled")

    End Sub

    Private Function __BuildControl__control129() as System.Web.UI.LiteralControl

        Dim __ctrl as New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                                    ")
        __ctrl.TemplateControl = Me
        Return __ctrl

    End Function

    ''' <summary>
    ''' Free-text color editor. It is shown or hidden per row by __DataBinding__control130.
    ''' </summary>
    Private Function __BuildControl__control130() as SolneZa.SDK.Web.UI.TextBox

        Dim __ctrl As New SolneZa.SDK.Web.UI.TextBox
        __ctrl.TemplateControl = Me
        ' SkinID is set before ApplyStyleSheetSkin because the skin is looked up by SkinID at the
        ' time of the call. Swapping these two lines would apply the default skin instead of the
        ' "TextBox" skin.
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "TextBoxColor"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control130
        Return __ctrl

    End Function
    Public Sub __DataBinding__control130(sender as Object, e as System.EventArgs)

        Dim container as System.Web.UI.WebControls.RepeaterItem
        Dim target as SolneZa.SDK.Web.UI.TextBox

        target = CType(sender,SolneZa.SDK.Web.UI.TextBox)
        container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)

        ' Both tests must pass. For example, "Header.Background.Color" shows the box only when
        ' Theme.SelectedThemeIsMVC() returns True, and "Header.Colors" never shows it, because the
        ' name must end with ".Color".
        target.Visible = CStr(System.Web.UI.DataBinder.Eval(container, "DataItem.Name")).EndsWith(".Color") And SolneZa.SDK.Web.Theme.SelectedThemeIsMVC()

    End Sub

    Private Function __BuildControl__control131() as System.Web.UI.LiteralControl

        ' Closes the option's value cell and its table row, ending the markup that one inner
        ' repeater item writes.
        Dim __ctrl as New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                                </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            </tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        ")
        __ctrl.TemplateControl = Me
        Return __ctrl

    End Function

    ''' <summary>
    ''' Item template body for RepeaterConfigFileOptions. CompiledTemplateBuilder calls it once per
    ''' data item, and each call builds a fresh set of 30 children: 15 literals alternating with 15
    ''' server controls. Every row gets every kind of editor, and the DataBinding handlers above
    ''' decide which optional parts stay visible.
    ''' </summary>
    Private Sub __BuildControl__control91(__ctrl as System.Web.UI.Control)

        ' The container passed in is the RepeaterItem, which is a naming container. This is why
        ' fixed IDs such as "TextBoxColor" or "ImagePreview" can repeat in every row without
        ' clashing.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)

        Dim __ctrl1 As System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control92()
        ' The calls below run in render order. The literals carry the table markup between
        ' editors, so moving a control here also moves it into a different cell of the output.
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.Label
        __ctrl2 = Me.__BuildControl__control93()
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control94()
        __parser.AddParsedSubObject(__ctrl3)
        Dim __ctrl4 As SolneZa.SDK.Web.UI.HiddenField
        __ctrl4 = Me.__BuildControl__control95()
        __parser.AddParsedSubObject(__ctrl4)
        Dim __ctrl5 As System.Web.UI.LiteralControl
        __ctrl5 = Me.__BuildControl__control96()
        __parser.AddParsedSubObject(__ctrl5)
        Dim __ctrl6 As Telerik.Web.UI.RadColorPicker
        __ctrl6 = Me.__BuildControl__control97()
        __parser.AddParsedSubObject(__ctrl6)
        Dim __ctrl7 As System.Web.UI.LiteralControl
        __ctrl7 = Me.__BuildControl__control98()
        __parser.AddParsedSubObject(__ctrl7)
        Dim __ctrl8 As SolneZa.SDK.Web.UI.TextBox
        __ctrl8 = Me.__BuildControl__control99()
        __parser.AddParsedSubObject(__ctrl8)
        Dim __ctrl9 As System.Web.UI.LiteralControl
        __ctrl9 = Me.__BuildControl__control100()
        __parser.AddParsedSubObject(__ctrl9)
        Dim __ctrl10 As SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl10 = Me.__BuildControl__control101()
        __parser.AddParsedSubObject(__ctrl10)
        Dim __ctrl11 As System.Web.UI.LiteralControl
        __ctrl11 = Me.__BuildControl__control102()
        __parser.AddParsedSubObject(__ctrl11)
        Dim __ctrl12 As SolneZa.SDK.Web.UI.CheckBox
        __ctrl12 = Me.__BuildControl__control103()
        __parser.AddParsedSubObject(__ctrl12)
        Dim __ctrl13 As System.Web.UI.LiteralControl
        __ctrl13 = Me.__BuildControl__control104()
        __parser.AddParsedSubObject(__ctrl13)
        Dim __ctrl14 As SolneZa.SDK.Web.UI.DropDownList
        __ctrl14 = Me.__BuildControl__control105()
        __parser.AddParsedSubObject(__ctrl14)
        Dim __ctrl15 As System.Web.UI.LiteralControl
        __ctrl15 = Me.__BuildControl__control111()
        __parser.AddParsedSubObject(__ctrl15)
        Dim __ctrl16 As SolneZa.SDK.Web.UI.DropDownList
        __ctrl16 = Me.__BuildControl__control112()
        __parser.AddParsedSubObject(__ctrl16)
        Dim __ctrl17 As System.Web.UI.LiteralControl
        __ctrl17 = Me.__BuildControl__control116()
        __parser.AddParsedSubObject(__ctrl17)
        Dim __ctrl18 As System.Web.UI.WebControls.FileUpload
        __ctrl18 = Me.__BuildControl__control117()
        __parser.AddParsedSubObject(__ctrl18)
        Dim __ctrl19 As SolneZa.SDK.Web.UI.CheckBox
        __ctrl19 = Me.__BuildControl__control118()
        __parser.AddParsedSubObject(__ctrl19)
        Dim __ctrl20 As System.Web.UI.LiteralControl
        __ctrl20 = Me.__BuildControl__control119()
        __parser.AddParsedSubObject(__ctrl20)
        Dim __ctrl21 As SolneZa.SDK.Web.UI.PlaceHolder
        __ctrl21 = Me.__BuildControl__control120()
        __parser.AddParsedSubObject(__ctrl21)
        Dim __ctrl22 As System.Web.UI.LiteralControl
        __ctrl22 = Me.__BuildControl__control123()
        __parser.AddParsedSubObject(__ctrl22)
        Dim __ctrl23 As SolneZa.SDK.Web.UI.Label
        __ctrl23 = Me.__BuildControl__control124()
        __parser.AddParsedSubObject(__ctrl23)
        Dim __ctrl24 As System.Web.UI.LiteralControl
        __ctrl24 = Me.__BuildControl__control125()
        __parser.AddParsedSubObject(__ctrl24)
        Dim __ctrl25 As SolneZa.SDK.Web.UI.Label
        __ctrl25 = Me.__BuildControl__control126()
        __parser.AddParsedSubObject(__ctrl25)
        Dim __ctrl26 As System.Web.UI.LiteralControl
        __ctrl26 = Me.__BuildControl__control127()
        __parser.AddParsedSubObject(__ctrl26)
        Dim __ctrl27 As SolneZa.SDK.Web.UI.Label
        __ctrl27 = Me.__BuildControl__control128()
        __parser.AddParsedSubObject(__ctrl27)
        Dim __ctrl28 As System.Web.UI.LiteralControl
        __ctrl28 = Me.__BuildControl__control129()
        __parser.AddParsedSubObject(__ctrl28)
        Dim __ctrl29 As SolneZa.SDK.Web.UI.TextBox
        __ctrl29 = Me.__BuildControl__control130()
        __parser.AddParsedSubObject(__ctrl29)
        Dim __ctrl30 As System.Web.UI.LiteralControl
        __ctrl30 = Me.__BuildControl__control131()
        __parser.AddParsedSubObject(__ctrl30)
    End Sub

    ''' <summary>
    ''' Builds the inner repeater that sits inside each outer RepeaterConfigFile item. It is not
    ''' stored in a class member, because each outer item owns its own instance.
    ''' </summary>
    Private Function __BuildControl__control90() as System.Web.UI.WebControls.Repeater

        Dim __ctrl as New System.Web.UI.WebControls.Repeater()
        __ctrl.TemplateControl = Me
        ' Each data item gets its controls from __BuildControl__control91 through this template.
        __ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control91)
        __ctrl.ID = "RepeaterConfigFileOptions"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control90
        Return __ctrl

    End Function
    ''' <summary>
    ''' Feeds the inner repeater from the enclosing outer item's ThemeOptions property. This handler
    ''' runs while the outer item is being bound. Repeater raises DataBinding before it creates its
    ''' items, so the DataSource assigned here is the one the items are built from.
    ''' </summary>
    Public Sub __DataBinding__control90(sender as Object, e as System.EventArgs)

        Dim container as System.Web.UI.WebControls.RepeaterItem
        Dim target as System.Web.UI.WebControls.Repeater

        target = CType(sender,System.Web.UI.WebControls.Repeater)
        ' BindingContainer here is the outer RepeaterItem built by __BuildControl__control84. If
        ' ThemeOptions evaluates to Nothing, the inner repeater creates no items and that file
        ' shows no option rows.
        container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)

        target.DataSource = System.Web.UI.DataBinder.Eval(container, "DataItem.ThemeOptions")

    End Sub

    Private Function __BuildControl__control132() as System.Web.UI.LiteralControl

        ' Trailing whitespace after the inner repeater, so it only affects the HTML layout.
        Dim __ctrl as New System.Web.UI.LiteralControl("                                  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                ")
        __ctrl.TemplateControl = Me
        Return __ctrl

    End Function

    ''' <summary>
    ''' Item template for RepeaterConfigFile. For each outer item, it places a label and a hidden
    ''' field between literals, then the nested options repeater, then trailing whitespace.
    ''' </summary>
    Private Sub __BuildControl__control84(__ctrl as System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)

        Dim __ctrl1 As System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control85()
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.Label
        __ctrl2 = Me.__BuildControl__control86()
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control87()
        __parser.AddParsedSubObject(__ctrl3)
        Dim __ctrl4 As SolneZa.SDK.Web.UI.HiddenField
        __ctrl4 = Me.__BuildControl__control88()
        __parser.AddParsedSubObject(__ctrl4)
        Dim __ctrl5 As System.Web.UI.LiteralControl
        __ctrl5 = Me.__BuildControl__control89()
        __parser.AddParsedSubObject(__ctrl5)
        Dim __ctrl6 As System.Web.UI.WebControls.Repeater
        __ctrl6 = Me.__BuildControl__control90()
        __parser.AddParsedSubObject(__ctrl6)
        Dim __ctrl7 As System.Web.UI.LiteralControl
        __ctrl7 = Me.__BuildControl__control132()
        __parser.AddParsedSubObject(__ctrl7)
    End Sub

    ''' <summary>
    ''' Outer repeater over the config-file items. Each of its items nests a full options repeater.
    ''' </summary>
    Private Function __BuildControlRepeaterConfigFile() as System.Web.UI.WebControls.Repeater

        Dim __ctrl as New System.Web.UI.WebControls.Repeater()
        ' Stored in the RepeaterConfigFile member so other members can reach it. No DataBinding
        ' handler is attached here, so its DataSource has to be assigned through this member
        ' before DataBind.
        RepeaterConfigFile = __ctrl
        __ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control84)
        __ctrl.ID = "RepeaterConfigFile"
        Return __ctrl

    End Function

    ''' <summary>
    ''' Wraps the outer repeater. Setting this placeholder's Visible to False suppresses every
    ''' config-file and option row.
    ''' </summary>
    Private Function __BuildControlPlaceHolderThemeOptions() as SolneZa.SDK.Web.UI.PlaceHolder

        Dim __ctrl as New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderThemeOptions = __ctrl
        __ctrl.ID = "PlaceHolderThemeOptions"
        Dim __ctrl2 as System.Web.UI.WebControls.Repeater
        __ctrl2 = Me.__BuildControlRepeaterConfigFile()
        Dim __parser as System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl2)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Outer wrapper around PlaceHolderThemeOptions. Either placeholder being hidden is enough to
    ''' stop the repeaters from rendering.
    ''' </summary>
    Private Function __BuildControlPlaceHolderBasic() as SolneZa.SDK.Web.UI.PlaceHolder

        Dim __ctrl as New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderBasic = __ctrl
        __ctrl.ID = "PlaceHolderBasic"
        Dim __ctrl2 as SolneZa.SDK.Web.UI.PlaceHolder
        __ctrl2 = Me.__BuildControlPlaceHolderThemeOptions()
        Dim __parser as System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl2)
        Return __ctrl

    End Function

    Private Function __BuildControl__control133() as System.Web.UI.LiteralControl

        ' The closing </table> is a sibling of PlaceHolderBasic rather than its child, so it still
        ' renders when that placeholder is hidden.
        Dim __ctrl as New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                </table>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        ")
        Return __ctrl

    End Function

    ''' <summary>
    ''' Builds the Telerik RadPageView that holds the options tab. Its children are an opening
    ''' literal, the placeholder chain and the closing literal, in that order.
    ''' </summary>
    Private Function __BuildControlPageViewThemeOptions() as Telerik.Web.UI.RadPageView

        Dim __ctrl as New Telerik.Web.UI.RadPageView()
        PageViewThemeOptions = __ctrl
        ' As with the text boxes, SkinID must be set before ApplyStyleSheetSkin so that the
        ' "RadPageView" skin is picked.
        __ctrl.SkinID = "RadPageView"
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "PageViewThemeOptions"
        Dim __ctrl2 as System.Web.UI.LiteralControl
        __ctrl2 = Me.__BuildControl__control83()
        Dim __parser as System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 as SolneZa.SDK.Web.UI.PlaceHolder
        __ctrl3 = Me.__BuildControlPlaceHolderBasic()
        __parser.AddParsedSubObject(__ctrl3)
        Dim __ctrl4 as System.Web.UI.LiteralControl
        __ctrl4 = Me.__BuildControl__control133()
        __parser.AddParsedSubObject(__ctrl4)
        Return __ctrl

    End Function

    Private Function __BuildControl__control134() as System.Web.UI.LiteralControl

        ' Only a line break and indentation, with no markup.
        Dim __ctrl as New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        ")
        Return __ctrl

    End Function

    Private Function __BuildControl__control135() as System.Web.UI.LiteralControl

        ' Opens a new table with a spacer row that spans two columns, matching the
        ' FieldName/FieldValue layout of the rows that follow.
        Dim __ctrl as New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                <table border="&Global.Microsoft.VisualBasic.ChrW(34)&"0"&Global.Microsoft.VisualBasic.ChrW(34)&" cellpadding="&Global.Microsoft.VisualBasic.ChrW(34)&"0"&Global.Microsoft.VisualBasic.ChrW(34)&" cellspacing="&Global.Microsoft.VisualBasic.ChrW(34)&"0"&Global.Microsoft.VisualBasic.ChrW(34)&" class="&Global.Microsoft.VisualBasic.ChrW(34)&"Table"&Global.Microsoft.VisualBasic.ChrW(34)&">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    <tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        <td class="&Global.Microsoft.VisualBasic.ChrW(34)&"SolneZa_VerticalSpacer"&Global.Microsoft.VisualBasic.ChrW(34)&" colspan="&Global.Microsoft.VisualBasic.ChrW(34)&"2"&Global.Microsoft.VisualBasic.ChrW(34)&">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    </tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    ")
        Return __ctrl

    End Function

    Private Function __BuildControl__control136() as System.Web.UI.LiteralControl

        ' Opens a row and its FieldName cell, where the Variables label goes.
        Dim __ctrl as New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    <tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        <td class="&Global.Microsoft.VisualBasic.ChrW(34)&"FieldName"&Global.Microsoft.VisualBasic.ChrW(34)&" >")
        Return __ctrl

    End Function

    Private Function __BuildControlLabelVariables() as SolneZa.SDK.Web.UI.Label

        Dim __ctrl as New SolneZa.SDK.Web.UI.Label()
        ' Stored in LabelVariables so other members can reach the label.
        LabelVariables = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "LabelVariables"
        __ctrl.Text = "Variables:"
        ' The caption is static, so view state is switched off. Any Text set at runtime is
        ' therefore lost on the next postback unless it is set again.
        __ctrl.EnableViewState = false
        Return __ctrl

    End Function

    Private Function __BuildControl__control137() as System.Web.UI.LiteralControl

        ' Closes the name cell and opens the value cell that holds the variables drop-down list.
        Dim __ctrl as New System.Web.UI.LiteralControl("</td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        <td class="&Global.Microsoft.VisualBasic.ChrW(34)&"FieldValue"&Global.Microsoft.VisualBasic.ChrW(34)&">")
        Return __ctrl

    End Function

    ''' <summary>
    ''' The list is created with a skin and a tooltip, but no items are added to it here.
    ''' </summary>
    Private Function __BuildControlDropDownListVariables() as SolneZa.SDK.Web.UI.DropDownList

        Dim __ctrl as New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListVariables = __ctrl
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "DropDownListVariables"
        __ctrl.ToolTip = "List of variables available for the header and footer. These variables can also be used in the custom stylesheet."
        Return __ctrl

    End Function

    Private Function __BuildControl__control138() as System.Web.UI.LiteralControl

        ' Plain text placed after the drop-down list. Being a LiteralControl, it raises no
        ' server-side click or postback event of its own.
        Dim __ctrl as New System.Web.UI.LiteralControl("[ Insert ]")
        Return __ctrl

    End Function

End Class
End Namespace
