Imports Web.GameHosting
Namespace Global.ASP
Partial Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    '''<summary>
    '''__BuildControlPanelServiceContainer method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlPanelServiceContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Panel
        Dim Panel1 As Global.SolneZa.SDK.Web.UI.Panel = New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelServiceContainer = Panel1
        Panel1.ApplyStyleSheetSkin(Me.Page)
        Panel1.ID = "PanelServiceContainer"
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        Dim __parser1 As Global.System.Web.UI.IParserAccessor = Panel1
        __ctrl1 = Me.__BuildControl__control9
        __parser1.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl2 = Me.__BuildControlLabelServer
        __parser1.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control10
        __parser1.AddParsedSubObject(__ctrl3)
        Dim __ctrl4 As interface_base_usercontrols_objectselection_servers_ascx
        __ctrl4 = Me.__BuildControlServers1
        __parser1.AddParsedSubObject(__ctrl4)
        Dim __ctrl5 As Global.System.Web.UI.LiteralControl
        __ctrl5 = Me.__BuildControl__control11
        __parser1.AddParsedSubObject(__ctrl5)
        Dim __ctrl6 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl6 = Me.__BuildControlTRServiceOwner
        __parser1.AddParsedSubObject(__ctrl6)
        Dim __ctrl7 As Global.System.Web.UI.LiteralControl
        __ctrl7 = Me.__BuildControl__control19
        __parser1.AddParsedSubObject(__ctrl7)
        Dim __ctrl8 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl8 = Me.__BuildControlLabelGame
        __parser1.AddParsedSubObject(__ctrl8)
        Dim __ctrl9 As Global.System.Web.UI.LiteralControl
        __ctrl9 = Me.__BuildControl__control20
        __parser1.AddParsedSubObject(__ctrl9)
        Dim __ctrl10 As Global.SolneZa.SDK.Web.UI.DropDownList
        __ctrl10 = Me.__BuildControlDropDownListGame
        __parser1.AddParsedSubObject(__ctrl10)
        Dim __ctrl11 As Global.System.Web.UI.LiteralControl
        __ctrl11 = Me.__BuildControl__control21
        __parser1.AddParsedSubObject(__ctrl11)
        Dim __ctrl12 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl12 = Me.__BuildControlLabelExecutable
        __parser1.AddParsedSubObject(__ctrl12)
        Dim __ctrl13 As Global.System.Web.UI.LiteralControl
        __ctrl13 = Me.__BuildControl__control22
        __parser1.AddParsedSubObject(__ctrl13)
        Dim __ctrl14 As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl14 = Me.__BuildControlTextBoxExecutable
        __parser1.AddParsedSubObject(__ctrl14)
        Dim __ctrl15 As Global.System.Web.UI.LiteralControl
        __ctrl15 = Me.__BuildControl__control23
        __parser1.AddParsedSubObject(__ctrl15)
        Dim __ctrl16 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl16 = Me.__BuildControlLabelWorkingDir
        __parser1.AddParsedSubObject(__ctrl16)
        Dim __ctrl17 As Global.System.Web.UI.LiteralControl
        __ctrl17 = Me.__BuildControl__control24
        __parser1.AddParsedSubObject(__ctrl17)
        Dim __ctrl18 As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl18 = Me.__BuildControlTextBoxWorkingDir
        __parser1.AddParsedSubObject(__ctrl18)
        Dim __ctrl19 As Global.System.Web.UI.LiteralControl
        __ctrl19 = Me.__BuildControl__control25
        __parser1.AddParsedSubObject(__ctrl19)
        Dim __ctrl20 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl20 = Me.__BuildControlLabelRootDir
        __parser1.AddParsedSubObject(__ctrl20)
        Dim __ctrl21 As Global.System.Web.UI.LiteralControl
        __ctrl21 = Me.__BuildControl__control26
        __parser1.AddParsedSubObject(__ctrl21)
        Dim __ctrl22 As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl22 = Me.__BuildControlTextBoxRootDir
        __parser1.AddParsedSubObject(__ctrl22)
        Dim __ctrl23 As Global.System.Web.UI.LiteralControl
        __ctrl23 = Me.__BuildControl__control27
        __parser1.AddParsedSubObject(__ctrl23)
        Dim __ctrl24 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl24 = Me.__BuildControlLabelStartup
        __parser1.AddParsedSubObject(__ctrl24)
        Dim __ctrl25 As Global.System.Web.UI.LiteralControl
        __ctrl25 = Me.__BuildControl__control28
        __parser1.AddParsedSubObject(__ctrl25)
        Dim __ctrl26 As Global.SolneZa.SDK.Web.UI.DropDownList
        __ctrl26 = Me.__BuildControlDropDownListStartup
        __parser1.AddParsedSubObject(__ctrl26)
        Dim __ctrl27 As Global.System.Web.UI.LiteralControl
        __ctrl27 = Me.__BuildControl__control29
        __parser1.AddParsedSubObject(__ctrl27)
        Dim __ctrl28 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl28 = Me.__BuildControlTRServicePriority
        __parser1.AddParsedSubObject(__ctrl28)
        Dim __ctrl29 As Global.System.Web.UI.LiteralControl
        __ctrl29 = Me.__BuildControl__control37
        __parser1.AddParsedSubObject(__ctrl29)
        Dim __ctrl30 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl30 = Me.__BuildControlTRServiceAffinity
        __parser1.AddParsedSubObject(__ctrl30)
        Dim __ctrl31 As Global.System.Web.UI.LiteralControl
        __ctrl31 = Me.__BuildControl__control45
        __parser1.AddParsedSubObject(__ctrl31)
        Dim __ctrl32 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl32 = Me.__BuildControlLabelCpuLimit
        __parser1.AddParsedSubObject(__ctrl32)
        Dim __ctrl33 As Global.System.Web.UI.LiteralControl
        __ctrl33 = Me.__BuildControl__control46
        __parser1.AddParsedSubObject(__ctrl33)
        Dim __ctrl34 As Global.SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl34 = Me.__BuildControlNumericTextBoxCpuLimit
        __parser1.AddParsedSubObject(__ctrl34)
        Dim __ctrl35 As Global.System.Web.UI.LiteralControl
        __ctrl35 = Me.__BuildControl__control47
        __parser1.AddParsedSubObject(__ctrl35)
        Dim __ctrl36 As Global.SolneZa.SDK.Web.UI.PlaceHolder
        __ctrl36 = Me.__BuildControlPlaceHolderMemoryLimit
        __parser1.AddParsedSubObject(__ctrl36)
        Dim __ctrl37 As Global.System.Web.UI.LiteralControl
        __ctrl37 = Me.__BuildControl__control53
        __parser1.AddParsedSubObject(__ctrl37)
        Dim __ctrl38 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl38 = Me.__BuildControlLabelSlots
        __parser1.AddParsedSubObject(__ctrl38)
        Dim __ctrl39 As Global.System.Web.UI.LiteralControl
        __ctrl39 = Me.__BuildControl__control54
        __parser1.AddParsedSubObject(__ctrl39)
        Dim __ctrl40 As Global.SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl40 = Me.__BuildControlNumericTextBoxSlots
        __parser1.AddParsedSubObject(__ctrl40)
        Dim __ctrl41 As Global.System.Web.UI.LiteralControl
        __ctrl41 = Me.__BuildControl__control56
        __parser1.AddParsedSubObject(__ctrl41)
        Dim __ctrl42 As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl42 = Me.__BuildControlCheckBoxDisableSlotMonitoring
        __parser1.AddParsedSubObject(__ctrl42)
        Dim __ctrl43 As Global.System.Web.UI.LiteralControl
        __ctrl43 = Me.__BuildControl__control57
        __parser1.AddParsedSubObject(__ctrl43)
        Dim __ctrl44 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl44 = Me.__BuildControlLabelMinSlotsReminder
        __parser1.AddParsedSubObject(__ctrl44)
        Dim __ctrl45 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl45 = Me.__BuildControlLabelMaxSlotsReminder
        __parser1.AddParsedSubObject(__ctrl45)
        Dim __ctrl46 As Global.System.Web.UI.LiteralControl
        __ctrl46 = Me.__BuildControl__control58
        __parser1.AddParsedSubObject(__ctrl46)
        Dim __ctrl47 As Global.SolneZa.SDK.Web.UI.RadioButton
        __ctrl47 = Me.__BuildControlRadioButtonPublic
        __parser1.AddParsedSubObject(__ctrl47)
        Dim __ctrl48 As Global.SolneZa.SDK.Web.UI.RadioButton
        __ctrl48 = Me.__BuildControlRadioButtonPrivate
        __parser1.AddParsedSubObject(__ctrl48)
        Dim __ctrl49 As Global.System.Web.UI.LiteralControl
        __ctrl49 = Me.__BuildControl__control59
        __parser1.AddParsedSubObject(__ctrl49)
        Dim __ctrl50 As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl50 = Me.__BuildControlCheckBoxDisablePrivateMonitoring
        __parser1.AddParsedSubObject(__ctrl50)
        Dim __ctrl51 As Global.System.Web.UI.LiteralControl
        __ctrl51 = Me.__BuildControl__control60
        __parser1.AddParsedSubObject(__ctrl51)
        Dim __ctrl52 As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl52 = Me.__BuildControlCheckBoxBranded
        __parser1.AddParsedSubObject(__ctrl52)
        Dim __ctrl53 As Global.System.Web.UI.LiteralControl
        __ctrl53 = Me.__BuildControl__control61
        __parser1.AddParsedSubObject(__ctrl53)
        Dim __ctrl54 As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl54 = Me.__BuildControlCheckBoxDisableBrandedMonitoring
        __parser1.AddParsedSubObject(__ctrl54)
        Dim __ctrl55 As Global.System.Web.UI.LiteralControl
        __ctrl55 = Me.__BuildControl__control62
        __parser1.AddParsedSubObject(__ctrl55)
        Dim __ctrl56 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl56 = Me.__BuildControlLabelServiceIP
        __parser1.AddParsedSubObject(__ctrl56)
        Dim __ctrl57 As Global.System.Web.UI.LiteralControl
        __ctrl57 = Me.__BuildControl__control63
        __parser1.AddParsedSubObject(__ctrl57)
        Dim __ctrl58 As Global.SolneZa.SDK.Web.UI.DropDownList
        __ctrl58 = Me.__BuildControlDropDownListServerIps
        __parser1.AddParsedSubObject(__ctrl58)
        Dim __ctrl59 As Global.System.Web.UI.LiteralControl
        __ctrl59 = Me.__BuildControl__control64
        __parser1.AddParsedSubObject(__ctrl59)
        Dim __ctrl60 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl60 = Me.__BuildControlLabelServiceGamePort
        __parser1.AddParsedSubObject(__ctrl60)
        Dim __ctrl61 As Global.System.Web.UI.LiteralControl
        __ctrl61 = Me.__BuildControl__control65
        __parser1.AddParsedSubObject(__ctrl61)
        Dim __ctrl62 As Global.SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl62 = Me.__BuildControlNumericTextBoxServiceGamePort
        __parser1.AddParsedSubObject(__ctrl62)
        Dim __ctrl63 As Global.System.Web.UI.LiteralControl
        __ctrl63 = Me.__BuildControl__control67
        __parser1.AddParsedSubObject(__ctrl63)
        Dim __ctrl64 As Global.SolneZa.SDK.Web.UI.LinkButton
        __ctrl64 = Me.__BuildControlLinkButtonCheckGamePort
        __parser1.AddParsedSubObject(__ctrl64)
        Dim __ctrl65 As Global.System.Web.UI.LiteralControl
        __ctrl65 = Me.__BuildControl__control68
        __parser1.AddParsedSubObject(__ctrl65)
        Dim __ctrl66 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl66 = Me.__BuildControlLabelServiceQueryPort
        __parser1.AddParsedSubObject(__ctrl66)
        Dim __ctrl67 As Global.System.Web.UI.LiteralControl
        __ctrl67 = Me.__BuildControl__control69
        __parser1.AddParsedSubObject(__ctrl67)
        Dim __ctrl68 As Global.SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl68 = Me.__BuildControlNumericTextBoxServiceQueryPort
        __parser1.AddParsedSubObject(__ctrl68)
        Dim __ctrl69 As Global.System.Web.UI.LiteralControl
        __ctrl69 = Me.__BuildControl__control71
        __parser1.AddParsedSubObject(__ctrl69)
        Dim __ctrl70 As Global.SolneZa.SDK.Web.UI.LinkButton
        __ctrl70 = Me.__BuildControlLinkButtonCheckQueryPort
        __parser1.AddParsedSubObject(__ctrl70)
        Dim __ctrl71 As Global.System.Web.UI.LiteralControl
        __ctrl71 = Me.__BuildControl__control72
        __parser1.AddParsedSubObject(__ctrl71)
        Dim __ctrl72 As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl72 = Me.__BuildControlCheckBoxDisableQueryMonitoring
        __parser1.AddParsedSubObject(__ctrl72)
        Dim __ctrl73 As Global.System.Web.UI.LiteralControl
        __ctrl73 = Me.__BuildControl__control73
        __parser1.AddParsedSubObject(__ctrl73)
        Dim __ctrl74 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl74 = Me.__BuildControlLabelServiceRconPort
        __parser1.AddParsedSubObject(__ctrl74)
        Dim __ctrl75 As Global.System.Web.UI.LiteralControl
        __ctrl75 = Me.__BuildControl__control74
        __parser1.AddParsedSubObject(__ctrl75)
        Dim __ctrl76 As Global.SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl76 = Me.__BuildControlNumericTextBoxServiceRConPort
        __parser1.AddParsedSubObject(__ctrl76)
        Dim __ctrl77 As Global.System.Web.UI.LiteralControl
        __ctrl77 = Me.__BuildControl__control76
        __parser1.AddParsedSubObject(__ctrl77)
        Dim __ctrl78 As Global.SolneZa.SDK.Web.UI.LinkButton
        __ctrl78 = Me.__BuildControlLinkButtonCheckRConPort
        __parser1.AddParsedSubObject(__ctrl78)
        Dim __ctrl79 As Global.System.Web.UI.LiteralControl
        __ctrl79 = Me.__BuildControl__control77
        __parser1.AddParsedSubObject(__ctrl79)
        Dim __ctrl80 As Global.SolneZa.SDK.Web.UI.LinkButton
        __ctrl80 = Me.__BuildControlLinkButtonShowAllPorts
        __parser1.AddParsedSubObject(__ctrl80)
        Dim __ctrl81 As Global.System.Web.UI.LiteralControl
        __ctrl81 = Me.__BuildControl__control78
        __parser1.AddParsedSubObject(__ctrl81)
        Dim __ctrl82 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl82 = Me.__BuildControlTRServiceCustomPort1
        __parser1.AddParsedSubObject(__ctrl82)
        Dim __ctrl83 As Global.System.Web.UI.LiteralControl
        __ctrl83 = Me.__BuildControl__control88
        __parser1.AddParsedSubObject(__ctrl83)
        Dim __ctrl84 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl84 = Me.__BuildControlTRServiceCustomPort2
        __parser1.AddParsedSubObject(__ctrl84)
        Dim __ctrl85 As Global.System.Web.UI.LiteralControl
        __ctrl85 = Me.__BuildControl__control98
        __parser1.AddParsedSubObject(__ctrl85)
        Dim __ctrl86 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl86 = Me.__BuildControlTRServiceCustomPort3
        __parser1.AddParsedSubObject(__ctrl86)
        Dim __ctrl87 As Global.System.Web.UI.LiteralControl
        __ctrl87 = Me.__BuildControl__control108
        __parser1.AddParsedSubObject(__ctrl87)
        Dim __ctrl88 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl88 = Me.__BuildControlTRServiceCustomPort4
        __parser1.AddParsedSubObject(__ctrl88)
        Dim __ctrl89 As Global.System.Web.UI.LiteralControl
        __ctrl89 = Me.__BuildControl__control118
        __parser1.AddParsedSubObject(__ctrl89)
        Dim __ctrl90 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl90 = Me.__BuildControlTRServiceCustomPort5
        __parser1.AddParsedSubObject(__ctrl90)
        Dim __ctrl91 As Global.System.Web.UI.LiteralControl
        __ctrl91 = Me.__BuildControl__control128
        __parser1.AddParsedSubObject(__ctrl91)
        Dim __ctrl92 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl92 = Me.__BuildControlTRServiceCustomPort6
        __parser1.AddParsedSubObject(__ctrl92)
        Dim __ctrl93 As Global.System.Web.UI.LiteralControl
        __ctrl93 = Me.__BuildControl__control138
        __parser1.AddParsedSubObject(__ctrl93)
        Dim __ctrl94 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl94 = Me.__BuildControlTRServiceCustomPort7
        __parser1.AddParsedSubObject(__ctrl94)
        Dim __ctrl95 As Global.System.Web.UI.LiteralControl
        __ctrl95 = Me.__BuildControl__control148
        __parser1.AddParsedSubObject(__ctrl95)
        Dim __ctrl96 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl96 = Me.__BuildControlTRServiceCustomPort8
        __parser1.AddParsedSubObject(__ctrl96)
        Dim __ctrl97 As Global.System.Web.UI.LiteralControl
        __ctrl97 = Me.__BuildControl__control158
        __parser1.AddParsedSubObject(__ctrl97)
        Dim __ctrl98 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl98 = Me.__BuildControlTRServiceCustomPort9
        __parser1.AddParsedSubObject(__ctrl98)
        Dim __ctrl99 As Global.System.Web.UI.LiteralControl
        __ctrl99 = Me.__BuildControl__control168
        __parser1.AddParsedSubObject(__ctrl99)
        Dim __ctrl100 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl100 = Me.__BuildControlTRServiceCustomPort10
        __parser1.AddParsedSubObject(__ctrl100)
        Dim __ctrl101 As Global.System.Web.UI.LiteralControl
        __ctrl101 = Me.__BuildControl__control178
        __parser1.AddParsedSubObject(__ctrl101)
        Dim __ctrl102 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl102 = Me.__BuildControlTRServiceCustomPort11
        __parser1.AddParsedSubObject(__ctrl102)
        Dim __ctrl103 As Global.System.Web.UI.LiteralControl
        __ctrl103 = Me.__BuildControl__control188
        __parser1.AddParsedSubObject(__ctrl103)
        Dim __ctrl104 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl104 = Me.__BuildControlTRServiceCustomPort12
        __parser1.AddParsedSubObject(__ctrl104)
        Dim __ctrl105 As Global.System.Web.UI.LiteralControl
        __ctrl105 = Me.__BuildControl__control198
        __parser1.AddParsedSubObject(__ctrl105)
        Dim __ctrl106 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl106 = Me.__BuildControlTRServiceCustomPort13
        __parser1.AddParsedSubObject(__ctrl106)
        Dim __ctrl107 As Global.System.Web.UI.LiteralControl
        __ctrl107 = Me.__BuildControl__control208
        __parser1.AddParsedSubObject(__ctrl107)
        Dim __ctrl108 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl108 = Me.__BuildControlTRServiceCustomPort14
        __parser1.AddParsedSubObject(__ctrl108)
        Dim __ctrl109 As Global.System.Web.UI.LiteralControl
        __ctrl109 = Me.__BuildControl__control218
        __parser1.AddParsedSubObject(__ctrl109)
        Dim __ctrl110 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl110 = Me.__BuildControlTRServiceCustomPort15
        __parser1.AddParsedSubObject(__ctrl110)
        Dim __ctrl111 As Global.System.Web.UI.LiteralControl
        __ctrl111 = Me.__BuildControl__control228
        __parser1.AddParsedSubObject(__ctrl111)
        Dim __ctrl112 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl112 = Me.__BuildControlTRServiceCustomPort16
        __parser1.AddParsedSubObject(__ctrl112)
        Dim __ctrl113 As Global.System.Web.UI.LiteralControl
        __ctrl113 = Me.__BuildControl__control238
        __parser1.AddParsedSubObject(__ctrl113)
        Dim __ctrl114 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl114 = Me.__BuildControlTRServiceCustomPort17
        __parser1.AddParsedSubObject(__ctrl114)
        Dim __ctrl115 As Global.System.Web.UI.LiteralControl
        __ctrl115 = Me.__BuildControl__control248
        __parser1.AddParsedSubObject(__ctrl115)
        Dim __ctrl116 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl116 = Me.__BuildControlTRServiceCustomPort18
        __parser1.AddParsedSubObject(__ctrl116)
        Dim __ctrl117 As Global.System.Web.UI.LiteralControl
        __ctrl117 = Me.__BuildControl__control258
        __parser1.AddParsedSubObject(__ctrl117)
        Dim __ctrl118 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl118 = Me.__BuildControlTRServiceCustomPort19
        __parser1.AddParsedSubObject(__ctrl118)
        Dim __ctrl119 As Global.System.Web.UI.LiteralControl
        __ctrl119 = Me.__BuildControl__control268
        __parser1.AddParsedSubObject(__ctrl119)
        Dim __ctrl120 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl120 = Me.__BuildControlTRServiceCustomPort20
        __parser1.AddParsedSubObject(__ctrl120)
        Dim __ctrl121 As Global.System.Web.UI.LiteralControl
        __ctrl121 = Me.__BuildControl__control278
        __parser1.AddParsedSubObject(__ctrl121)
        Dim __ctrl122 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl122 = Me.__BuildControlTRServiceCustomPort21
        __parser1.AddParsedSubObject(__ctrl122)
        Dim __ctrl123 As Global.System.Web.UI.LiteralControl
        __ctrl123 = Me.__BuildControl__control288
        __parser1.AddParsedSubObject(__ctrl123)
        Dim __ctrl124 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl124 = Me.__BuildControlTRServiceCustomPort22
        __parser1.AddParsedSubObject(__ctrl124)
        Dim __ctrl125 As Global.System.Web.UI.LiteralControl
        __ctrl125 = Me.__BuildControl__control298
        __parser1.AddParsedSubObject(__ctrl125)
        Dim __ctrl126 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl126 = Me.__BuildControlTRServiceCustomPort23
        __parser1.AddParsedSubObject(__ctrl126)
        Dim __ctrl127 As Global.System.Web.UI.LiteralControl
        __ctrl127 = Me.__BuildControl__control308
        __parser1.AddParsedSubObject(__ctrl127)
        Dim __ctrl128 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl128 = Me.__BuildControlTRServiceCustomPort24
        __parser1.AddParsedSubObject(__ctrl128)
        Dim __ctrl129 As Global.System.Web.UI.LiteralControl
        __ctrl129 = Me.__BuildControl__control318
        __parser1.AddParsedSubObject(__ctrl129)
        Dim __ctrl130 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl130 = Me.__BuildControlTRServiceCustomPort25
        __parser1.AddParsedSubObject(__ctrl130)
        Dim __ctrl131 As Global.System.Web.UI.LiteralControl
        __ctrl131 = Me.__BuildControl__control328
        __parser1.AddParsedSubObject(__ctrl131)
        Dim __ctrl132 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl132 = Me.__BuildControlTRServiceCustomPort26
        __parser1.AddParsedSubObject(__ctrl132)
        Dim __ctrl133 As Global.System.Web.UI.LiteralControl
        __ctrl133 = Me.__BuildControl__control338
        __parser1.AddParsedSubObject(__ctrl133)
        Dim __ctrl134 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl134 = Me.__BuildControlTRServiceCustomPort27
        __parser1.AddParsedSubObject(__ctrl134)
        Dim __ctrl135 As Global.System.Web.UI.LiteralControl
        __ctrl135 = Me.__BuildControl__control348
        __parser1.AddParsedSubObject(__ctrl135)
        Dim __ctrl136 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl136 = Me.__BuildControlTRServiceCustomPort28
        __parser1.AddParsedSubObject(__ctrl136)
        Dim __ctrl137 As Global.System.Web.UI.LiteralControl
        __ctrl137 = Me.__BuildControl__control358
        __parser1.AddParsedSubObject(__ctrl137)
        Dim __ctrl138 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl138 = Me.__BuildControlTRServiceCustomPort29
        __parser1.AddParsedSubObject(__ctrl138)
        Dim __ctrl139 As Global.System.Web.UI.LiteralControl
        __ctrl139 = Me.__BuildControl__control368
        __parser1.AddParsedSubObject(__ctrl139)
        Dim __ctrl140 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl140 = Me.__BuildControlTRServiceCustomPort30
        __parser1.AddParsedSubObject(__ctrl140)
        Dim __ctrl141 As Global.System.Web.UI.LiteralControl
        __ctrl141 = Me.__BuildControl__control378
        __parser1.AddParsedSubObject(__ctrl141)
        Dim __ctrl142 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl142 = Me.__BuildControlTRServiceCustomPort31
        __parser1.AddParsedSubObject(__ctrl142)
        Dim __ctrl143 As Global.System.Web.UI.LiteralControl
        __ctrl143 = Me.__BuildControl__control388
        __parser1.AddParsedSubObject(__ctrl143)
        Dim __ctrl144 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl144 = Me.__BuildControlTRServiceCustomPort32
        __parser1.AddParsedSubObject(__ctrl144)
        Dim __ctrl145 As Global.System.Web.UI.LiteralControl
        __ctrl145 = Me.__BuildControl__control398
        __parser1.AddParsedSubObject(__ctrl145)
        Dim __ctrl146 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl146 = Me.__BuildControlTRServiceCustomPort33
        __parser1.AddParsedSubObject(__ctrl146)
        Dim __ctrl147 As Global.System.Web.UI.LiteralControl
        __ctrl147 = Me.__BuildControl__control408
        __parser1.AddParsedSubObject(__ctrl147)
        Dim __ctrl148 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl148 = Me.__BuildControlTRServiceCustomPort34
        __parser1.AddParsedSubObject(__ctrl148)
        Dim __ctrl149 As Global.System.Web.UI.LiteralControl
        __ctrl149 = Me.__BuildControl__control418
        __parser1.AddParsedSubObject(__ctrl149)
        Dim __ctrl150 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl150 = Me.__BuildControlTRServiceCustomPort35
        __parser1.AddParsedSubObject(__ctrl150)
        Dim __ctrl151 As Global.System.Web.UI.LiteralControl
        __ctrl151 = Me.__BuildControl__control428
        __parser1.AddParsedSubObject(__ctrl151)
        Dim __ctrl152 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl152 = Me.__BuildControlTRServiceCustomPort36
        __parser1.AddParsedSubObject(__ctrl152)
        Dim __ctrl153 As Global.System.Web.UI.LiteralControl
        __ctrl153 = Me.__BuildControl__control438
        __parser1.AddParsedSubObject(__ctrl153)
        Dim __ctrl154 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl154 = Me.__BuildControlTRServiceCustomPort37
        __parser1.AddParsedSubObject(__ctrl154)
        Dim __ctrl155 As Global.System.Web.UI.LiteralControl
        __ctrl155 = Me.__BuildControl__control448
        __parser1.AddParsedSubObject(__ctrl155)
        Dim __ctrl156 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl156 = Me.__BuildControlTRServiceCustomPort38
        __parser1.AddParsedSubObject(__ctrl156)
        Dim __ctrl157 As Global.System.Web.UI.LiteralControl
        __ctrl157 = Me.__BuildControl__control458
        __parser1.AddParsedSubObject(__ctrl157)
        Dim __ctrl158 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl158 = Me.__BuildControlTRServiceCustomPort39
        __parser1.AddParsedSubObject(__ctrl158)
        Dim __ctrl159 As Global.System.Web.UI.LiteralControl
        __ctrl159 = Me.__BuildControl__control468
        __parser1.AddParsedSubObject(__ctrl159)
        Dim __ctrl160 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl160 = Me.__BuildControlTRServiceCustomPort40
        __parser1.AddParsedSubObject(__ctrl160)
        Dim __ctrl161 As Global.System.Web.UI.LiteralControl
        __ctrl161 = Me.__BuildControl__control478
        __parser1.AddParsedSubObject(__ctrl161)
        Dim __ctrl162 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl162 = Me.__BuildControlTRServiceCustomPort41
        __parser1.AddParsedSubObject(__ctrl162)
        Dim __ctrl163 As Global.System.Web.UI.LiteralControl
        __ctrl163 = Me.__BuildControl__control488
        __parser1.AddParsedSubObject(__ctrl163)
        Dim __ctrl164 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl164 = Me.__BuildControlTRServiceCustomPort42
        __parser1.AddParsedSubObject(__ctrl164)
        Dim __ctrl165 As Global.System.Web.UI.LiteralControl
        __ctrl165 = Me.__BuildControl__control498
        __parser1.AddParsedSubObject(__ctrl165)
        Dim __ctrl166 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl166 = Me.__BuildControlTRServiceCustomPort43
        __parser1.AddParsedSubObject(__ctrl166)
        Dim __ctrl167 As Global.System.Web.UI.LiteralControl
        __ctrl167 = Me.__BuildControl__control508
        __parser1.AddParsedSubObject(__ctrl167)
        Dim __ctrl168 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl168 = Me.__BuildControlTRServiceCustomPort44
        __parser1.AddParsedSubObject(__ctrl168)
        Dim __ctrl169 As Global.System.Web.UI.LiteralControl
        __ctrl169 = Me.__BuildControl__control518
        __parser1.AddParsedSubObject(__ctrl169)
        Dim __ctrl170 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl170 = Me.__BuildControlTRServiceCustomPort45
        __parser1.AddParsedSubObject(__ctrl170)
        Dim __ctrl171 As Global.System.Web.UI.LiteralControl
        __ctrl171 = Me.__BuildControl__control528
        __parser1.AddParsedSubObject(__ctrl171)
        Dim __ctrl172 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl172 = Me.__BuildControlTRServiceCustomPort46
        __parser1.AddParsedSubObject(__ctrl172)
        Dim __ctrl173 As Global.System.Web.UI.LiteralControl
        __ctrl173 = Me.__BuildControl__control538
        __parser1.AddParsedSubObject(__ctrl173)
        Dim __ctrl174 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl174 = Me.__BuildControlTRServiceCustomPort47
        __parser1.AddParsedSubObject(__ctrl174)
        Dim __ctrl175 As Global.System.Web.UI.LiteralControl
        __ctrl175 = Me.__BuildControl__control548
        __parser1.AddParsedSubObject(__ctrl175)
        Dim __ctrl176 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl176 = Me.__BuildControlTRServiceCustomPort48
        __parser1.AddParsedSubObject(__ctrl176)
        Dim __ctrl177 As Global.System.Web.UI.LiteralControl
        __ctrl177 = Me.__BuildControl__control558
        __parser1.AddParsedSubObject(__ctrl177)
        Dim __ctrl178 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl178 = Me.__BuildControlTRServiceCustomPort49
        __parser1.AddParsedSubObject(__ctrl178)
        Dim __ctrl179 As Global.System.Web.UI.LiteralControl
        __ctrl179 = Me.__BuildControl__control568
        __parser1.AddParsedSubObject(__ctrl179)
        Dim __ctrl180 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl180 = Me.__BuildControlTRServiceCustomPort50
        __parser1.AddParsedSubObject(__ctrl180)
        Dim __ctrl181 As Global.System.Web.UI.LiteralControl
        __ctrl181 = Me.__BuildControl__control578
        __parser1.AddParsedSubObject(__ctrl181)
        Dim __ctrl182 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl182 = Me.__BuildControlLabelGameKey
        __parser1.AddParsedSubObject(__ctrl182)
        Dim __ctrl183 As Global.System.Web.UI.LiteralControl
        __ctrl183 = Me.__BuildControl__control579
        __parser1.AddParsedSubObject(__ctrl183)
        Dim __ctrl184 As Global.SolneZa.SDK.Web.UI.DropDownList
        __ctrl184 = Me.__BuildControlDropDownListGameKey
        __parser1.AddParsedSubObject(__ctrl184)
        Dim __ctrl185 As Global.System.Web.UI.LiteralControl
        __ctrl185 = Me.__BuildControl__control580
        __parser1.AddParsedSubObject(__ctrl185)
        Dim __ctrl186 As Global.SolneZa.SDK.Web.UI.HyperLink
        __ctrl186 = Me.__BuildControlHyperLinkGameKey
        __parser1.AddParsedSubObject(__ctrl186)
        Dim __ctrl187 As Global.System.Web.UI.LiteralControl
        __ctrl187 = Me.__BuildControl__control581
        __parser1.AddParsedSubObject(__ctrl187)
        Dim __ctrl188 As Global.SolneZa.SDK.Web.UI.LinkButton
        __ctrl188 = Me.__BuildControlLinkButtonChangeGameKey
        __parser1.AddParsedSubObject(__ctrl188)
        Dim __ctrl189 As Global.System.Web.UI.LiteralControl
        __ctrl189 = Me.__BuildControl__control582
        __parser1.AddParsedSubObject(__ctrl189)
        Dim __ctrl190 As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl190 = Me.__BuildControlCheckBoxOverrideCommandLine
        __parser1.AddParsedSubObject(__ctrl190)
        Dim __ctrl191 As Global.System.Web.UI.LiteralControl
        __ctrl191 = Me.__BuildControl__control583
        __parser1.AddParsedSubObject(__ctrl191)
        Dim __ctrl192 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl192 = Me.__BuildControlLabelOverrideCommandLine
        __parser1.AddParsedSubObject(__ctrl192)
        Dim __ctrl193 As Global.System.Web.UI.LiteralControl
        __ctrl193 = Me.__BuildControl__control584
        __parser1.AddParsedSubObject(__ctrl193)
        Dim __ctrl194 As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl194 = Me.__BuildControlTextBoxOverrideCommandLine
        __parser1.AddParsedSubObject(__ctrl194)
        Dim __ctrl195 As Global.System.Web.UI.LiteralControl
        __ctrl195 = Me.__BuildControl__control585
        __parser1.AddParsedSubObject(__ctrl195)
        Dim __ctrl196 As Global.SolneZa.SDK.Web.UI.LinkButton
        __ctrl196 = Me.__BuildControlLinkButtonPreviewCommandLine
        __parser1.AddParsedSubObject(__ctrl196)
        Dim __ctrl197 As Global.System.Web.UI.LiteralControl
        __ctrl197 = Me.__BuildControl__control586
        __parser1.AddParsedSubObject(__ctrl197)
        Dim __ctrl198 As Global.SolneZa.SDK.Web.UI.PlaceHolder
        __ctrl198 = Me.__BuildControlPlaceHolderTemp
        __parser1.AddParsedSubObject(__ctrl198)
        Dim __ctrl199 As Global.System.Web.UI.LiteralControl
        __ctrl199 = Me.__BuildControl__control592
        __parser1.AddParsedSubObject(__ctrl199)
        Dim __ctrl200 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl200 = Me.__BuildControlLabelBillingId
        __parser1.AddParsedSubObject(__ctrl200)
        Dim __ctrl201 As Global.System.Web.UI.LiteralControl
        __ctrl201 = Me.__BuildControl__control593
        __parser1.AddParsedSubObject(__ctrl201)
        Dim __ctrl202 As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl202 = Me.__BuildControlTextBoxBillingId
        __parser1.AddParsedSubObject(__ctrl202)
        Dim __ctrl203 As Global.System.Web.UI.LiteralControl
        __ctrl203 = Me.__BuildControl__control594
        __parser1.AddParsedSubObject(__ctrl203)
        Dim __ctrl204 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl204 = Me.__BuildControlLabelBillingStatus
        __parser1.AddParsedSubObject(__ctrl204)
        Dim __ctrl205 As Global.System.Web.UI.LiteralControl
        __ctrl205 = Me.__BuildControl__control595
        __parser1.AddParsedSubObject(__ctrl205)
        Dim __ctrl206 As Global.SolneZa.SDK.Web.UI.DropDownList
        __ctrl206 = Me.__BuildControlDropDownListBillingStatus
        __parser1.AddParsedSubObject(__ctrl206)
        Dim __ctrl207 As Global.System.Web.UI.LiteralControl
        __ctrl207 = Me.__BuildControl__control596
        __parser1.AddParsedSubObject(__ctrl207)
        Dim __ctrl208 As interface_base_usercontrols_recordinformation_ascx
        __ctrl208 = Me.__BuildControlRecordInformation2
        __parser1.AddParsedSubObject(__ctrl208)
        Dim __ctrl209 As Global.System.Web.UI.LiteralControl
        __ctrl209 = Me.__BuildControl__control597
        __parser1.AddParsedSubObject(__ctrl209)
        Me.__PageInspector_SetTraceData(New Object() {Panel1, Nothing, 5994, 70496, False})
        __ctrl = Panel1
        Return __ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control598 method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control598() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.NewLine & "                " & ControlChars.NewLine & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 76490, 32, True})
        Return __ctrl
    End Function
    
End Class
End Namespace
