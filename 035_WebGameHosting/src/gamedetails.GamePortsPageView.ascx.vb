Imports Web.GameHosting
Namespace Global.ASP
    Partial Class interface_gamehosting_usercontrols_gamedetails_ascx
        Inherits Web.GameHosting.GameDetails

        '''<summary>
        '''BuildControlPageViewGamePorts builds the control PageViewGamePorts.
        '''</summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlPageViewGamePorts() As Telerik.Web.UI.RadPageView
            ' This method builds the ports tab as a RadPageView. It creates the page view, applies
            ' its skin, sets its ID and then attaches every child in display order. Each child
            ' comes from its own builder method. To change a field's settings, edit that field's
            ' builder. To change where a field appears, edit this method.
            Dim __ctrl As Telerik.Web.UI.RadPageView
            ' The reference is typed as the interface because AddParsedSubObject is a protected
            ' member of Control, and this class may not call a protected member on a different
            ' control object such as the page view. Control implements IParserAccessor, so calling
            ' through this reference reaches that member from outside. The reference is pointed at
            ' the page view before the first child is built, and every attachment in this method
            ' goes through it.
            Dim __parser As System.Web.UI.IParserAccessor
            ' Each call creates its own page view with an empty Controls collection. The children
            ' attached below therefore go into this instance only, never into one made by an
            ' earlier call.
            __ctrl = New Telerik.Web.UI.RadPageView()
            ' The field is assigned before any child is built, so it already points at this page
            ' view while the builders below run. Calling this function a second time creates a new
            ' page view and repoints the field at it. The first instance keeps its own children
            ' and is no longer reachable through the field.
            Me.PageViewGamePorts = __ctrl
            ' Children are attached through IParserAccessor.AddParsedSubObject, not through
            ' Controls.Add. For a standard control this appends to the Controls collection. The
            ' order of the calls below is therefore the order in which the tab's content is
            ' emitted.
            __parser = __ctrl
            ' The value is a skin key, not a type name, and it is matched as a string against the
            ' skin entries of the page's style sheet theme. If the skin entry is renamed, this
            ' string must change as well, or the page view no longer picks up that skin.
            __ctrl.SkinID = "RadPageView"
            ' ApplyStyleSheetSkin looks the skin up by SkinID, so SkinID has to be set on the line
            ' above. Moving this call before that assignment would apply no skin or a different
            ' one. Any property assigned after this call overwrites the skin's value for it. So a
            ' value meant to win over the skin must be set below this line, and one meant to be
            ' overridable by the skin must not be set at all.
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            ' The ID matches the field name, so a lookup by this string, for example through
            ' FindControl, reaches the same object as the field. The ID must stay unique among the
            ' controls of its naming container. ID is not a themeable property, so setting it
            ' after the skin has been applied loses nothing to the skin.
            __ctrl.ID = "PageViewGamePorts"
            ' Each LiteralControl carries the fixed text that sits between two server controls. A
            ' server control and the literals on either side of it belong together. Moving a
            ' control without its neighbouring literals changes the emitted markup around it, not
            ' just the control's position.
            Dim __ctrl1 As System.Web.UI.LiteralControl
            ' The local names follow attachment order: __ctrl1 is the first child and __ctrl236
            ' the last, which gives each piece a position that can be cited. Each local's type
            ' must accept what its builder returns. AddParsedSubObject takes an Object, though, so
            ' that type has no effect on how the child is attached. Adding a child only needs a
            ' new, unused local name, and the existing names need no renumbering.
            __ctrl1 = Me.__BuildControl__control743
            ' This first literal goes in ahead of every server control, so its text is emitted
            ' before the first check box. Each builder runs at the point where it is called here.
            ' The builders therefore execute one at a time in display order, and all of them
            ' finish before this method returns.
            __parser.AddParsedSubObject(__ctrl1)
            ' Only use primary IP, only use default ports and IPv6 support are three separate
            ' check boxes. None is tied to another in this method, so each can be moved on its
            ' own, together with its surrounding literals.
            Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox
            ' If a builder throws, this method ends without returning. Because the field was
            ' assigned near the start, it is left pointing at a page view that holds only the
            ' children attached so far. Nothing here catches the exception or removes those
            ' children.
            __ctrl2 = Me.__BuildControlCheckBoxOnlyUsePrimaryIP
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl
            __ctrl3 = Me.__BuildControl__control744
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As SolneZa.SDK.Web.UI.CheckBox
            ' Worked position for the option group: the check boxes are children 2, 4 and 6, with
            ' literals at 1, 3, 5 and 7. A fourth check box placed after this group would need its
            ' own control and a literal inserted before child 8, the forced-binding label, so that
            ' the label still has a literal in front of it.
            __ctrl4 = Me.__BuildControlCheckBoxOnlyUseDefaultPorts
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As System.Web.UI.LiteralControl
            __ctrl5 = Me.__BuildControl__control745
            __parser.AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As SolneZa.SDK.Web.UI.CheckBox
            ' The IPv6 check box is the last of the three. The literal attached after it, child 7,
            ' is what separates the check box group from the forced-binding group in the emitted
            ' text.
            __ctrl6 = Me.__BuildControlCheckBoxSupportsIpv6
            __parser.AddParsedSubObject(__ctrl6)
            Dim __ctrl7 As System.Web.UI.LiteralControl
            __ctrl7 = Me.__BuildControl__control746
            __parser.AddParsedSubObject(__ctrl7)
            ' Forced IP binding is a label followed by three radio buttons, in this order:
            ' disabled, enabled 32 and enabled 64. Nothing in this method links them. Any grouping
            ' or default selection among the three is set in their own builders.
            Dim __ctrl8 As SolneZa.SDK.Web.UI.Label
            ' The forced-binding label is child 8, and the three radio buttons are children 10, 12
            ' and 14, with literals at 9, 11, 13 and 15. The label is a separate object, so any
            ' tie between its text and a specific radio button is not made here.
            __ctrl8 = Me.__BuildControlLabelUseForceBindIp
            __parser.AddParsedSubObject(__ctrl8)
            Dim __ctrl9 As System.Web.UI.LiteralControl
            __ctrl9 = Me.__BuildControl__control747
            __parser.AddParsedSubObject(__ctrl9)
            Dim __ctrl10 As SolneZa.SDK.Web.UI.RadioButton
            ' Disabled is attached first, so it is emitted first of the three. Reordering the
            ' three radio-and-literal pairs here changes only their display order, because nothing
            ' about which one is chosen depends on the calls in this method.
            __ctrl10 = Me.__BuildControlRadioButtonForceBindIPDisabled
            __parser.AddParsedSubObject(__ctrl10)
            Dim __ctrl11 As System.Web.UI.LiteralControl
            __ctrl11 = Me.__BuildControl__control748
            __parser.AddParsedSubObject(__ctrl11)
            Dim __ctrl12 As SolneZa.SDK.Web.UI.RadioButton
            __ctrl12 = Me.__BuildControlRadioButtonForceBindIPEnabled32
            __parser.AddParsedSubObject(__ctrl12)
            Dim __ctrl13 As System.Web.UI.LiteralControl
            __ctrl13 = Me.__BuildControl__control749
            __parser.AddParsedSubObject(__ctrl13)
            Dim __ctrl14 As SolneZa.SDK.Web.UI.RadioButton
            ' Enabled 64 is the last radio button. The literal after it, child 15, closes the
            ' forced-binding group before the unique ports label at child 16.
            __ctrl14 = Me.__BuildControlRadioButtonForceBindIPEnabled64
            __parser.AddParsedSubObject(__ctrl14)
            Dim __ctrl15 As System.Web.UI.LiteralControl
            __ctrl15 = Me.__BuildControl__control750
            __parser.AddParsedSubObject(__ctrl15)
            ' Unique ports pairs a label with a drop-down list. The list's items come from the
            ' list's own builder, not from this method.
            Dim __ctrl16 As SolneZa.SDK.Web.UI.Label
            ' The unique ports group is children 16 to 19, in the order label, literal, drop-down,
            ' literal. It holds the only drop-down list attached in this method.
            __ctrl16 = Me.__BuildControlLabelUniquePorts
            __parser.AddParsedSubObject(__ctrl16)
            Dim __ctrl17 As System.Web.UI.LiteralControl
            __ctrl17 = Me.__BuildControl__control751
            __parser.AddParsedSubObject(__ctrl17)
            Dim __ctrl18 As SolneZa.SDK.Web.UI.DropDownList
            __ctrl18 = Me.__BuildControlDropDownListUniquePorts
            __parser.AddParsedSubObject(__ctrl18)
            Dim __ctrl19 As System.Web.UI.LiteralControl
            __ctrl19 = Me.__BuildControl__control752
            __parser.AddParsedSubObject(__ctrl19)
            ' The game, query and remote console ports share one pattern: label, literal,
            ' NumericTextBox for the port number, literal, TextBox for a comment. Keeping the same
            ' pattern for every port keeps the markup between the pieces consistent.
            Dim __ctrl20 As SolneZa.SDK.Web.UI.Label
            ' Worked indices for the fixed ports: the game port group is children 20 to 25, the
            ' query port group 26 to 31, and the remote console port group 32 to 37. Each group
            ' has six children in the same order. Moving a port therefore means moving its whole
            ' run of six, so that the label, number and comment stay together.
            __ctrl20 = Me.__BuildControlLabelGamePort
            __parser.AddParsedSubObject(__ctrl20)
            Dim __ctrl21 As System.Web.UI.LiteralControl
            __ctrl21 = Me.__BuildControl__control753
            __parser.AddParsedSubObject(__ctrl21)
            Dim __ctrl22 As SolneZa.SDK.Web.UI.NumericTextBox
            ' The port number and its comment are separate controls, a NumericTextBox and a plain
            ' TextBox. Nothing in this method links one to the other or checks one against the
            ' other.
            __ctrl22 = Me.__BuildControlNumericTextBoxGamePort
            __parser.AddParsedSubObject(__ctrl22)
            Dim __ctrl23 As System.Web.UI.LiteralControl
            __ctrl23 = Me.__BuildControl__control754
            __parser.AddParsedSubObject(__ctrl23)
            Dim __ctrl24 As SolneZa.SDK.Web.UI.TextBox
            ' The game port has a comment box but, unlike the query and remote console ports, no
            ' expression box further down. The comment is therefore its only free-text field on
            ' this tab.
            __ctrl24 = Me.__BuildControlTextBoxGamePortComments
            __parser.AddParsedSubObject(__ctrl24)
            Dim __ctrl25 As System.Web.UI.LiteralControl
            __ctrl25 = Me.__BuildControl__control755
            __parser.AddParsedSubObject(__ctrl25)
            Dim __ctrl26 As SolneZa.SDK.Web.UI.Label
            ' The query port also appears later on the tab: its expression label and box are
            ' children 189 and 191, far from this group. A change to how the query port is
            ' presented may need edits in both places.
            __ctrl26 = Me.__BuildControlLabelQueryPort
            __parser.AddParsedSubObject(__ctrl26)
            Dim __ctrl27 As System.Web.UI.LiteralControl
            __ctrl27 = Me.__BuildControl__control756
            __parser.AddParsedSubObject(__ctrl27)
            Dim __ctrl28 As SolneZa.SDK.Web.UI.NumericTextBox
            __ctrl28 = Me.__BuildControlNumericTextBoxQueryPort
            __parser.AddParsedSubObject(__ctrl28)
            Dim __ctrl29 As System.Web.UI.LiteralControl
            __ctrl29 = Me.__BuildControl__control757
            __parser.AddParsedSubObject(__ctrl29)
            Dim __ctrl30 As SolneZa.SDK.Web.UI.TextBox
            __ctrl30 = Me.__BuildControlTextBoxQueryPortComments
            __parser.AddParsedSubObject(__ctrl30)
            Dim __ctrl31 As System.Web.UI.LiteralControl
            __ctrl31 = Me.__BuildControl__control758
            __parser.AddParsedSubObject(__ctrl31)
            Dim __ctrl32 As SolneZa.SDK.Web.UI.Label
            ' A case-sensitive search for RCon misses this label builder, which is spelled Rcon,
            ' while the number, comment and expression builders use RCon. VB ignores case in
            ' identifiers, so both spellings are valid.
            __ctrl32 = Me.__BuildControlLabelRconPort
            __parser.AddParsedSubObject(__ctrl32)
            Dim __ctrl33 As System.Web.UI.LiteralControl
            __ctrl33 = Me.__BuildControl__control759
            __parser.AddParsedSubObject(__ctrl33)
            Dim __ctrl34 As SolneZa.SDK.Web.UI.NumericTextBox
            __ctrl34 = Me.__BuildControlNumericTextBoxRConPort
            __parser.AddParsedSubObject(__ctrl34)
            Dim __ctrl35 As System.Web.UI.LiteralControl
            __ctrl35 = Me.__BuildControl__control760
            __parser.AddParsedSubObject(__ctrl35)
            Dim __ctrl36 As SolneZa.SDK.Web.UI.TextBox
            __ctrl36 = Me.__BuildControlTextBoxRConPortComments
            __parser.AddParsedSubObject(__ctrl36)
            Dim __ctrl37 As System.Web.UI.LiteralControl
            ' The literal at child 37 follows the remote console comment box. It separates the
            ' fixed ports from custom port 1, which starts at child 38.
            __ctrl37 = Me.__BuildControl__control761
            __parser.AddParsedSubObject(__ctrl37)
            ' Custom ports 1 to 10 repeat the same label, number and comment pattern as the fixed
            ' ports above. Each control has its own builder, so settings such as limits or
            ' defaults for one port are changed in that builder. Only the position is set here.
            Dim __ctrl38 As SolneZa.SDK.Web.UI.Label
            ' Worked indices for custom ports 1 to 10: port k uses children 38 + 6(k − 1) through
            ' 43 + 6(k − 1). For k = 1 that is 38 to 43. For k = 10 it is 38 + 54 = 92 through 43
            ' + 54 = 97, the last group before the add-another-port link at child 98.
            __ctrl38 = Me.__BuildControlLabelCustomPort1
            __parser.AddParsedSubObject(__ctrl38)
            Dim __ctrl39 As System.Web.UI.LiteralControl
            __ctrl39 = Me.__BuildControl__control762
            __parser.AddParsedSubObject(__ctrl39)
            Dim __ctrl40 As SolneZa.SDK.Web.UI.NumericTextBox
            ' Each custom port's number box is built on its own, and nothing in this method
            ' compares one port number with another. As far as this method is concerned, two ports
            ' can hold the same value.
            __ctrl40 = Me.__BuildControlNumericTextBoxCustomPort1
            __parser.AddParsedSubObject(__ctrl40)
            Dim __ctrl41 As System.Web.UI.LiteralControl
            __ctrl41 = Me.__BuildControl__control763
            __parser.AddParsedSubObject(__ctrl41)
            Dim __ctrl42 As SolneZa.SDK.Web.UI.TextBox
            ' The comment box for custom port 1 is child 42. Its literal at 43 is the only thing
            ' between it and the label of custom port 2, so each group's trailing literal also
            ' serves as the separator before the next group.
            __ctrl42 = Me.__BuildControlTextBoxCustomPort1Comments
            __parser.AddParsedSubObject(__ctrl42)
            Dim __ctrl43 As System.Web.UI.LiteralControl
            __ctrl43 = Me.__BuildControl__control764
            __parser.AddParsedSubObject(__ctrl43)
            Dim __ctrl44 As SolneZa.SDK.Web.UI.Label
            __ctrl44 = Me.__BuildControlLabelCustomPort2
            __parser.AddParsedSubObject(__ctrl44)
            Dim __ctrl45 As System.Web.UI.LiteralControl
            __ctrl45 = Me.__BuildControl__control765
            __parser.AddParsedSubObject(__ctrl45)
            Dim __ctrl46 As SolneZa.SDK.Web.UI.NumericTextBox
            __ctrl46 = Me.__BuildControlNumericTextBoxCustomPort2
            __parser.AddParsedSubObject(__ctrl46)
            Dim __ctrl47 As System.Web.UI.LiteralControl
            __ctrl47 = Me.__BuildControl__control766
            __parser.AddParsedSubObject(__ctrl47)
            Dim __ctrl48 As SolneZa.SDK.Web.UI.TextBox
            __ctrl48 = Me.__BuildControlTextBoxCustomPort2Comments
            __parser.AddParsedSubObject(__ctrl48)
            Dim __ctrl49 As System.Web.UI.LiteralControl
            __ctrl49 = Me.__BuildControl__control767
            __parser.AddParsedSubObject(__ctrl49)
            Dim __ctrl50 As SolneZa.SDK.Web.UI.Label
            __ctrl50 = Me.__BuildControlLabelCustomPort3
            __parser.AddParsedSubObject(__ctrl50)
            Dim __ctrl51 As System.Web.UI.LiteralControl
            __ctrl51 = Me.__BuildControl__control768
            __parser.AddParsedSubObject(__ctrl51)
            Dim __ctrl52 As SolneZa.SDK.Web.UI.NumericTextBox
            __ctrl52 = Me.__BuildControlNumericTextBoxCustomPort3
            __parser.AddParsedSubObject(__ctrl52)
            Dim __ctrl53 As System.Web.UI.LiteralControl
            __ctrl53 = Me.__BuildControl__control769
            __parser.AddParsedSubObject(__ctrl53)
            Dim __ctrl54 As SolneZa.SDK.Web.UI.TextBox
            __ctrl54 = Me.__BuildControlTextBoxCustomPort3Comments
            __parser.AddParsedSubObject(__ctrl54)
            Dim __ctrl55 As System.Web.UI.LiteralControl
            __ctrl55 = Me.__BuildControl__control770
            __parser.AddParsedSubObject(__ctrl55)
            Dim __ctrl56 As SolneZa.SDK.Web.UI.Label
            __ctrl56 = Me.__BuildControlLabelCustomPort4
            __parser.AddParsedSubObject(__ctrl56)
            Dim __ctrl57 As System.Web.UI.LiteralControl
            __ctrl57 = Me.__BuildControl__control771
            __parser.AddParsedSubObject(__ctrl57)
            Dim __ctrl58 As SolneZa.SDK.Web.UI.NumericTextBox
            __ctrl58 = Me.__BuildControlNumericTextBoxCustomPort4
            __parser.AddParsedSubObject(__ctrl58)
            Dim __ctrl59 As System.Web.UI.LiteralControl
            __ctrl59 = Me.__BuildControl__control772
            __parser.AddParsedSubObject(__ctrl59)
            Dim __ctrl60 As SolneZa.SDK.Web.UI.TextBox
            __ctrl60 = Me.__BuildControlTextBoxCustomPort4Comments
            __parser.AddParsedSubObject(__ctrl60)
            Dim __ctrl61 As System.Web.UI.LiteralControl
            __ctrl61 = Me.__BuildControl__control773
            __parser.AddParsedSubObject(__ctrl61)
            Dim __ctrl62 As SolneZa.SDK.Web.UI.Label
            ' Custom port 5 starts at child 62, since 38 + 6 × 4 = 62. Its label, number box and
            ' comment box are children 62, 64 and 66.
            __ctrl62 = Me.__BuildControlLabelCustomPort5
            __parser.AddParsedSubObject(__ctrl62)
            Dim __ctrl63 As System.Web.UI.LiteralControl
            __ctrl63 = Me.__BuildControl__control774
            __parser.AddParsedSubObject(__ctrl63)
            Dim __ctrl64 As SolneZa.SDK.Web.UI.NumericTextBox
            __ctrl64 = Me.__BuildControlNumericTextBoxCustomPort5
            __parser.AddParsedSubObject(__ctrl64)
            Dim __ctrl65 As System.Web.UI.LiteralControl
            __ctrl65 = Me.__BuildControl__control775
            __parser.AddParsedSubObject(__ctrl65)
            Dim __ctrl66 As SolneZa.SDK.Web.UI.TextBox
            __ctrl66 = Me.__BuildControlTextBoxCustomPort5Comments
            __parser.AddParsedSubObject(__ctrl66)
            Dim __ctrl67 As System.Web.UI.LiteralControl
            __ctrl67 = Me.__BuildControl__control776
            __parser.AddParsedSubObject(__ctrl67)
            Dim __ctrl68 As SolneZa.SDK.Web.UI.Label
            __ctrl68 = Me.__BuildControlLabelCustomPort6
            __parser.AddParsedSubObject(__ctrl68)
            Dim __ctrl69 As System.Web.UI.LiteralControl
            __ctrl69 = Me.__BuildControl__control777
            __parser.AddParsedSubObject(__ctrl69)
            Dim __ctrl70 As SolneZa.SDK.Web.UI.NumericTextBox
            __ctrl70 = Me.__BuildControlNumericTextBoxCustomPort6
            __parser.AddParsedSubObject(__ctrl70)
            Dim __ctrl71 As System.Web.UI.LiteralControl
            __ctrl71 = Me.__BuildControl__control778
            __parser.AddParsedSubObject(__ctrl71)
            Dim __ctrl72 As SolneZa.SDK.Web.UI.TextBox
            __ctrl72 = Me.__BuildControlTextBoxCustomPort6Comments
            __parser.AddParsedSubObject(__ctrl72)
            Dim __ctrl73 As System.Web.UI.LiteralControl
            __ctrl73 = Me.__BuildControl__control779
            __parser.AddParsedSubObject(__ctrl73)
            Dim __ctrl74 As SolneZa.SDK.Web.UI.Label
            __ctrl74 = Me.__BuildControlLabelCustomPort7
            __parser.AddParsedSubObject(__ctrl74)
            Dim __ctrl75 As System.Web.UI.LiteralControl
            __ctrl75 = Me.__BuildControl__control780
            __parser.AddParsedSubObject(__ctrl75)
            Dim __ctrl76 As SolneZa.SDK.Web.UI.NumericTextBox
            __ctrl76 = Me.__BuildControlNumericTextBoxCustomPort7
            __parser.AddParsedSubObject(__ctrl76)
            Dim __ctrl77 As System.Web.UI.LiteralControl
            __ctrl77 = Me.__BuildControl__control781
            __parser.AddParsedSubObject(__ctrl77)
            Dim __ctrl78 As SolneZa.SDK.Web.UI.TextBox
            __ctrl78 = Me.__BuildControlTextBoxCustomPort7Comments
            __parser.AddParsedSubObject(__ctrl78)
            Dim __ctrl79 As System.Web.UI.LiteralControl
            __ctrl79 = Me.__BuildControl__control782
            __parser.AddParsedSubObject(__ctrl79)
            Dim __ctrl80 As SolneZa.SDK.Web.UI.Label
            ' Custom port 8 starts at child 80, since 38 + 6 × 7 = 80. Its comment box is child
            ' 84, followed by its literal at 85.
            __ctrl80 = Me.__BuildControlLabelCustomPort8
            __parser.AddParsedSubObject(__ctrl80)
            Dim __ctrl81 As System.Web.UI.LiteralControl
            __ctrl81 = Me.__BuildControl__control783
            __parser.AddParsedSubObject(__ctrl81)
            Dim __ctrl82 As SolneZa.SDK.Web.UI.NumericTextBox
            __ctrl82 = Me.__BuildControlNumericTextBoxCustomPort8
            __parser.AddParsedSubObject(__ctrl82)
            Dim __ctrl83 As System.Web.UI.LiteralControl
            __ctrl83 = Me.__BuildControl__control784
            __parser.AddParsedSubObject(__ctrl83)
            Dim __ctrl84 As SolneZa.SDK.Web.UI.TextBox
            __ctrl84 = Me.__BuildControlTextBoxCustomPort8Comments
            __parser.AddParsedSubObject(__ctrl84)
            Dim __ctrl85 As System.Web.UI.LiteralControl
            __ctrl85 = Me.__BuildControl__control785
            __parser.AddParsedSubObject(__ctrl85)
            Dim __ctrl86 As SolneZa.SDK.Web.UI.Label
            __ctrl86 = Me.__BuildControlLabelCustomPort9
            __parser.AddParsedSubObject(__ctrl86)
            Dim __ctrl87 As System.Web.UI.LiteralControl
            __ctrl87 = Me.__BuildControl__control786
            __parser.AddParsedSubObject(__ctrl87)
            Dim __ctrl88 As SolneZa.SDK.Web.UI.NumericTextBox
            __ctrl88 = Me.__BuildControlNumericTextBoxCustomPort9
            __parser.AddParsedSubObject(__ctrl88)
            Dim __ctrl89 As System.Web.UI.LiteralControl
            __ctrl89 = Me.__BuildControl__control787
            __parser.AddParsedSubObject(__ctrl89)
            Dim __ctrl90 As SolneZa.SDK.Web.UI.TextBox
            __ctrl90 = Me.__BuildControlTextBoxCustomPort9Comments
            __parser.AddParsedSubObject(__ctrl90)
            Dim __ctrl91 As System.Web.UI.LiteralControl
            __ctrl91 = Me.__BuildControl__control788
            __parser.AddParsedSubObject(__ctrl91)
            Dim __ctrl92 As SolneZa.SDK.Web.UI.Label
            ' Custom port 10's label is child 92. Ports 1 to 10 are also the only custom ports
            ' that receive expression fields, which are attached much later as children 197 to
            ' 236.
            __ctrl92 = Me.__BuildControlLabelCustomPort10
            __parser.AddParsedSubObject(__ctrl92)
            Dim __ctrl93 As System.Web.UI.LiteralControl
            __ctrl93 = Me.__BuildControl__control789
            __parser.AddParsedSubObject(__ctrl93)
            Dim __ctrl94 As SolneZa.SDK.Web.UI.NumericTextBox
            __ctrl94 = Me.__BuildControlNumericTextBoxCustomPort10
            __parser.AddParsedSubObject(__ctrl94)
            Dim __ctrl95 As System.Web.UI.LiteralControl
            __ctrl95 = Me.__BuildControl__control790
            __parser.AddParsedSubObject(__ctrl95)
            Dim __ctrl96 As SolneZa.SDK.Web.UI.TextBox
            __ctrl96 = Me.__BuildControlTextBoxCustomPort10Comments
            __parser.AddParsedSubObject(__ctrl96)
            Dim __ctrl97 As System.Web.UI.LiteralControl
            ' This literal, child 97, follows custom port 10's comment box. It closes the block of
            ' thirteen port groups built from separate controls, three fixed and ten custom,
            ' before the link.
            __ctrl97 = Me.__BuildControl__control791
            __parser.AddParsedSubObject(__ctrl97)
            ' The add-another-port link is attached after custom port 10's comment box and before
            ' the row for custom port 11. Ports 11 to 50 are not built here as separate label,
            ' number and comment controls. Each arrives as one HtmlTableRow from its own builder,
            ' so what a row holds is decided there and not in this method.
            Dim __ctrl98 As SolneZa.SDK.Web.UI.LinkButton
            ' The link is child 98 and the only LinkButton attached in this method. Its name ends
            ' in 10, and it sits after custom port 10, directly ahead of row 11. What happens when
            ' it is used is not handled in this method.
            __ctrl98 = Me.__BuildControlLinkButtonAddAnotherPort10
            __parser.AddParsedSubObject(__ctrl98)
            Dim __ctrl99 As System.Web.UI.LiteralControl
            ' Child 99 is the literal between the link and the first row. Removing it would put
            ' the link and row 11 back to back in the output.
            __ctrl99 = Me.__BuildControl__control792
            __parser.AddParsedSubObject(__ctrl99)
            ' Rows 11 to 50 follow one after another, each separated from the next by a literal.
            ' Forty rows are attached in this run. A port beyond 50 would need its own row builder
            ' and another row-and-literal pair here, placed before the literal that ends the run.
            Dim __ctrl100 As System.Web.UI.HtmlControls.HtmlTableRow
            ' Worked indices for the rows: the row for port n is child 100 + 2(n − 11), and its
            ' following literal is child 101 + 2(n − 11). For n = 11 that gives 100 and 101. For n
            ' = 50 it gives 100 + 78 = 178 and 179, the last pair before the port increment label
            ' at child 180.
            __ctrl100 = Me.__BuildControlTRCustomPort11
            __parser.AddParsedSubObject(__ctrl100)
            Dim __ctrl101 As System.Web.UI.LiteralControl
            ' The literal builders in this run are named in steps of ten, from 802 up to 1192,
            ' unlike the consecutive names from 743 to 792 before it. The numbers are only names:
            ' the order of the calls here, not the number in a name, decides the output order.
            __ctrl101 = Me.__BuildControl__control802
            __parser.AddParsedSubObject(__ctrl101)
            Dim __ctrl102 As System.Web.UI.HtmlControls.HtmlTableRow
            ' Each row is one HtmlTableRow, which renders as a tr element. The emitted text around
            ' the rows must therefore supply the enclosing table for the markup to be valid,
            ' because the rows do not open a table themselves.
            __ctrl102 = Me.__BuildControlTRCustomPort12
            __parser.AddParsedSubObject(__ctrl102)
            Dim __ctrl103 As System.Web.UI.LiteralControl
            __ctrl103 = Me.__BuildControl__control812
            __parser.AddParsedSubObject(__ctrl103)
            Dim __ctrl104 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl104 = Me.__BuildControlTRCustomPort13
            __parser.AddParsedSubObject(__ctrl104)
            Dim __ctrl105 As System.Web.UI.LiteralControl
            __ctrl105 = Me.__BuildControl__control822
            __parser.AddParsedSubObject(__ctrl105)
            Dim __ctrl106 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl106 = Me.__BuildControlTRCustomPort14
            __parser.AddParsedSubObject(__ctrl106)
            Dim __ctrl107 As System.Web.UI.LiteralControl
            __ctrl107 = Me.__BuildControl__control832
            __parser.AddParsedSubObject(__ctrl107)
            Dim __ctrl108 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl108 = Me.__BuildControlTRCustomPort15
            __parser.AddParsedSubObject(__ctrl108)
            Dim __ctrl109 As System.Web.UI.LiteralControl
            __ctrl109 = Me.__BuildControl__control842
            __parser.AddParsedSubObject(__ctrl109)
            Dim __ctrl110 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl110 = Me.__BuildControlTRCustomPort16
            __parser.AddParsedSubObject(__ctrl110)
            Dim __ctrl111 As System.Web.UI.LiteralControl
            __ctrl111 = Me.__BuildControl__control852
            __parser.AddParsedSubObject(__ctrl111)
            Dim __ctrl112 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl112 = Me.__BuildControlTRCustomPort17
            __parser.AddParsedSubObject(__ctrl112)
            Dim __ctrl113 As System.Web.UI.LiteralControl
            __ctrl113 = Me.__BuildControl__control862
            __parser.AddParsedSubObject(__ctrl113)
            Dim __ctrl114 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl114 = Me.__BuildControlTRCustomPort18
            __parser.AddParsedSubObject(__ctrl114)
            Dim __ctrl115 As System.Web.UI.LiteralControl
            __ctrl115 = Me.__BuildControl__control872
            __parser.AddParsedSubObject(__ctrl115)
            Dim __ctrl116 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl116 = Me.__BuildControlTRCustomPort19
            __parser.AddParsedSubObject(__ctrl116)
            Dim __ctrl117 As System.Web.UI.LiteralControl
            __ctrl117 = Me.__BuildControl__control882
            __parser.AddParsedSubObject(__ctrl117)
            Dim __ctrl118 As System.Web.UI.HtmlControls.HtmlTableRow
            ' Because a row is a single control, one object carries the whole of port 20's row.
            ' Showing, hiding or moving that row acts on the one object, whereas ports 1 to 10
            ' would need each of their pieces handled. Nothing in this method sets visibility for
            ' any row.
            __ctrl118 = Me.__BuildControlTRCustomPort20
            __parser.AddParsedSubObject(__ctrl118)
            Dim __ctrl119 As System.Web.UI.LiteralControl
            __ctrl119 = Me.__BuildControl__control892
            __parser.AddParsedSubObject(__ctrl119)
            Dim __ctrl120 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl120 = Me.__BuildControlTRCustomPort21
            __parser.AddParsedSubObject(__ctrl120)
            Dim __ctrl121 As System.Web.UI.LiteralControl
            __ctrl121 = Me.__BuildControl__control902
            __parser.AddParsedSubObject(__ctrl121)
            Dim __ctrl122 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl122 = Me.__BuildControlTRCustomPort22
            __parser.AddParsedSubObject(__ctrl122)
            Dim __ctrl123 As System.Web.UI.LiteralControl
            __ctrl123 = Me.__BuildControl__control912
            __parser.AddParsedSubObject(__ctrl123)
            Dim __ctrl124 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl124 = Me.__BuildControlTRCustomPort23
            __parser.AddParsedSubObject(__ctrl124)
            Dim __ctrl125 As System.Web.UI.LiteralControl
            __ctrl125 = Me.__BuildControl__control922
            __parser.AddParsedSubObject(__ctrl125)
            Dim __ctrl126 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl126 = Me.__BuildControlTRCustomPort24
            __parser.AddParsedSubObject(__ctrl126)
            Dim __ctrl127 As System.Web.UI.LiteralControl
            __ctrl127 = Me.__BuildControl__control932
            __parser.AddParsedSubObject(__ctrl127)
            Dim __ctrl128 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl128 = Me.__BuildControlTRCustomPort25
            __parser.AddParsedSubObject(__ctrl128)
            Dim __ctrl129 As System.Web.UI.LiteralControl
            __ctrl129 = Me.__BuildControl__control942
            __parser.AddParsedSubObject(__ctrl129)
            Dim __ctrl130 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl130 = Me.__BuildControlTRCustomPort26
            __parser.AddParsedSubObject(__ctrl130)
            Dim __ctrl131 As System.Web.UI.LiteralControl
            __ctrl131 = Me.__BuildControl__control952
            __parser.AddParsedSubObject(__ctrl131)
            Dim __ctrl132 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl132 = Me.__BuildControlTRCustomPort27
            __parser.AddParsedSubObject(__ctrl132)
            Dim __ctrl133 As System.Web.UI.LiteralControl
            __ctrl133 = Me.__BuildControl__control962
            __parser.AddParsedSubObject(__ctrl133)
            Dim __ctrl134 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl134 = Me.__BuildControlTRCustomPort28
            __parser.AddParsedSubObject(__ctrl134)
            Dim __ctrl135 As System.Web.UI.LiteralControl
            __ctrl135 = Me.__BuildControl__control972
            __parser.AddParsedSubObject(__ctrl135)
            Dim __ctrl136 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl136 = Me.__BuildControlTRCustomPort29
            __parser.AddParsedSubObject(__ctrl136)
            Dim __ctrl137 As System.Web.UI.LiteralControl
            __ctrl137 = Me.__BuildControl__control982
            __parser.AddParsedSubObject(__ctrl137)
            Dim __ctrl138 As System.Web.UI.HtmlControls.HtmlTableRow
            ' Row 30 is child 138, since 100 + 2 × 19 = 138. Its literal is child 139.
            __ctrl138 = Me.__BuildControlTRCustomPort30
            __parser.AddParsedSubObject(__ctrl138)
            Dim __ctrl139 As System.Web.UI.LiteralControl
            __ctrl139 = Me.__BuildControl__control992
            __parser.AddParsedSubObject(__ctrl139)
            Dim __ctrl140 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl140 = Me.__BuildControlTRCustomPort31
            __parser.AddParsedSubObject(__ctrl140)
            Dim __ctrl141 As System.Web.UI.LiteralControl
            __ctrl141 = Me.__BuildControl__control1002
            __parser.AddParsedSubObject(__ctrl141)
            Dim __ctrl142 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl142 = Me.__BuildControlTRCustomPort32
            __parser.AddParsedSubObject(__ctrl142)
            Dim __ctrl143 As System.Web.UI.LiteralControl
            __ctrl143 = Me.__BuildControl__control1012
            __parser.AddParsedSubObject(__ctrl143)
            Dim __ctrl144 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl144 = Me.__BuildControlTRCustomPort33
            __parser.AddParsedSubObject(__ctrl144)
            Dim __ctrl145 As System.Web.UI.LiteralControl
            __ctrl145 = Me.__BuildControl__control1022
            __parser.AddParsedSubObject(__ctrl145)
            Dim __ctrl146 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl146 = Me.__BuildControlTRCustomPort34
            __parser.AddParsedSubObject(__ctrl146)
            Dim __ctrl147 As System.Web.UI.LiteralControl
            __ctrl147 = Me.__BuildControl__control1032
            __parser.AddParsedSubObject(__ctrl147)
            Dim __ctrl148 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl148 = Me.__BuildControlTRCustomPort35
            __parser.AddParsedSubObject(__ctrl148)
            Dim __ctrl149 As System.Web.UI.LiteralControl
            __ctrl149 = Me.__BuildControl__control1042
            __parser.AddParsedSubObject(__ctrl149)
            Dim __ctrl150 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl150 = Me.__BuildControlTRCustomPort36
            __parser.AddParsedSubObject(__ctrl150)
            Dim __ctrl151 As System.Web.UI.LiteralControl
            __ctrl151 = Me.__BuildControl__control1052
            __parser.AddParsedSubObject(__ctrl151)
            Dim __ctrl152 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl152 = Me.__BuildControlTRCustomPort37
            __parser.AddParsedSubObject(__ctrl152)
            Dim __ctrl153 As System.Web.UI.LiteralControl
            __ctrl153 = Me.__BuildControl__control1062
            __parser.AddParsedSubObject(__ctrl153)
            Dim __ctrl154 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl154 = Me.__BuildControlTRCustomPort38
            __parser.AddParsedSubObject(__ctrl154)
            Dim __ctrl155 As System.Web.UI.LiteralControl
            __ctrl155 = Me.__BuildControl__control1072
            __parser.AddParsedSubObject(__ctrl155)
            Dim __ctrl156 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl156 = Me.__BuildControlTRCustomPort39
            __parser.AddParsedSubObject(__ctrl156)
            Dim __ctrl157 As System.Web.UI.LiteralControl
            __ctrl157 = Me.__BuildControl__control1082
            __parser.AddParsedSubObject(__ctrl157)
            Dim __ctrl158 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl158 = Me.__BuildControlTRCustomPort40
            __parser.AddParsedSubObject(__ctrl158)
            Dim __ctrl159 As System.Web.UI.LiteralControl
            __ctrl159 = Me.__BuildControl__control1092
            __parser.AddParsedSubObject(__ctrl159)
            Dim __ctrl160 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl160 = Me.__BuildControlTRCustomPort41
            __parser.AddParsedSubObject(__ctrl160)
            Dim __ctrl161 As System.Web.UI.LiteralControl
            __ctrl161 = Me.__BuildControl__control1102
            __parser.AddParsedSubObject(__ctrl161)
            Dim __ctrl162 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl162 = Me.__BuildControlTRCustomPort42
            __parser.AddParsedSubObject(__ctrl162)
            Dim __ctrl163 As System.Web.UI.LiteralControl
            __ctrl163 = Me.__BuildControl__control1112
            __parser.AddParsedSubObject(__ctrl163)
            Dim __ctrl164 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl164 = Me.__BuildControlTRCustomPort43
            __parser.AddParsedSubObject(__ctrl164)
            Dim __ctrl165 As System.Web.UI.LiteralControl
            __ctrl165 = Me.__BuildControl__control1122
            __parser.AddParsedSubObject(__ctrl165)
            Dim __ctrl166 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl166 = Me.__BuildControlTRCustomPort44
            __parser.AddParsedSubObject(__ctrl166)
            Dim __ctrl167 As System.Web.UI.LiteralControl
            __ctrl167 = Me.__BuildControl__control1132
            __parser.AddParsedSubObject(__ctrl167)
            Dim __ctrl168 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl168 = Me.__BuildControlTRCustomPort45
            __parser.AddParsedSubObject(__ctrl168)
            Dim __ctrl169 As System.Web.UI.LiteralControl
            __ctrl169 = Me.__BuildControl__control1142
            __parser.AddParsedSubObject(__ctrl169)
            Dim __ctrl170 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl170 = Me.__BuildControlTRCustomPort46
            __parser.AddParsedSubObject(__ctrl170)
            Dim __ctrl171 As System.Web.UI.LiteralControl
            __ctrl171 = Me.__BuildControl__control1152
            __parser.AddParsedSubObject(__ctrl171)
            Dim __ctrl172 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl172 = Me.__BuildControlTRCustomPort47
            __parser.AddParsedSubObject(__ctrl172)
            Dim __ctrl173 As System.Web.UI.LiteralControl
            __ctrl173 = Me.__BuildControl__control1162
            __parser.AddParsedSubObject(__ctrl173)
            Dim __ctrl174 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl174 = Me.__BuildControlTRCustomPort48
            __parser.AddParsedSubObject(__ctrl174)
            Dim __ctrl175 As System.Web.UI.LiteralControl
            __ctrl175 = Me.__BuildControl__control1172
            __parser.AddParsedSubObject(__ctrl175)
            Dim __ctrl176 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl176 = Me.__BuildControlTRCustomPort49
            __parser.AddParsedSubObject(__ctrl176)
            Dim __ctrl177 As System.Web.UI.LiteralControl
            __ctrl177 = Me.__BuildControl__control1182
            __parser.AddParsedSubObject(__ctrl177)
            Dim __ctrl178 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl178 = Me.__BuildControlTRCustomPort50
            __parser.AddParsedSubObject(__ctrl178)
            Dim __ctrl179 As System.Web.UI.LiteralControl
            __ctrl179 = Me.__BuildControl__control1192
            __parser.AddParsedSubObject(__ctrl179)
            ' The port increment is a single NumericTextBox placed after the last custom port row.
            ' It comes before the expression section, so it is emitted between the two.
            Dim __ctrl180 As SolneZa.SDK.Web.UI.Label
            ' The port increment group is children 180 to 183, in the order label, literal, number
            ' box, literal. It appears once for the whole tab rather than once per port, so it is
            ' not part of any port's group.
            __ctrl180 = Me.__BuildControlLabelPortIncrement
            __parser.AddParsedSubObject(__ctrl180)
            Dim __ctrl181 As System.Web.UI.LiteralControl
            __ctrl181 = Me.__BuildControl__control1193
            __parser.AddParsedSubObject(__ctrl181)
            Dim __ctrl182 As SolneZa.SDK.Web.UI.NumericTextBox
            ' The increment is entered in a NumericTextBox, like the port numbers. Nothing in this
            ' method relates its value to any of the port boxes above, and how it is applied is
            ' not decided here.
            __ctrl182 = Me.__BuildControlNumericTextBoxGamePortIncrement
            __parser.AddParsedSubObject(__ctrl182)
            Dim __ctrl183 As System.Web.UI.LiteralControl
            __ctrl183 = Me.__BuildControl__control1194
            __parser.AddParsedSubObject(__ctrl183)
            ' The port expression area starts with a label and a literal. The variables selector
            ' user control comes next, and the insert hyperlink is attached immediately after it
            ' with no literal between them. Anything placed between those two would separate them
            ' in the output.
            Dim __ctrl184 As SolneZa.SDK.Web.UI.Label
            ' The expression header is children 184 to 188: label, literal, variables selector,
            ' insert link, literal. It is the only place in this method where two server controls
            ' are attached back to back.
            __ctrl184 = Me.__BuildControlLabelPortExpressionVariables
            __parser.AddParsedSubObject(__ctrl184)
            Dim __ctrl185 As System.Web.UI.LiteralControl
            __ctrl185 = Me.__BuildControl__control1195
            __parser.AddParsedSubObject(__ctrl185)
            Dim __ctrl186 As ASP.interface_gamehosting_usercontrols_objectselection_variables_ascx
            ' The selector is typed with the class of another user control from the same ASP
            ' namespace, not with a general control type. It is the only user control attached to
            ' this page view.
            __ctrl186 = Me.__BuildControlPortExpressionVariables
            __parser.AddParsedSubObject(__ctrl186)
            Dim __ctrl187 As SolneZa.SDK.Web.UI.HyperLink
            ' The insert link follows the selector directly. Neither is wired to the other in this
            ' method, so any connection between what the selector offers and what the link inserts
            ' is not made here.
            __ctrl187 = Me.__BuildControlHyperLinkInsertPortExpressions
            __parser.AddParsedSubObject(__ctrl187)
            Dim __ctrl188 As System.Web.UI.LiteralControl
            __ctrl188 = Me.__BuildControl__control1197
            __parser.AddParsedSubObject(__ctrl188)
            ' Port expressions are attached only for the query port, the remote console port and
            ' custom ports 1 to 10. There is no expression field for the game port and none for
            ' custom ports 11 to 50. A port added through the extra rows therefore has no
            ' expression input on this tab.
            Dim __ctrl189 As SolneZa.SDK.Web.UI.Label
            ' The query port expression group is children 189 to 192 (label, literal, text box,
            ' literal), and the remote console group is children 193 to 196. These two come before
            ' the custom ports, in the same order the ports had in the fixed group above.
            __ctrl189 = Me.__BuildControlLabelQueryPortExpression
            __parser.AddParsedSubObject(__ctrl189)
            Dim __ctrl190 As System.Web.UI.LiteralControl
            __ctrl190 = Me.__BuildControl__control1198
            __parser.AddParsedSubObject(__ctrl190)
            ' Each expression uses a plain TextBox, unlike the port numbers above, which use
            ' NumericTextBox. An expression field is free text on this tab, and any check on its
            ' content happens outside this method.
            Dim __ctrl191 As SolneZa.SDK.Web.UI.TextBox
            __ctrl191 = Me.__BuildControlTextBoxQueryPortExpression
            __parser.AddParsedSubObject(__ctrl191)
            Dim __ctrl192 As System.Web.UI.LiteralControl
            __ctrl192 = Me.__BuildControl__control1199
            __parser.AddParsedSubObject(__ctrl192)
            Dim __ctrl193 As SolneZa.SDK.Web.UI.Label
            __ctrl193 = Me.__BuildControlLabelRConPortExpression
            __parser.AddParsedSubObject(__ctrl193)
            Dim __ctrl194 As System.Web.UI.LiteralControl
            __ctrl194 = Me.__BuildControl__control1200
            __parser.AddParsedSubObject(__ctrl194)
            Dim __ctrl195 As SolneZa.SDK.Web.UI.TextBox
            __ctrl195 = Me.__BuildControlTextBoxRConPortExpression
            __parser.AddParsedSubObject(__ctrl195)
            Dim __ctrl196 As System.Web.UI.LiteralControl
            __ctrl196 = Me.__BuildControl__control1201
            __parser.AddParsedSubObject(__ctrl196)
            ' Worked indices for the custom port expressions: port k uses children 197 + 4(k − 1)
            ' through 200 + 4(k − 1). For k = 1 that is 197 to 200. For k = 10 it is 197 + 36 =
            ' 233 through 236, which ends the tab.
            Dim __ctrl197 As SolneZa.SDK.Web.UI.Label
            __ctrl197 = Me.__BuildControlLabelCustomPort1Expression
            __parser.AddParsedSubObject(__ctrl197)
            Dim __ctrl198 As System.Web.UI.LiteralControl
            __ctrl198 = Me.__BuildControl__control1202
            __parser.AddParsedSubObject(__ctrl198)
            Dim __ctrl199 As SolneZa.SDK.Web.UI.TextBox
            __ctrl199 = Me.__BuildControlTextBoxCustomPort1Expression
            __parser.AddParsedSubObject(__ctrl199)
            Dim __ctrl200 As System.Web.UI.LiteralControl
            __ctrl200 = Me.__BuildControl__control1203
            __parser.AddParsedSubObject(__ctrl200)
            Dim __ctrl201 As SolneZa.SDK.Web.UI.Label
            __ctrl201 = Me.__BuildControlLabelCustomPort2Expression
            __parser.AddParsedSubObject(__ctrl201)
            Dim __ctrl202 As System.Web.UI.LiteralControl
            __ctrl202 = Me.__BuildControl__control1204
            __parser.AddParsedSubObject(__ctrl202)
            Dim __ctrl203 As SolneZa.SDK.Web.UI.TextBox
            __ctrl203 = Me.__BuildControlTextBoxCustomPort2Expression
            __parser.AddParsedSubObject(__ctrl203)
            Dim __ctrl204 As System.Web.UI.LiteralControl
            __ctrl204 = Me.__BuildControl__control1205
            __parser.AddParsedSubObject(__ctrl204)
            Dim __ctrl205 As SolneZa.SDK.Web.UI.Label
            __ctrl205 = Me.__BuildControlLabelCustomPort3Expression
            __parser.AddParsedSubObject(__ctrl205)
            Dim __ctrl206 As System.Web.UI.LiteralControl
            __ctrl206 = Me.__BuildControl__control1206
            __parser.AddParsedSubObject(__ctrl206)
            Dim __ctrl207 As SolneZa.SDK.Web.UI.TextBox
            __ctrl207 = Me.__BuildControlTextBoxCustomPort3Expression
            __parser.AddParsedSubObject(__ctrl207)
            Dim __ctrl208 As System.Web.UI.LiteralControl
            __ctrl208 = Me.__BuildControl__control1207
            __parser.AddParsedSubObject(__ctrl208)
            Dim __ctrl209 As SolneZa.SDK.Web.UI.Label
            ' Custom port 4's expression label is child 209, since 197 + 4 × 3 = 209. Expression
            ' groups have four children, not six, because they carry only the free-text box and no
            ' number box.
            __ctrl209 = Me.__BuildControlLabelCustomPort4Expression
            __parser.AddParsedSubObject(__ctrl209)
            Dim __ctrl210 As System.Web.UI.LiteralControl
            __ctrl210 = Me.__BuildControl__control1208
            __parser.AddParsedSubObject(__ctrl210)
            Dim __ctrl211 As SolneZa.SDK.Web.UI.TextBox
            __ctrl211 = Me.__BuildControlTextBoxCustomPort4Expression
            __parser.AddParsedSubObject(__ctrl211)
            Dim __ctrl212 As System.Web.UI.LiteralControl
            __ctrl212 = Me.__BuildControl__control1209
            __parser.AddParsedSubObject(__ctrl212)
            Dim __ctrl213 As SolneZa.SDK.Web.UI.Label
            __ctrl213 = Me.__BuildControlLabelCustomPort5Expression
            __parser.AddParsedSubObject(__ctrl213)
            Dim __ctrl214 As System.Web.UI.LiteralControl
            __ctrl214 = Me.__BuildControl__control1210
            __parser.AddParsedSubObject(__ctrl214)
            Dim __ctrl215 As SolneZa.SDK.Web.UI.TextBox
            __ctrl215 = Me.__BuildControlTextBoxCustomPort5Expression
            __parser.AddParsedSubObject(__ctrl215)
            Dim __ctrl216 As System.Web.UI.LiteralControl
            __ctrl216 = Me.__BuildControl__control1211
            __parser.AddParsedSubObject(__ctrl216)
            Dim __ctrl217 As SolneZa.SDK.Web.UI.Label
            __ctrl217 = Me.__BuildControlLabelCustomPort6Expression
            __parser.AddParsedSubObject(__ctrl217)
            Dim __ctrl218 As System.Web.UI.LiteralControl
            __ctrl218 = Me.__BuildControl__control1212
            __parser.AddParsedSubObject(__ctrl218)
            Dim __ctrl219 As SolneZa.SDK.Web.UI.TextBox
            __ctrl219 = Me.__BuildControlTextBoxCustomPort6Expression
            __parser.AddParsedSubObject(__ctrl219)
            Dim __ctrl220 As System.Web.UI.LiteralControl
            __ctrl220 = Me.__BuildControl__control1213
            __parser.AddParsedSubObject(__ctrl220)
            Dim __ctrl221 As SolneZa.SDK.Web.UI.Label
            __ctrl221 = Me.__BuildControlLabelCustomPort7Expression
            __parser.AddParsedSubObject(__ctrl221)
            Dim __ctrl222 As System.Web.UI.LiteralControl
            __ctrl222 = Me.__BuildControl__control1214
            __parser.AddParsedSubObject(__ctrl222)
            Dim __ctrl223 As SolneZa.SDK.Web.UI.TextBox
            __ctrl223 = Me.__BuildControlTextBoxCustomPort7Expression
            __parser.AddParsedSubObject(__ctrl223)
            Dim __ctrl224 As System.Web.UI.LiteralControl
            __ctrl224 = Me.__BuildControl__control1215
            __parser.AddParsedSubObject(__ctrl224)
            Dim __ctrl225 As SolneZa.SDK.Web.UI.Label
            __ctrl225 = Me.__BuildControlLabelCustomPort8Expression
            __parser.AddParsedSubObject(__ctrl225)
            Dim __ctrl226 As System.Web.UI.LiteralControl
            __ctrl226 = Me.__BuildControl__control1216
            __parser.AddParsedSubObject(__ctrl226)
            Dim __ctrl227 As SolneZa.SDK.Web.UI.TextBox
            __ctrl227 = Me.__BuildControlTextBoxCustomPort8Expression
            __parser.AddParsedSubObject(__ctrl227)
            Dim __ctrl228 As System.Web.UI.LiteralControl
            __ctrl228 = Me.__BuildControl__control1217
            __parser.AddParsedSubObject(__ctrl228)
            Dim __ctrl229 As SolneZa.SDK.Web.UI.Label
            __ctrl229 = Me.__BuildControlLabelCustomPort9Expression
            __parser.AddParsedSubObject(__ctrl229)
            Dim __ctrl230 As System.Web.UI.LiteralControl
            __ctrl230 = Me.__BuildControl__control1218
            __parser.AddParsedSubObject(__ctrl230)
            Dim __ctrl231 As SolneZa.SDK.Web.UI.TextBox
            __ctrl231 = Me.__BuildControlTextBoxCustomPort9Expression
            __parser.AddParsedSubObject(__ctrl231)
            Dim __ctrl232 As System.Web.UI.LiteralControl
            __ctrl232 = Me.__BuildControl__control1219
            __parser.AddParsedSubObject(__ctrl232)
            Dim __ctrl233 As SolneZa.SDK.Web.UI.Label
            __ctrl233 = Me.__BuildControlLabelCustomPort10Expression
            __parser.AddParsedSubObject(__ctrl233)
            Dim __ctrl234 As System.Web.UI.LiteralControl
            __ctrl234 = Me.__BuildControl__control1220
            __parser.AddParsedSubObject(__ctrl234)
            Dim __ctrl235 As SolneZa.SDK.Web.UI.TextBox
            ' The expression box for custom port 10 is child 235, the last server control
            ' attached. Only the closing literal comes after it.
            __ctrl235 = Me.__BuildControlTextBoxCustomPort10Expression
            __parser.AddParsedSubObject(__ctrl235)
            ' This literal is the last child attached. It follows custom port 10's expression box
            ' and holds the text that ends the tab. Children added after it would appear past that
            ' closing text.
            Dim __ctrl236 As System.Web.UI.LiteralControl
            ' When this literal is attached, the page view has received 236 AddParsedSubObject
            ' calls, one for each local from __ctrl1 to __ctrl236.
            __ctrl236 = Me.__BuildControl__control1221
            __parser.AddParsedSubObject(__ctrl236)

            ' This call runs once per build, after every child has been attached and just before
            ' the page view is returned. The page view is passed as the first argument, followed
            ' by the other values exactly as written.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 114309, 67344, False})

            ' Nothing in this method adds the page view to a parent control. Placing it in the
            ' page is left to whoever calls this function.
            Return __ctrl
        End Function

    End Class
End Namespace
