Imports System.Web
Imports System.Web.UI

Namespace ASP
''' <summary>
''' Theme "MVC". It maps each control type and SkinID pair to a builder that sets that control's
''' properties, and it lists the style sheets linked into every page that uses the theme. ASP.NET
''' emits those links into the page head, so the page needs a head element with runat="server". When
''' this is the page's Theme, values set here override the ones declared on the control; when it is
''' the StyleSheetTheme, the control's own declarations win.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class MVC
    Inherits System.Web.UI.PageTheme

    ''' <summary>
    ''' Fills the skin table with one entry per skin. Each entry joins a key from CreateSkinKey, a
    ''' control type and a builder, and all three must name the same type: the builder converts the
    ''' control with CType, which throws InvalidCastException for any other type. Entries are looked
    ''' up by key, so the order of registration does not matter. The indexer replaces an existing
    ''' key, so if the same type and SkinID pair were registered twice, only the last builder would
    ''' stay.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()

        ' Every key here carries a SkinID. A control with no SkinID therefore gets nothing from
        ' this table. A skin applies only when both the control's runtime type and its SkinID
        ' match, so a subclass of a listed type is not skinned by the entry for its base type.
        __controlSkins(__BuildControl__control2_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.CheckBox), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control2))
            
        ' RadioButton gets one skin, as CheckBox does. A radio button with any other SkinID, or
        ' none, keeps exactly what its markup declares.
        __controlSkins(__BuildControl__control3_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.RadioButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control3))
            
        ' The eight Button entries that start here share one type and differ only in key and
        ' builder. A ninth variant needs three matching parts: a new key field, a new builder that
        ' casts to Button, and a new line here. All three must name the same type.
        __controlSkins(__BuildControl__control4_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Button), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control4))
            
        ' Each Button entry gets its own builder method, even though the builders differ only in
        ' the class string. The ControlSkinDelegate takes just the control, so it has no parameter
        ' through which one builder could tell the variants apart.
        __controlSkins(__BuildControl__control5_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Button), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control5))
            
        __controlSkins(__BuildControl__control6_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Button), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control6))
            
        __controlSkins(__BuildControl__control7_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Button), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control7))
            
        __controlSkins(__BuildControl__control8_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Button), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control8))
            
        __controlSkins(__BuildControl__control9_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Button), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control9))
            
        __controlSkins(__BuildControl__control10_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Button), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control10))
            
        __controlSkins(__BuildControl__control11_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Button), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control11))
            
        ' Start of eighteen RadToolBarButton entries, control12 through control29. Each pairs one
        ' SkinID with a builder that sets a single icon path.
        __controlSkins(__BuildControl__control12_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadToolBarButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control12))
            
        __controlSkins(__BuildControl__control13_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadToolBarButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control13))
            
        __controlSkins(__BuildControl__control14_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadToolBarButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control14))
            
        __controlSkins(__BuildControl__control15_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadToolBarButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control15))
            
        __controlSkins(__BuildControl__control16_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadToolBarButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control16))
            
        __controlSkins(__BuildControl__control17_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadToolBarButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control17))
            
        __controlSkins(__BuildControl__control18_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadToolBarButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control18))
            
        __controlSkins(__BuildControl__control19_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadToolBarButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control19))
            
        __controlSkins(__BuildControl__control20_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadToolBarButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control20))
            
        __controlSkins(__BuildControl__control21_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadToolBarButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control21))
            
        ' This RadToolBarButton entry uses the SkinID "TabToolBarCancelButton". The
        ' ToolBarCancelButton entry further down uses the same SkinID, and the differing type
        ' keeps the two table keys apart.
        __controlSkins(__BuildControl__control22_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadToolBarButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control22))
            
        __controlSkins(__BuildControl__control23_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadToolBarButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control23))
            
        __controlSkins(__BuildControl__control24_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadToolBarButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control24))
            
        __controlSkins(__BuildControl__control25_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadToolBarButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control25))
            
        __controlSkins(__BuildControl__control26_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadToolBarButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control26))
            
        __controlSkins(__BuildControl__control27_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadToolBarButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control27))
            
        __controlSkins(__BuildControl__control28_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadToolBarButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control28))
            
        __controlSkins(__BuildControl__control29_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadToolBarButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control29))
            
        ' This is the only entry for ToolBarCancelButton. Lookup uses the exact runtime type, so
        ' this control never falls back to the RadToolBarButton entry with the same SkinID, and a
        ' plain RadToolBarButton never reaches this builder.
        __controlSkins(__BuildControl__control30_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.ToolBarCancelButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control30))
            
        ' There are three Panel entries: plain, table header and table footer. The header and
        ' footer builders also force a 100% width, so they change layout as well as looks.
        __controlSkins(__BuildControl__control31_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Panel), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control31))
            
        __controlSkins(__BuildControl__control32_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Panel), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control32))
            
        __controlSkins(__BuildControl__control33_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Panel), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control33))
            
        ' Seven NumericTextBox entries follow, control34 through control40. All set the class
        ' "TextBox" and an EmptyMessage. Most also set a MaxLength, bounds and number format, and
        ' the first two bounded ones also fix a width.
        __controlSkins(__BuildControl__control34_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.NumericTextBox), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control34))
            
        __controlSkins(__BuildControl__control35_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.NumericTextBox), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control35))
            
        __controlSkins(__BuildControl__control36_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.NumericTextBox), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control36))
            
        __controlSkins(__BuildControl__control37_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.NumericTextBox), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control37))
            
        __controlSkins(__BuildControl__control38_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.NumericTextBox), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control38))
            
        __controlSkins(__BuildControl__control39_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.NumericTextBox), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control39))
            
        __controlSkins(__BuildControl__control40_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.NumericTextBox), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control40))
            
        ' MaskedTextBox has one entry. Its builder keeps the mask shown on blur and reuses the
        ' plain text box class. The mask pattern itself is not set by this theme.
        __controlSkins(__BuildControl__control41_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.MaskedTextBox), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control41))
            
        ' Eight Label entries start here. Each sets at most a CssClass, and the TableHeaderLabel
        ' entry sets nothing. A matching label can therefore lose its markup class under a Theme,
        ' but never its text.
        __controlSkins(__BuildControl__control42_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Label), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control42))
            
        __controlSkins(__BuildControl__control43_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Label), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control43))
            
        __controlSkins(__BuildControl__control44_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Label), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control44))
            
        __controlSkins(__BuildControl__control45_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Label), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control45))
            
        __controlSkins(__BuildControl__control46_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Label), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control46))
            
        __controlSkins(__BuildControl__control47_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Label), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control47))
            
        __controlSkins(__BuildControl__control48_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Label), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control48))
            
        __controlSkins(__BuildControl__control49_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Label), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control49))
            
        ' AjaxPanel entry. Besides layout, its builder names two client-side handler functions, so
        ' any page that uses this SkinID takes on a script dependency.
        __controlSkins(__BuildControl__control50_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.AjaxPanel), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control50))
            
        ' Two HyperLink entries follow, then LinkButton and DialogLinkButton. Three of these four
        ' builders assign "HyperLinkCommand", which gives links and link buttons one shared look.
        __controlSkins(__BuildControl__control51_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.HyperLink), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control51))
            
        __controlSkins(__BuildControl__control52_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.HyperLink), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control52))
            
        __controlSkins(__BuildControl__control53_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.LinkButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control53))
            
        __controlSkins(__BuildControl__control54_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.DialogLinkButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control54))
            
        ' Five TextBox entries. The four text-area SkinIDs set Wrap, and the large script one also
        ' turns off browser spell checking.
        __controlSkins(__BuildControl__control55_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.TextBox), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control55))
            
        __controlSkins(__BuildControl__control56_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.TextBox), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control56))
            
        __controlSkins(__BuildControl__control57_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.TextBox), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control57))
            
        __controlSkins(__BuildControl__control58_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.TextBox), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control58))
            
        __controlSkins(__BuildControl__control59_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.TextBox), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control59))
            
        ' Seven ImageButton entries, control60 through control66. Each builder sets only ImageUrl,
        ' from this theme's own image folders, and none sets a class or size.
        __controlSkins(__BuildControl__control60_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.ImageButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control60))
            
        __controlSkins(__BuildControl__control61_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.ImageButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control61))
            
        __controlSkins(__BuildControl__control62_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.ImageButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control62))
            
        __controlSkins(__BuildControl__control63_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.ImageButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control63))
            
        __controlSkins(__BuildControl__control64_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.ImageButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control64))
            
        __controlSkins(__BuildControl__control65_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.ImageButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control65))
            
        __controlSkins(__BuildControl__control66_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.ImageButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control66))
            
        ' Two Image entries for grid row icons. Both builders align the image with TextTop and
        ' point into this theme's Controls/Rad/Grid folder.
        __controlSkins(__BuildControl__control67_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Image), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control67))
            
        __controlSkins(__BuildControl__control68_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Image), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control68))
            
        ' Four ImageButton entries for grid export icons. Each sets only ImageUrl, so the command
        ' and click handling stay in markup.
        __controlSkins(__BuildControl__control69_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.ImageButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control69))
            
        __controlSkins(__BuildControl__control70_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.ImageButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control70))
            
        __controlSkins(__BuildControl__control71_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.ImageButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control71))
            
        __controlSkins(__BuildControl__control72_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.ImageButton), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control72))
            
        ' Five Image entries follow. The first four share the class "SolneZa_ServiceActionImage",
        ' and the fifth is the Image form of "FileManFav", which sets no class.
        __controlSkins(__BuildControl__control73_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Image), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control73))
            
        __controlSkins(__BuildControl__control74_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Image), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control74))
            
        __controlSkins(__BuildControl__control75_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Image), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control75))
            
        __controlSkins(__BuildControl__control76_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Image), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control76))
            
        __controlSkins(__BuildControl__control77_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Image), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control77))
            
        ' Two TabPage entries whose builders set the same class. This theme therefore renders
        ' "TableTabPage" and "TableTabPageMaxSize" alike.
        __controlSkins(__BuildControl__control78_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.TabPage), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control78))
            
        __controlSkins(__BuildControl__control79_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.TabPage), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control79))
            
        ' Two Message entries whose builders set no property. A Message with either SkinID matches
        ' a key here but receives no theme values.
        __controlSkins(__BuildControl__control80_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Message), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control80))
            
        __controlSkins(__BuildControl__control81_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Message), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control81))
            
        ' Three Image entries that all show Loading.gif. The default and grid versions add an
        ' inline relative offset, and the monitor restarting version does not.
        __controlSkins(__BuildControl__control82_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Image), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control82))
            
        __controlSkins(__BuildControl__control83_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Image), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control83))
            
        __controlSkins(__BuildControl__control84_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.Image), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control84))
            
        ' The CodeEditor builder reuses "TextAreaLargeScript", so CSS written for that class
        ' styles both the large script text box and the code editor.
        __controlSkins(__BuildControl__control85_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.CodeEditor), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control85))
            
        ' The DropDownList builder sets nothing. AdvancedDropDownList, next, is a separate type
        ' with its own key and gets the custom skin instead.
        __controlSkins(__BuildControl__control86_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.DropDownList), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control86))
            
        __controlSkins(__BuildControl__control87_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.AdvancedDropDownList), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control87))
            
        ' RadMultiPage and the RadPageView entries below are sized to full height. Their
        ' percentage heights depend on the height chain of the elements around them.
        __controlSkins(__BuildControl__control88_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadMultiPage), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control88))
            
        ' Loading panel entry. Its builder sets display timing and transparency, not position or
        ' content.
        __controlSkins(__BuildControl__control89_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadAjaxLoadingPanel), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control89))
            
        ' Two RadPageView entries. "RadPageView" sets a height and a class, while "PageViewPadded"
        ' sets a raw class attribute and nothing else.
        __controlSkins(__BuildControl__control90_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadPageView), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control90))
            
        __controlSkins(__BuildControl__control91_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadPageView), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control91))
            
        ' The WindowManager builder sets no property. Windows opened through a manager with this
        ' SkinID get no values from this theme.
        __controlSkins(__BuildControl__control92_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadWindowManager), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control92))
            
        ' First of two RadPanelBar entries. This one fills its container, and the "PanelBar" entry
        ' further down fixes a 228 px width and applies the custom skin.
        __controlSkins(__BuildControl__control93_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadPanelBar), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control93))
            
        __controlSkins(__BuildControl__control94_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadTabStrip), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control94))
            
        __controlSkins(__BuildControl__control95_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadPane), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control95))
            
        ' RadPane and RadSplitter entries. Both builders set "SolneZa_AutoHeight", and only the
        ' splitter also sets the custom skin and full size.
        __controlSkins(__BuildControl__control96_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadSplitter), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control96))
            
        ' Two RadGrid entries on the SDK grid type. "Grid" enables sorting and filtering, and
        ' "SimpleGrid" leaves both as the control or markup has them.
        __controlSkins(__BuildControl__control97_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.RadGrid), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control97))
            
        __controlSkins(__BuildControl__control98_skinKey) = New System.Web.UI.ControlSkin(GetType(SolneZa.SDK.Web.UI.RadGrid), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control98))
            
        __controlSkins(__BuildControl__control99_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadScheduler), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control99))
            
        ' Second RadPanelBar entry. Its key differs from the "RadPanelbar" key by its SkinID, so
        ' the two never replace each other in the table.
        __controlSkins(__BuildControl__control100_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadPanelBar), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control100))
            
        __controlSkins(__BuildControl__control101_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadTreeView), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control101))
            
        ' The last entry brings the table to 101 skins, the count the dictionary was sized for.
        ' More entries still fit, because the dictionary grows as needed.
        __controlSkins(__BuildControl__control102_skinKey) = New System.Web.UI.ControlSkin(GetType(Telerik.Web.UI.RadListBox), New System.Web.UI.ControlSkinDelegate(AddressOf __BuildControl__control102))
            
        ' The flag is Shared, so it turns True on the first construction and stays True. Later
        ' constructions skip this block, which sets nothing else, and the skin table above is
        ' filled on every construction regardless.
        If Not __initialized Then
            __initialized = True
            
        End If

    End Sub

    ''' <summary>
    ''' Folder that relative URLs in skins would resolve against. Every image and style path in this
    ''' class is application-rooted with "~", so each one resolves from the site root instead.
    ''' Several point into the Default theme's folder, which therefore has to stay deployed
    ''' alongside this one.
    ''' </summary>
    Protected Overrides ReadOnly Property AppRelativeTemplateSourceDirectory() As String
        Get
            ' A fixed string. Renaming or moving the theme folder means changing this value
            ' together with the "~/App_Themes/MVC/" paths in the style sheet list and in the
            ' builders.
            Return "/App_Themes/MVC/"

        End Get

    End Property

    ''' <summary>
    ''' ASP.NET looks up this table by key when it skins each control. This is the instance table
    ''' the constructor fills.
    ''' </summary>
    Protected Overrides ReadOnly Property ControlSkins() As System.Collections.IDictionary
        Get
            ' Returns the field itself, not a copy. Anything added to or removed from this
            ' dictionary after construction changes what later lookups on this instance find.
            Return __controlSkins

        End Get

    End Property

    ''' <summary>
    ''' Returns the list above, so every page on this theme links all of these sheets, whether or
    ''' not it uses the controls they style.
    ''' </summary>
    Protected Overrides ReadOnly Property LinkedStyleSheets() As String()
        Get
            ' Returns the array field itself, so every caller receives this instance's own array
            ' rather than a fresh one.
            Return __linkedStyleSheets

        End Get

    End Property

    ''' <summary>
    ''' One flag is shared by every MVC instance in the application domain. The constructor sets it
    ''' on its first run, and nothing in this class resets it.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Sized for the 101 skins added in the constructor, control2 through control102. At that size
    ''' it starts out as a hash table instead of a small list that has to switch over as entries are
    ''' added.
    ''' </summary>
    Private __controlSkins As New System.Collections.Specialized.HybridDictionary(101)

    ''' <summary>
    ''' Sheets are linked in the order listed, so for rules of equal specificity a later file
    ''' overrides an earlier one; SolneZa.css and Theme.css come last. The list runs alphabetically
    ''' by path, so adding a file in alphabetical position also changes which rules win.
    ''' </summary>
    Private __linkedStyleSheets() As String = New String() {"~/App_Themes/MVC/Controls/Button.css", "~/App_Themes/MVC/Controls/CheckBox.css", "~/App_Themes/MVC/Controls/Container.css", "~/App_Themes/MVC/Controls/DropDownList.css", "~/App_Themes/MVC/Controls/DynamicForm.css", "~/App_Themes/MVC/Controls/GridEdit.css", "~/App_Themes/MVC/Controls/HyperLink.css", "~/App_Themes/MVC/Controls/Label.css", "~/App_Themes/MVC/Controls/Meter.css", "~/App_Themes/MVC/Controls/Rad/BreadCrumb.css", "~/App_Themes/MVC/Controls/Rad/ComboBox.css", "~/App_Themes/MVC/Controls/Rad/Grid.css", "~/App_Themes/MVC/Controls/Rad/ListBox.css", "~/App_Themes/MVC/Controls/Rad/PageIcons.css", "~/App_Themes/MVC/Controls/Rad/PanelBar.css", "~/App_Themes/MVC/Controls/Rad/Scheduler.css", "~/App_Themes/MVC/Controls/Rad/SiteMap.css", "~/App_Themes/MVC/Controls/Rad/Splitter.css", "~/App_Themes/MVC/Controls/Rad/TabStrip.css", "~/App_Themes/MVC/Controls/Rad/ToolBar.css", "~/App_Themes/MVC/Controls/Rad/TreeView.css", "~/App_Themes/MVC/Controls/Rad/Widget.css", "~/App_Themes/MVC/Controls/Rad/Window/Skins/Default/Window.css", "~/App_Themes/MVC/Controls/RadioButton.css", "~/App_Themes/MVC/Controls/Table.css", "~/App_Themes/MVC/Controls/TextBox.css", "~/App_Themes/MVC/Controls/TreeView.Containers.css", "~/App_Themes/MVC/Remote/Upload.css", "~/App_Themes/MVC/TaskScheduler.css", "~/App_Themes/MVC/SolneZa.css", "~/App_Themes/MVC/Theme.css"}

    ''' <summary>
    ''' Shared keys are built when the type is first initialized, before any instance constructor
    ''' reads them.
    ''' </summary>
    Shared __BuildControl__control2_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.CheckBox), "CheckBox")

    ''' <summary>
    ''' The first argument is the exact runtime type and the second is the SkinID a control must
    ''' carry. A control matches this entry only when both are equal.
    ''' </summary>
    Shared __BuildControl__control3_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.RadioButton), "RadioButton")

    ''' <summary>
    ''' First of eight Button keys. They share one type, so the SkinID alone picks which two-class
    ''' CssClass a button receives.
    ''' </summary>
    Shared __BuildControl__control4_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Button), "NormalButton")

    ''' <summary>
    ''' CancelButton for the Button type. A toolbar cancel item uses the "TabToolBarCancelButton"
    ''' SkinID instead, under a different type.
    ''' </summary>
    Shared __BuildControl__control5_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Button), "CancelButton")

    Shared __BuildControl__control6_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Button), "DeleteButton")

    Shared __BuildControl__control7_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Button), "SaveButton")

    Shared __BuildControl__control8_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Button), "OKButton")

    Shared __BuildControl__control9_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Button), "UploadButton")

    Shared __BuildControl__control10_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Button), "RefreshButton")

    Shared __BuildControl__control11_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Button), "DownloadButton")

    ''' <summary>
    ''' First of eighteen RadToolBarButton keys. The SkinIDs share the "TabToolBar" prefix, and each
    ''' matches one icon builder.
    ''' </summary>
    Shared __BuildControl__control12_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadToolBarButton), "TabToolBarDeleteButton")

    Shared __BuildControl__control13_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadToolBarButton), "TabToolBarCompressButton")

    Shared __BuildControl__control14_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadToolBarButton), "TabToolBarSaveButton")

    Shared __BuildControl__control15_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadToolBarButton), "TabToolBarNewButton")

    Shared __BuildControl__control16_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadToolBarButton), "TabToolBarRefreshButton")

    Shared __BuildControl__control17_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadToolBarButton), "TabToolBarInfoButton")

    Shared __BuildControl__control18_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadToolBarButton), "TabToolBarOKButton")

    Shared __BuildControl__control19_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadToolBarButton), "TabToolBarDownloadButton")

    Shared __BuildControl__control20_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadToolBarButton), "TabToolBarLinkButton")

    Shared __BuildControl__control21_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadToolBarButton), "TabToolBarUploadButton")

    Shared __BuildControl__control22_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadToolBarButton), "TabToolBarCancelButton")

    Shared __BuildControl__control23_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadToolBarButton), "TabToolBarNewFolderButton")

    Shared __BuildControl__control24_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadToolBarButton), "TabToolBarCopyButton")

    ''' <summary>
    ''' This SkinID's builder uses a file named ToolBarRemoteConsole.png, whose name differs from
    ''' the SkinID. Search by the file name when swapping the icon.
    ''' </summary>
    Shared __BuildControl__control25_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadToolBarButton), "TabToolBarConsoleButton")

    Shared __BuildControl__control26_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadToolBarButton), "TabToolBarServerButton")

    Shared __BuildControl__control27_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadToolBarButton), "TabToolBarPackageButton")

    Shared __BuildControl__control28_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadToolBarButton), "TabToolBarGameButton")

    Shared __BuildControl__control29_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadToolBarButton), "TabToolBarRemoveButton")

    ''' <summary>
    ''' This SkinID is also used for the RadToolBarButton entry above. The keys stay distinct
    ''' because the type is part of the key, and both builders set the same icon.
    ''' </summary>
    Shared __BuildControl__control30_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.ToolBarCancelButton), "TabToolBarCancelButton")

    ''' <summary>
    ''' The plain "Panel" key. AjaxPanel's builder assigns the same "Panel" class under its own key.
    ''' </summary>
    Shared __BuildControl__control31_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Panel), "Panel")

    ''' <summary>
    ''' The header and footer panel keys are on the same Panel type as "Panel", so a panel's SkinID
    ''' chooses among three looks and two widths.
    ''' </summary>
    Shared __BuildControl__control32_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Panel), "TableHeaderPanel")

    Shared __BuildControl__control33_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Panel), "TableFooterPanel")

    ''' <summary>
    ''' First of seven NumericTextBox keys. The actual limits for each SkinID are in its builder,
    ''' not in the SkinID text.
    ''' </summary>
    Shared __BuildControl__control34_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.NumericTextBox), "NumericTextBox")

    Shared __BuildControl__control35_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.NumericTextBox), "NumericTextBox09")

    Shared __BuildControl__control36_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.NumericTextBox), "NumericTextBoxUInt")

    Shared __BuildControl__control37_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.NumericTextBox), "NumericTextBoxInt")

    Shared __BuildControl__control38_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.NumericTextBox), "NumericTextBoxMaxInt")

    Shared __BuildControl__control39_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.NumericTextBox), "NumericTextBoxULong")

    Shared __BuildControl__control40_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.NumericTextBox), "NumericTextBoxBuffer")

    ''' <summary>
    ''' The only MaskedTextBox key. A masked box with any other SkinID gets no theme values.
    ''' </summary>
    Shared __BuildControl__control41_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.MaskedTextBox), "MaskedTextBox")

    ''' <summary>
    ''' First of eight Label keys on one type. Several SkinIDs map to classes spelled differently
    ''' from the SkinID itself.
    ''' </summary>
    Shared __BuildControl__control42_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Label), "Label")

    Shared __BuildControl__control43_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Label), "LabelSlider")

    Shared __BuildControl__control44_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Label), "LabelSliderName")

    Shared __BuildControl__control45_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Label), "IconHeaderLabel")

    Shared __BuildControl__control46_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Label), "MessageLabel")

    Shared __BuildControl__control47_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Label), "ErrorLabel")

    Shared __BuildControl__control48_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Label), "WarningLabel")

    ''' <summary>
    ''' This key matches table header labels, but its builder assigns nothing, so such labels keep
    ''' their markup values.
    ''' </summary>
    Shared __BuildControl__control49_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Label), "TableHeaderLabel")

    Shared __BuildControl__control50_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.AjaxPanel), "AjaxPanel")

    ''' <summary>
    ''' Two HyperLink keys. "HyperLink" and "HyperLinkCommand" produce classes with the same names
    ''' as their SkinIDs.
    ''' </summary>
    Shared __BuildControl__control51_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.HyperLink), "HyperLink")

    Shared __BuildControl__control52_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.HyperLink), "HyperLinkCommand")

    Shared __BuildControl__control53_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.LinkButton), "LinkButton")

    Shared __BuildControl__control54_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.DialogLinkButton), "DialogLinkButton")

    ''' <summary>
    ''' First of five TextBox keys. Whether a box renders as a text area depends on its TextMode in
    ''' markup, not on which of these SkinIDs it carries.
    ''' </summary>
    Shared __BuildControl__control55_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.TextBox), "TextBox")

    Shared __BuildControl__control56_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.TextBox), "TextArea")

    Shared __BuildControl__control57_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.TextBox), "TextAreaWrap")

    Shared __BuildControl__control58_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.TextBox), "TextAreaLargeScript")

    Shared __BuildControl__control59_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.TextBox), "TextAreaLargeText")

    ''' <summary>
    ''' First of seven ImageButton keys with icon-only builders. Four more ImageButton keys for grid
    ''' exports come later, so ImageButton has eleven in all.
    ''' </summary>
    Shared __BuildControl__control60_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.ImageButton), "FileManRename")

    Shared __BuildControl__control61_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.ImageButton), "FileManEdit")

    Shared __BuildControl__control62_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.ImageButton), "FileManDownload")

    Shared __BuildControl__control63_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.ImageButton), "FileManExtract")

    Shared __BuildControl__control64_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.ImageButton), "FileManFav")

    Shared __BuildControl__control65_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.ImageButton), "FileManNotFav")

    Shared __BuildControl__control66_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.ImageButton), "DockConfig")

    ''' <summary>
    ''' Two Image keys for grid icons. Image also has keys further on, giving ten Image entries in
    ''' total.
    ''' </summary>
    Shared __BuildControl__control67_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Image), "GridImageUpdate")

    Shared __BuildControl__control68_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Image), "GridImageCancel")

    ''' <summary>
    ''' The four export keys are ImageButtons, so they post back when clicked. The grid update and
    ''' cancel keys above are plain Images.
    ''' </summary>
    Shared __BuildControl__control69_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.ImageButton), "GridExportExcel")

    Shared __BuildControl__control70_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.ImageButton), "GridExportWord")

    Shared __BuildControl__control71_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.ImageButton), "GridExportText")

    Shared __BuildControl__control72_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.ImageButton), "GridExportPDF")

    ''' <summary>
    ''' First of four service action image keys. All four builders share one class and take their
    ''' files from this theme's Buttons folder.
    ''' </summary>
    Shared __BuildControl__control73_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Image), "ImageStart")

    Shared __BuildControl__control74_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Image), "ImageRestart")

    Shared __BuildControl__control75_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Image), "ImageStop")

    Shared __BuildControl__control76_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Image), "ImageManage")

    ''' <summary>
    ''' "FileManFav" also names an ImageButton skin, and the differing type keeps the two keys
    ''' apart. This Image version shows the same Favorite.png and leaves out any CSS class.
    ''' </summary>
    Shared __BuildControl__control77_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Image), "FileManFav")

    ''' <summary>
    ''' Two TabPage keys whose builders set the same class. Under this theme, the SkinID choice
    ''' between them changes nothing.
    ''' </summary>
    Shared __BuildControl__control78_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.TabPage), "TableTabPage")

    Shared __BuildControl__control79_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.TabPage), "TableTabPageMaxSize")

    ''' <summary>
    ''' Two Message keys. Both builders leave the control unchanged.
    ''' </summary>
    Shared __BuildControl__control80_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Message), "Message")

    Shared __BuildControl__control81_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Message), "GridMessage")

    ''' <summary>
    ''' Three loading image keys on the Image type. They share one GIF and differ only in whether an
    ''' inline offset is added.
    ''' </summary>
    Shared __BuildControl__control82_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Image), "DefaultLoadingImage")

    Shared __BuildControl__control83_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Image), "MonitorRestartingImage")

    Shared __BuildControl__control84_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.Image), "GridLoadingImage")

    ''' <summary>
    ''' The CodeEditor key. Its builder shares a class with the "TextAreaLargeScript" TextBox skin.
    ''' </summary>
    Shared __BuildControl__control85_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.CodeEditor), "CodeEditor")

    Shared __BuildControl__control86_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.DropDownList), "DropDownList")

    ''' <summary>
    ''' The AdvancedDropDownList key is on its own type, so a plain DropDownList never receives the
    ''' custom skin set for this one.
    ''' </summary>
    Shared __BuildControl__control87_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.AdvancedDropDownList), "AdvancedDropDownList")

    Shared __BuildControl__control88_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadMultiPage), "RadMultiPage")

    ''' <summary>
    ''' The loading panel key. Its builder tunes timing and transparency only.
    ''' </summary>
    Shared __BuildControl__control89_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadAjaxLoadingPanel), "DefaultLoadingPanel")

    Shared __BuildControl__control90_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadPageView), "RadPageView")

    ''' <summary>
    ''' "PageViewPadded" is the second RadPageView key. Its builder writes the class as a raw
    ''' attribute instead of setting CssClass.
    ''' </summary>
    Shared __BuildControl__control91_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadPageView), "PageViewPadded")

    Shared __BuildControl__control92_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadWindowManager), "WindowManager")

    ''' <summary>
    ''' "RadPanelbar" and "PanelBar" are different SkinIDs on the same RadPanelBar type, and they
    ''' select a fluid width and a fixed 228 px width respectively.
    ''' </summary>
    Shared __BuildControl__control93_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadPanelBar), "RadPanelbar")

    Shared __BuildControl__control94_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadTabStrip), "RadTabStrip")

    Shared __BuildControl__control95_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadPane), "RadPane")

    Shared __BuildControl__control96_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadSplitter), "RadSplitter")

    ''' <summary>
    ''' Two RadGrid keys on the SDK grid type. Both builders apply the custom skin and the Default
    ''' theme's grid images.
    ''' </summary>
    Shared __BuildControl__control97_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.RadGrid), "Grid")

    Shared __BuildControl__control98_skinKey As Object = CreateSkinKey(GetType(SolneZa.SDK.Web.UI.RadGrid), "SimpleGrid")

    Shared __BuildControl__control99_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadScheduler), "RadScheduler")

    Shared __BuildControl__control100_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadPanelBar), "PanelBar")

    ''' <summary>
    ''' The RadTreeView key. Its builder passes three settings as string attributes alongside the
    ''' custom skin.
    ''' </summary>
    Shared __BuildControl__control101_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadTreeView), "RadTreeView")

    Shared __BuildControl__control102_skinKey As Object = CreateSkinKey(GetType(Telerik.Web.UI.RadListBox), "RadListBox")

    ''' <summary>
    ''' Each builder receives the control being skinned, converts it to the type its key names, sets
    ''' its properties and returns the same control.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control2(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.CheckBox)
        __ctrl.CssClass = "CheckBox"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Builder for the RadioButton key. Under a Theme its class replaces any CssClass in markup.
    ''' Under a StyleSheetTheme it is used only when markup leaves CssClass unset. Like every
    ''' builder here it carries DebuggerNonUserCode, so with Just My Code enabled the debugger steps
    ''' over it unless a breakpoint is set inside.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control3(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.RadioButton
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.RadioButton)
        __ctrl.CssClass = "RadioButton"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Builder for Button "NormalButton". Because the class is a space-separated pair, CSS can
    ''' target ".Button" for all eight variants or ".Button.NormalButton" for this one alone.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control4(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Button
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Button)
        ' Two classes: the shared "Button" class, so common rules reach every variant, plus one
        ' naming the kind, which adds to or overrides them.
        __ctrl.CssClass = "Button NormalButton"

        Return __ctrl

    End Function

    ''' <summary>
    ''' "CancelButton" follows the same two-class pattern. Only the second class changes, so shared
    ''' rules still reach it through ".Button".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control5(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Button
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Button)
        __ctrl.CssClass = "Button CancelButton"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control6(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Button
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Button)
        __ctrl.CssClass = "Button DeleteButton"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control7(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Button
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Button)
        __ctrl.CssClass = "Button SaveButton"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control8(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Button
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Button)
        __ctrl.CssClass = "Button OKButton"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control9(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Button
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Button)
        __ctrl.CssClass = "Button UploadButton"

        Return __ctrl

    End Function

    ''' <summary>
    ''' "RefreshButton" and "DownloadButton" complete the eight Button variants. Each differs from
    ''' the others only in the second class name.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control10(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Button
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Button)
        __ctrl.CssClass = "Button RefreshButton"

        Return __ctrl

    End Function

    ''' <summary>
    ''' The last Button builder. None of the eight sets Text, Width, CausesValidation or any
    ''' handler, so those come entirely from markup or page code.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control11(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Button
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Button)
        __ctrl.CssClass = "Button DownloadButton"

        Return __ctrl

    End Function

    ''' <summary>
    ''' First of the eighteen toolbar builders. Each sets only ImageUrl, so item text, tooltip and
    ''' command values come from markup.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control12(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadToolBarButton
        __ctrl = CType(ctrl, Telerik.Web.UI.RadToolBarButton)
        ' Toolbar icons load from the Default theme's image folder, not from this theme's folder.
        __ctrl.ImageUrl = "~/App_Themes/Default/Images/ControlPanel/Buttons/ToolBarDelete.png"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Same single-property pattern. Only the file name differs between these toolbar builders, and
    ''' every path points into the same Default theme Buttons folder.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control13(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadToolBarButton
        __ctrl = CType(ctrl, Telerik.Web.UI.RadToolBarButton)
        __ctrl.ImageUrl = "~/App_Themes/Default/Images/ControlPanel/Buttons/ToolBarCompress.png"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control14(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadToolBarButton
        __ctrl = CType(ctrl, Telerik.Web.UI.RadToolBarButton)
        __ctrl.ImageUrl = "~/App_Themes/Default/Images/ControlPanel/Buttons/ToolBarSave.png"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control15(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadToolBarButton
        __ctrl = CType(ctrl, Telerik.Web.UI.RadToolBarButton)
        __ctrl.ImageUrl = "~/App_Themes/Default/Images/ControlPanel/Buttons/ToolBarNew.png"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control16(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadToolBarButton
        __ctrl = CType(ctrl, Telerik.Web.UI.RadToolBarButton)
        __ctrl.ImageUrl = "~/App_Themes/Default/Images/ControlPanel/Buttons/ToolBarRefresh.png"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control17(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadToolBarButton
        __ctrl = CType(ctrl, Telerik.Web.UI.RadToolBarButton)
        __ctrl.ImageUrl = "~/App_Themes/Default/Images/ControlPanel/Buttons/ToolBarInfo.png"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control18(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadToolBarButton
        __ctrl = CType(ctrl, Telerik.Web.UI.RadToolBarButton)
        __ctrl.ImageUrl = "~/App_Themes/Default/Images/ControlPanel/Buttons/ToolBarOK.png"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control19(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadToolBarButton
        __ctrl = CType(ctrl, Telerik.Web.UI.RadToolBarButton)
        __ctrl.ImageUrl = "~/App_Themes/Default/Images/ControlPanel/Buttons/ToolBarDownload.png"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control20(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadToolBarButton
        __ctrl = CType(ctrl, Telerik.Web.UI.RadToolBarButton)
        __ctrl.ImageUrl = "~/App_Themes/Default/Images/ControlPanel/Buttons/ToolBarLink.png"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control21(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadToolBarButton
        __ctrl = CType(ctrl, Telerik.Web.UI.RadToolBarButton)
        __ctrl.ImageUrl = "~/App_Themes/Default/Images/ControlPanel/Buttons/ToolBarUpload.png"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control22(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadToolBarButton
        __ctrl = CType(ctrl, Telerik.Web.UI.RadToolBarButton)
        __ctrl.ImageUrl = "~/App_Themes/Default/Images/ControlPanel/Buttons/ToolBarCancel.png"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control23(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadToolBarButton
        __ctrl = CType(ctrl, Telerik.Web.UI.RadToolBarButton)
        __ctrl.ImageUrl = "~/App_Themes/Default/Images/ControlPanel/Buttons/ToolBarNewFolder.png"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control24(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadToolBarButton
        __ctrl = CType(ctrl, Telerik.Web.UI.RadToolBarButton)
        __ctrl.ImageUrl = "~/App_Themes/Default/Images/ControlPanel/Buttons/ToolBarCopy.png"

        Return __ctrl

    End Function

    ''' <summary>
    ''' The SkinID "TabToolBarConsoleButton" loads ToolBarRemoteConsole.png, so the file and the
    ''' SkinID do not share a name.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control25(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadToolBarButton
        __ctrl = CType(ctrl, Telerik.Web.UI.RadToolBarButton)
        __ctrl.ImageUrl = "~/App_Themes/Default/Images/ControlPanel/Buttons/ToolBarRemoteConsole.png"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control26(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadToolBarButton
        __ctrl = CType(ctrl, Telerik.Web.UI.RadToolBarButton)
        __ctrl.ImageUrl = "~/App_Themes/Default/Images/ControlPanel/Buttons/ToolBarServer.png"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control27(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadToolBarButton
        __ctrl = CType(ctrl, Telerik.Web.UI.RadToolBarButton)
        __ctrl.ImageUrl = "~/App_Themes/Default/Images/ControlPanel/Buttons/ToolBarPackage.png"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control28(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadToolBarButton
        __ctrl = CType(ctrl, Telerik.Web.UI.RadToolBarButton)
        __ctrl.ImageUrl = "~/App_Themes/Default/Images/ControlPanel/Buttons/ToolBarGame.png"

        Return __ctrl

    End Function

    ''' <summary>
    ''' The last RadToolBarButton builder. Removing the Default theme's ControlPanel/Buttons folder
    ''' would leave all eighteen toolbar icons, and the ToolBarCancelButton icon, without images.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control29(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadToolBarButton
        __ctrl = CType(ctrl, Telerik.Web.UI.RadToolBarButton)
        __ctrl.ImageUrl = "~/App_Themes/Default/Images/ControlPanel/Buttons/ToolBarRemove.png"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Builder for the ToolBarCancelButton type. It casts to that type, so it serves only the
    ''' ToolBarCancelButton key, even though it shares an image and SkinID with a RadToolBarButton
    ''' entry.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control30(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.ToolBarCancelButton
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.ToolBarCancelButton)
        ' Same image as the TabToolBarCancelButton skin for RadToolBarButton, so both kinds of
        ' cancel button look alike.
        __ctrl.ImageUrl = "~/App_Themes/Default/Images/ControlPanel/Buttons/ToolBarCancel.png"

        Return __ctrl

    End Function

    ''' <summary>
    ''' The plain Panel builder sets only the class and no width. The header and footer panel
    ''' builders that follow also force full width.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control31(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Panel
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Panel)
        __ctrl.CssClass = "Panel"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Table header panel. Under a Theme, the 100% width replaces any width written on the panel in
    ''' markup.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control32(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Panel
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Panel)
        ' The class is "HeaderPanel", not the SkinID name. At 100% width the panel spans its
        ' container.
        __ctrl.CssClass = "HeaderPanel"
        __ctrl.Width = New System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Percentage)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Table footer panel. The only differences from the header builder are the class name and the
    ''' SkinID it serves.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control33(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Panel
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Panel)
        ' Class "FooterPanel" at full width, matching the header panel above.
        __ctrl.CssClass = "FooterPanel"
        __ctrl.Width = New System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Percentage)

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control34(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.NumericTextBox)
        __ctrl.CssClass = "TextBox"
        ' Only a class and the text "0" are set here. Range, length and number format come from
        ' the control itself or from markup.
        __ctrl.EmptyMessage = "0"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Single digit box. For example, "7" fits both the length and the 0 to 9 range, while "12" is
    ''' two characters and also above 9.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control35(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.NumericTextBox)
        ' This skin and the ones below share the "TextBox" class with plain text boxes, so changes
        ' to that class affect both.
        __ctrl.CssClass = "TextBox"
        ' "5" is only the EmptyMessage text. The accepted values are bounded by MinValue and
        ' MaxValue below, so the text and the range are independent.
        __ctrl.EmptyMessage = "5"
        ' MaxLength 1 with a range of 0 to 9 allows exactly one digit.
        __ctrl.MaxLength = 1
        __ctrl.MaxValue = 9.0R
        __ctrl.MinValue = 0.0R
        ' An empty group separator keeps digits ungrouped, for example "65535" instead of
        ' "65,535", so the text length matches the digit counts used for MaxLength.
        __ctrl.NumberFormat.GroupSeparator = ""
        ' Zero decimal digits limits input to whole numbers.
        __ctrl.NumberFormat.DecimalDigits = 0
        ' Fixed 100 px width. The skins without a Width take their width from CSS or markup.
        __ctrl.Width = New System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Pixel)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Example: 70000 has five digits, so it passes MaxLength 5 but still exceeds MaxValue 65535.
    ''' The length limit alone does not bound the value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control36(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.NumericTextBox)
        __ctrl.CssClass = "TextBox"
        __ctrl.EmptyMessage = "0"
        __ctrl.MaxLength = 5
        ' 65535 = 2^16 − 1 has five digits, which matches MaxLength 5. MinValue 0 rejects negative
        ' numbers.
        __ctrl.MaxValue = 65535.0R
        __ctrl.MinValue = 0.0R
        __ctrl.NumberFormat.GroupSeparator = ""
        __ctrl.NumberFormat.DecimalDigits = 0
        __ctrl.Width = New System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Pixel)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Example: 40000 is above MaxValue and −40000 is below MinValue, while 0 is inside the range
    ''' and matches the EmptyMessage text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control37(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.NumericTextBox)
        __ctrl.CssClass = "TextBox"
        __ctrl.EmptyMessage = "0"
        __ctrl.MaxLength = 5
        ' Symmetric range of −32767 to 32767. No Width is set, unlike the two skins above.
        __ctrl.MaxValue = 32767.0R
        __ctrl.MinValue = -32767.0R
        __ctrl.NumberFormat.GroupSeparator = ""
        __ctrl.NumberFormat.DecimalDigits = 0

        Return __ctrl

    End Function

    ''' <summary>
    ''' Example: 3000000000 is ten digits, so MaxLength 10 lets it be typed, but it exceeds MaxValue
    ''' 2147483647 by 852516353.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control38(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.NumericTextBox)
        __ctrl.CssClass = "TextBox"
        __ctrl.EmptyMessage = "0"
        __ctrl.MaxLength = 10
        ' 2147483647 is Int32.MaxValue and has ten digits, which matches MaxLength 10. MinValue 0
        ' keeps the range non-negative.
        __ctrl.MaxValue = 2147483647.0R
        __ctrl.MinValue = 0.0R
        __ctrl.NumberFormat.GroupSeparator = ""
        __ctrl.NumberFormat.DecimalDigits = 0

        Return __ctrl

    End Function

    ''' <summary>
    ''' Like the other bounded skins, MaxValue and MinValue take Double literals, written with the R
    ''' suffix. No Width is set here, unlike the first two bounded skins.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control39(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.NumericTextBox)
        __ctrl.CssClass = "TextBox"
        __ctrl.EmptyMessage = "0"
        ' MaxLength 20 matches the twenty digits of UInt64.MaxValue, the maximum set below.
        __ctrl.MaxLength = 20
        __ctrl.MaxValue = 18446744073709551615.0R
        __ctrl.MinValue = 0.0R
        __ctrl.NumberFormat.GroupSeparator = ""
        __ctrl.NumberFormat.DecimalDigits = 0

        Return __ctrl

    End Function

    ''' <summary>
    ''' Example: 2000000 has seven digits and passes MaxLength 7 but exceeds MaxValue 1048576, and
    ''' 65535 falls one short of MinValue 65536.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control40(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.NumericTextBox)
        __ctrl.CssClass = "TextBox"
        ' The EmptyMessage text 196608 = 3 × 65536, which lies inside the range below.
        __ctrl.EmptyMessage = "196608"
        ' MaxLength 7 fits the seven digits of the largest allowed value, 1048576.
        __ctrl.MaxLength = 7
        ' Range 65536 (2^16) to 1048576 (2^20). Any value below 65536 falls outside it.
        __ctrl.MaxValue = 1048576.0R
        __ctrl.MinValue = 65536.0R
        __ctrl.NumberFormat.GroupSeparator = ""
        __ctrl.NumberFormat.DecimalDigits = 0

        Return __ctrl

    End Function

    ''' <summary>
    ''' MaskedTextBox builder. The mask pattern is not set here, so markup has to supply it; this
    ''' skin adds only the blur behavior and the shared text box class.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control41(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.MaskedTextBox
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.MaskedTextBox)
        ' HideOnBlur is set to False so the mask stays in place when focus leaves the box.
        __ctrl.HideOnBlur = false
        __ctrl.CssClass = "TextBox"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Label builder with class "Label". No Label skin here sets Text or Visible, so those stay
    ''' with markup and page code.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control42(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Label
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Label)
        __ctrl.CssClass = "Label"

        Return __ctrl

    End Function

    ''' <summary>
    ''' "LabelSlider" and the next skin use classes spelled exactly like their SkinIDs, unlike the
    ''' message and warning labels further on.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control43(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Label
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Label)
        __ctrl.CssClass = "LabelSlider"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control44(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Label
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Label)
        __ctrl.CssClass = "LabelSliderName"

        Return __ctrl

    End Function

    ''' <summary>
    ''' "IconHeaderLabel" sets a class of the same name. Any icon it shows has to come from that
    ''' class's CSS, since no image is set here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control45(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Label
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Label)
        __ctrl.CssClass = "IconHeaderLabel"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control46(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Label
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Label)
        ' SkinID "MessageLabel" sets the class "LabelMessage"; the word order is reversed.
        __ctrl.CssClass = "LabelMessage"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control47(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Label
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Label)
        ' Error labels use the prefixed class "SolneZa_ErrorLabel", not a Label… name.
        __ctrl.CssClass = "SolneZa_ErrorLabel"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control48(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Label
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Label)
        ' SkinID "WarningLabel" sets the class "LabelWarning".
        __ctrl.CssClass = "LabelWarning"

        Return __ctrl

    End Function

    ''' <summary>
    ''' The TableHeaderLabel builder casts and returns the label without assigning anything.
    ''' Applying this skin therefore changes no property of the label.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control49(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Label
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Label)

        Return __ctrl

    End Function

    ''' <summary>
    ''' AjaxPanel builder. It combines layout, height and class, with client event wiring, so a
    ''' style change and a script change can both trace back here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control50(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.AjaxPanel
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.AjaxPanel)
        ' A 100% height resolves only when the panel's ancestors have explicit heights. Otherwise
        ' the height follows the content.
        __ctrl.Height = New System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Percentage)
        ' Uses the same "Panel" class as the plain Panel skin, so the two look alike.
        __ctrl.CssClass = "Panel"
        ' These are names of client-side functions, and the AJAX framework calls them by name on
        ' each request start and response end. Any page using this skin must define both globally
        ' in script.
        __ctrl.ClientEvents.OnRequestStart = "GlobalAjaxRequestStart"
        __ctrl.ClientEvents.OnResponseEnd = "GlobalAjaxResponseEnd"

        Return __ctrl

    End Function

    ''' <summary>
    ''' HyperLink builder with class only. NavigateUrl, Target and Text stay with markup.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control51(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.HyperLink
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.HyperLink)
        __ctrl.CssClass = "HyperLink"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Same type as the "HyperLink" skin but with class "HyperLinkCommand", which the LinkButton
    ''' and DialogLinkButton skins also assign.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control52(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.HyperLink
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.HyperLink)
        __ctrl.CssClass = "HyperLinkCommand"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control53(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.LinkButton)
        ' LinkButton and DialogLinkButton reuse the "HyperLinkCommand" class, so they render like
        ' the HyperLinkCommand hyperlink.
        __ctrl.CssClass = "HyperLinkCommand"

        Return __ctrl

    End Function

    ''' <summary>
    ''' The DialogLinkButton builder is identical to the LinkButton one apart from the type it casts
    ''' to. Both must exist, because lookup is by exact type.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control54(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.DialogLinkButton
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.DialogLinkButton)
        __ctrl.CssClass = "HyperLinkCommand"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Single-line TextBox skin. "TextBox" is also the class assigned by every NumericTextBox skin
    ''' and by the MaskedTextBox skin, so rules for it reach all of them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control55(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.TextBox)
        __ctrl.CssClass = "TextBox"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control56(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.TextBox)
        ' "TextArea" and "TextAreaWrap" share one class and differ only in Wrap. Wrap affects only
        ' a multiline box, and this skin does not set TextMode, so the markup has to.
        __ctrl.Wrap = false
        __ctrl.CssClass = "TextArea"

        Return __ctrl

    End Function

    ''' <summary>
    ''' The wrapping counterpart of the "TextArea" skin. Its builder differs from that one only by
    ''' Wrap = True.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control57(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.TextBox)
        __ctrl.Wrap = true
        __ctrl.CssClass = "TextArea"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Large script text box. Three settings apply: its class, no wrapping, and the spellcheck
    ''' attribute, which is added to the control's rendered attributes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control58(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.TextBox)
        ' The CodeEditor skin uses this same class, so a style change here also affects the code
        ' editor.
        __ctrl.CssClass = "TextAreaLargeScript"
        __ctrl.Wrap = false
        ' Written as a raw HTML attribute so browsers do not underline script text as misspelled.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("spellcheck", "false")

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control59(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.TextBox)
        __ctrl.CssClass = "TextAreaLargeText"
        ' Large free text wraps, unlike the large script box above, where long lines stay
        ' unbroken.
        __ctrl.Wrap = true

        Return __ctrl

    End Function

    ''' <summary>
    ''' First of the file manager icon builders. None sets AlternateText, so any text alternative
    ''' has to come from markup.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control60(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.ImageButton
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.ImageButton)
        ' The file manager icons come from this theme's own folder, unlike the toolbar icons.
        ' Extract is a GIF, while the others are PNG.
        __ctrl.ImageUrl = "~/App_Themes/MVC/Images/ControlPanel/Other/Rename.png"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control61(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.ImageButton
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.ImageButton)
        __ctrl.ImageUrl = "~/App_Themes/MVC/Images/ControlPanel/Other/Edit.png"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control62(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.ImageButton
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.ImageButton)
        __ctrl.ImageUrl = "~/App_Themes/MVC/Images/ControlPanel/Other/Download.png"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control63(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.ImageButton
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.ImageButton)
        __ctrl.ImageUrl = "~/App_Themes/MVC/Images/ControlPanel/Other/Extract.gif"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Favorite.png is also used by the Image form of "FileManFav". Changing the path here does not
    ''' change that Image skin.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control64(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.ImageButton
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.ImageButton)
        __ctrl.ImageUrl = "~/App_Themes/MVC/Images/ControlPanel/Other/Favorite.png"

        Return __ctrl

    End Function

    ''' <summary>
    ''' The not-favorite icon is a separate skin from "FileManFav". The two builders differ only in
    ''' the image file.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control65(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.ImageButton
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.ImageButton)
        __ctrl.ImageUrl = "~/App_Themes/MVC/Images/ControlPanel/Other/NotFavorite.png"

        Return __ctrl

    End Function

    ''' <summary>
    ''' "DockConfig" takes its icon from MenuIcons/Base rather than the Other folder used by the
    ''' file manager icons. No Width or Height is set, so the image sizes itself unless CSS says
    ''' otherwise.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control66(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.ImageButton
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.ImageButton)
        __ctrl.ImageUrl = "~/App_Themes/MVC/Images/ControlPanel/MenuIcons/Base/Dock24x24.png"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control67(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Image
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Image)
        ' TextTop aligns the top of the image with the top of the tallest text in the line, so the
        ' grid update and cancel icons sit level with the cell text.
        __ctrl.ImageAlign = System.Web.UI.WebControls.ImageAlign.TextTop
        __ctrl.ImageUrl = "~/App_Themes/MVC/Controls/Rad/Grid/Update.gif"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Cancel counterpart of the grid update icon. It has the same alignment, with Cancel.gif from
    ''' the same folder.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control68(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Image
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Image)
        __ctrl.ImageAlign = System.Web.UI.WebControls.ImageAlign.TextTop
        __ctrl.ImageUrl = "~/App_Themes/MVC/Controls/Rad/Grid/Cancel.gif"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control69(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.ImageButton
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.ImageButton)
        ' The export icons come from this theme's Controls/Rad/Grid folder, while the grid skins
        ' take their ImagesPath from the Default theme.
        __ctrl.ImageUrl = "~/App_Themes/MVC/Controls/Rad/Grid/ExportExcel.gif"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control70(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.ImageButton
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.ImageButton)
        __ctrl.ImageUrl = "~/App_Themes/MVC/Controls/Rad/Grid/ExportWord.gif"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control71(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.ImageButton
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.ImageButton)
        __ctrl.ImageUrl = "~/App_Themes/MVC/Controls/Rad/Grid/ExportText.gif"

        Return __ctrl

    End Function

    ''' <summary>
    ''' The last export icon. Like the other three export skins, it sets only ImageUrl, so command
    ''' names and click handling come from markup.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control72(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.ImageButton
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.ImageButton)
        __ctrl.ImageUrl = "~/App_Themes/MVC/Controls/Rad/Grid/ExportPDF.gif"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control73(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Image
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Image)
        ' The start, restart, stop and manage images share this class. The Image "FileManFav" skin
        ' does not set it.
        __ctrl.CssClass = "SolneZa_ServiceActionImage"
        ' Start, Restart, Stop and Manage images all sit in this theme's ControlPanel/Buttons
        ' folder. The toolbar icons come from the Default theme instead.
        __ctrl.ImageUrl = "~/App_Themes/MVC/Images/ControlPanel/Buttons/Start.png"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Restart image. It has the same class as Start, Stop and Manage, so one CSS rule sizes or
    ''' spaces all four.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control74(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Image
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Image)
        __ctrl.CssClass = "SolneZa_ServiceActionImage"
        __ctrl.ImageUrl = "~/App_Themes/MVC/Images/ControlPanel/Buttons/Restart.png"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control75(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Image
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Image)
        __ctrl.CssClass = "SolneZa_ServiceActionImage"
        __ctrl.ImageUrl = "~/App_Themes/MVC/Images/ControlPanel/Buttons/Stop.png"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control76(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Image
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Image)
        __ctrl.CssClass = "SolneZa_ServiceActionImage"
        __ctrl.ImageUrl = "~/App_Themes/MVC/Images/ControlPanel/Buttons/Manage.png"

        Return __ctrl

    End Function

    ''' <summary>
    ''' The Image form of "FileManFav". It shares Favorite.png with the ImageButton skin but sets no
    ''' class and cannot be clicked to post back.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control77(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Image
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Image)
        __ctrl.ImageUrl = "~/App_Themes/MVC/Images/ControlPanel/Other/Favorite.png"

        Return __ctrl

    End Function

    ''' <summary>
    ''' The TableTabPage and TableTabPageMaxSize builders set the same class, so this theme does not
    ''' itself tell the two SkinIDs apart.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control78(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.TabPage
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.TabPage)
        __ctrl.CssClass = "SolneZa_TableTabPage"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control79(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.TabPage
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.TabPage)
        __ctrl.CssClass = "SolneZa_TableTabPage"

        Return __ctrl

    End Function

    ''' <summary>
    ''' The Message builders cast and return without setting anything, so both Message SkinIDs leave
    ''' the control as declared.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control80(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Message
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Message)

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control81(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Message
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Message)

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control82(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Image
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Image)
        ' Relative positioning with top:25% shifts the image down by a quarter of its containing
        ' block's height without taking it out of the flow. The MonitorRestartingImage skin below
        ' has no such offset.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "position:relative;top:25%;")
        __ctrl.ImageUrl = "~/App_Themes/MVC/Images/ControlPanel/Loading.gif"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control83(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Image
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Image)
        ' The same loading GIF as the default and grid loading images, but without the vertical
        ' offset.
        __ctrl.ImageUrl = "~/App_Themes/MVC/Images/ControlPanel/Loading.gif"

        Return __ctrl

    End Function

    ''' <summary>
    ''' GridLoadingImage repeats the DefaultLoadingImage settings exactly: the same inline style
    ''' string and the same GIF.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control84(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.Image
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.Image)
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "position:relative;top:25%;")
        __ctrl.ImageUrl = "~/App_Themes/MVC/Images/ControlPanel/Loading.gif"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control85(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.CodeEditor
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.CodeEditor)
        ' Shares the "TextAreaLargeScript" class with the TextBox skin of that name, so both get
        ' the same look.
        __ctrl.CssClass = "TextAreaLargeScript"

        Return __ctrl

    End Function

    ''' <summary>
    ''' The DropDownList builder assigns nothing. Unlike the advanced list, a plain drop-down gets
    ''' neither a class nor a custom skin here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control86(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.DropDownList
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.DropDownList)

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control87(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.AdvancedDropDownList
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.AdvancedDropDownList)
        ' Skin "SolneZa" with embedded skins off, as for the Telerik controls below. Its look
        ' comes from linked style sheets.
        __ctrl.Skin = "SolneZa"
        __ctrl.EnableEmbeddedSkins = false

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control88(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadMultiPage
        __ctrl = CType(ctrl, Telerik.Web.UI.RadMultiPage)
        ' Full height with automatic scrollbars, so overflowing page content scrolls inside the
        ' multipage instead of stretching the page. As with other percentage heights, the
        ' ancestors need explicit heights.
        __ctrl.Height = New System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Percentage)
        __ctrl.ScrollBars = Telerik.Web.UI.MultiPageScrollBars.Auto

        Return __ctrl

    End Function

    ''' <summary>
    ''' Timing worked through: with zero delay the panel appears at 0 ms. A response at 100 ms still
    ''' leaves it up until 300 ms, while a response at 500 ms hides it at 500 ms.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control89(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadAjaxLoadingPanel
        __ctrl = CType(ctrl, Telerik.Web.UI.RadAjaxLoadingPanel)
        ' False places the loading panel over the control being updated, not at the spot where the
        ' panel is declared.
        __ctrl.IsSticky = false
        ' The panel stays visible for at least 300 ms, even when the response arrives sooner, so a
        ' quick update does not flash it.
        __ctrl.MinDisplayTime = 300
        ' Zero delay shows the panel as soon as the request starts.
        __ctrl.InitialDelayTime = 0
        ' Transparency is a percentage from 0 to 100, so 1 leaves the panel almost opaque.
        __ctrl.Transparency = 1

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control90(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadPageView
        __ctrl = CType(ctrl, Telerik.Web.UI.RadPageView)
        ' Full height plus the "RadPageView" class. The padded variant below sets neither Height
        ' nor CssClass.
        __ctrl.Height = New System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Percentage)
        __ctrl.CssClass = "RadPageView"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control91(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadPageView
        __ctrl = CType(ctrl, Telerik.Web.UI.RadPageView)
        ' The class is set as a raw attribute, not through CssClass, and no Height is given, so
        ' this page view sizes to its content unless markup says otherwise.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "SolneZa_Padding")

        Return __ctrl

    End Function

    ''' <summary>
    ''' The WindowManager builder assigns nothing, so skin, size and behavior for managed windows
    ''' come from markup.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control92(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadWindowManager
        __ctrl = CType(ctrl, Telerik.Web.UI.RadWindowManager)

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control93(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadPanelBar
        __ctrl = CType(ctrl, Telerik.Web.UI.RadPanelBar)
        ' The "RadPanelbar" skin stretches to its container; the "PanelBar" skin instead fixes the
        ' width at 228 px. Which one applies depends only on the SkinID chosen.
        __ctrl.Width = New System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Percentage)

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control94(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadTabStrip
        __ctrl = CType(ctrl, Telerik.Web.UI.RadTabStrip)
        ' With embedded skins off, the control does not register its own skin CSS, and "SolneZa"
        ' must be styled by the linked sheets. If EnableEmbeddedSkins were True, the control would
        ' look for an embedded skin named "SolneZa", fail to find one and throw at runtime.
        __ctrl.Skin = "SolneZa"
        __ctrl.EnableEmbeddedSkins = false

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control95(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadPane
        __ctrl = CType(ctrl, Telerik.Web.UI.RadPane)
        ' Panes and the splitter share this class, so height rules in CSS reach both.
        __ctrl.CssClass = "SolneZa_AutoHeight"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control96(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadSplitter
        __ctrl = CType(ctrl, Telerik.Web.UI.RadSplitter)
        ' Custom "SolneZa" skin with embedded skins off, as for the tab strip.
        __ctrl.Skin = "SolneZa"
        __ctrl.EnableEmbeddedSkins = false
        __ctrl.CssClass = "SolneZa_AutoHeight"
        ' Fills its container in both directions. The 100% height resolves only if every ancestor
        ' has an explicit height.
        __ctrl.Width = New System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Percentage)
        __ctrl.Height = New System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Percentage)

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control97(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.RadGrid
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.RadGrid)
        ' Grid images come from the Default theme folder, not from MVC.
        __ctrl.ImagesPath = "~\App_Themes\Default\Controls\Rad\Grid"
        ' No HTML grid lines, so any cell borders come from the skin CSS.
        __ctrl.GridLines = System.Web.UI.WebControls.GridLines.None
        ' Sorting and the per-column filter row are on for "Grid". "SimpleGrid" below does not set
        ' these two, so there they keep the grid's defaults or the markup values.
        __ctrl.AllowSorting = true
        __ctrl.AllowFilteringByColumn = true
        ' Status bar and footer are hidden in both grid skins.
        __ctrl.ShowStatusBar = false
        __ctrl.ShowFooter = false
        ' Custom "SolneZa" skin, as for the tab strip.
        __ctrl.Skin = "SolneZa"
        __ctrl.EnableEmbeddedSkins = false

        Return __ctrl

    End Function

    ''' <summary>
    ''' SimpleGrid builder. It matches the "Grid" builder except that it does not touch AllowSorting
    ''' or AllowFilteringByColumn.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control98(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As SolneZa.SDK.Web.UI.RadGrid
        __ctrl = CType(ctrl, SolneZa.SDK.Web.UI.RadGrid)
        ' Both grid skins use the identical ImagesPath string, so a change to the grid image
        ' folder has to be made in both builders.
        __ctrl.ImagesPath = "~\App_Themes\Default\Controls\Rad\Grid"
        __ctrl.GridLines = System.Web.UI.WebControls.GridLines.None
        __ctrl.ShowStatusBar = false
        __ctrl.ShowFooter = false
        __ctrl.Skin = "SolneZa"
        __ctrl.EnableEmbeddedSkins = false

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control99(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadScheduler
        __ctrl = CType(ctrl, Telerik.Web.UI.RadScheduler)
        ' Custom "SolneZa" skin, as for the tab strip.
        __ctrl.Skin = "SolneZa"
        __ctrl.EnableEmbeddedSkins = false

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control100(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadPanelBar
        __ctrl = CType(ctrl, Telerik.Web.UI.RadPanelBar)
        ' Fixed 228 px width. Use the "RadPanelbar" SkinID for a bar that fills its container.
        __ctrl.Width = New System.Web.UI.WebControls.Unit(228, System.Web.UI.WebControls.UnitType.Pixel)
        __ctrl.Skin = "SolneZa"
        __ctrl.EnableEmbeddedSkins = false

        Return __ctrl

    End Function

    ''' <summary>
    ''' RadTreeView builder. Unlike most builders here, three of its settings are passed as string
    ''' attributes rather than typed properties.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control101(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadTreeView
        __ctrl = CType(ctrl, Telerik.Web.UI.RadTreeView)
        ' These three values go through IAttributeAccessor as strings, so a misspelled attribute
        ' name or value is not caught at compile time. What the tree view does with each depends
        ' on how it handles SetAttribute.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ExpandDelay", "0")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("RetainScrollPosition", "True")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("LoadingMessagePosition", "AfterNodeText")
        ' Custom "SolneZa" skin, as for the tab strip.
        __ctrl.EnableEmbeddedSkins = false
        __ctrl.Skin = "SolneZa"

        Return __ctrl

    End Function

    ''' <summary>
    ''' RadListBox builder: custom skin plus an inline width. Because the width is written as a raw
    ''' style string, it is not visible through the control's Width property.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control102(ByVal ctrl As System.Web.UI.Control) As System.Web.UI.Control

        Dim __ctrl As Telerik.Web.UI.RadListBox
        __ctrl = CType(ctrl, Telerik.Web.UI.RadListBox)
        ' Custom "SolneZa" skin, as for the tab strip.
        __ctrl.EnableEmbeddedSkins = false
        __ctrl.Skin = "SolneZa"
        ' The inline width:auto sits in the style attribute, which outranks the class rules from
        ' the linked sheets.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:auto;")

        Return __ctrl

    End Function

End Class
End Namespace
