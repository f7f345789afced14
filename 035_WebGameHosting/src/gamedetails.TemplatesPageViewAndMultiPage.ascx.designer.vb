Option Strict On
Option Explicit On


Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    '''<summary>
    '''__BuildControlPanelTemplates control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlPanelTemplates() As SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As SolneZa.SDK.Web.UI.Panel
        __ctrl = New SolneZa.SDK.Web.UI.Panel()
        Me.PanelTemplates = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PanelTemplates"
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        
        Dim __ctrl1 As System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control1417()
        __parser.AddParsedSubObject(__ctrl1)
        
        Dim __ctrl34 As SolneZa.SDK.Web.UI.Label
        __ctrl34 = Me.__BuildControlLabelFilesAndDirectoriesTemplate
        __parser.AddParsedSubObject(__ctrl34)
        
        Dim __ctrl14 As System.Web.UI.LiteralControl
        __ctrl14 = Me.__BuildControl__control1418()
        __parser.AddParsedSubObject(__ctrl14)
        
        Dim __ctrl35 As SolneZa.SDK.Web.UI.DropDownList
        __ctrl35 = Me.__BuildControlDropDownListFileAndDirectoriesTemplate
        __parser.AddParsedSubObject(__ctrl35)
        
        Dim __ctrl17 As System.Web.UI.LiteralControl
        __ctrl17 = Me.__BuildControl__control1419()
        __parser.AddParsedSubObject(__ctrl17)
        
        Dim __ctrl36 As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl36 = Me.__BuildControlTRGamePortsTemplate
        __parser.AddParsedSubObject(__ctrl36)
        
        Dim __ctrl21 As System.Web.UI.LiteralControl
        __ctrl21 = Me.__BuildControl__control1427()
        __parser.AddParsedSubObject(__ctrl21)
        
        Dim __ctrl37 As SolneZa.SDK.Web.UI.Label
        __ctrl37 = Me.__BuildControlLabelGeneralSettingsTemplate
        __parser.AddParsedSubObject(__ctrl37)
        
        Dim __ctrl22 As System.Web.UI.LiteralControl
        __ctrl22 = Me.__BuildControl__control1428()
        __parser.AddParsedSubObject(__ctrl22)
        
        Dim __ctrl38 As SolneZa.SDK.Web.UI.DropDownList
        __ctrl38 = Me.__BuildControlDropDownListGeneralSettingsTemplate
        __parser.AddParsedSubObject(__ctrl38)
        
        Dim __ctrl2 As System.Web.UI.LiteralControl
        __ctrl2 = Me.__BuildControl__control1429()
        __parser.AddParsedSubObject(__ctrl2)
        
        Dim __ctrl39 As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl39 = Me.__BuildControlTRGameCommandLineTemplate
        __parser.AddParsedSubObject(__ctrl39)
        
        Dim __ctrl4 As System.Web.UI.LiteralControl
        __ctrl4 = Me.__BuildControl__control1437()
        __parser.AddParsedSubObject(__ctrl4)
        
        Dim __ctrl40 As SolneZa.SDK.Web.UI.Label
        __ctrl40 = Me.__BuildControlLabelSteamTemplate
        __parser.AddParsedSubObject(__ctrl40)
        
        Dim __ctrl5 As System.Web.UI.LiteralControl
        __ctrl5 = Me.__BuildControl__control1438()
        __parser.AddParsedSubObject(__ctrl5)
        
        Dim __ctrl41 As SolneZa.SDK.Web.UI.DropDownList
        __ctrl41 = Me.__BuildControlDropDownListSteamTemplate
        __parser.AddParsedSubObject(__ctrl41)
        
        Dim __ctrl6 As System.Web.UI.LiteralControl
        __ctrl6 = Me.__BuildControl__control1439()
        __parser.AddParsedSubObject(__ctrl6)
        
        Dim __ctrl42 As SolneZa.SDK.Web.UI.Label
        __ctrl42 = Me.__BuildControlLabelPunkbusterTemplate
        __parser.AddParsedSubObject(__ctrl42)
        
        Dim __ctrl7 As System.Web.UI.LiteralControl
        __ctrl7 = Me.__BuildControl__control1440()
        __parser.AddParsedSubObject(__ctrl7)
        
        Dim __ctrl43 As SolneZa.SDK.Web.UI.DropDownList
        __ctrl43 = Me.__BuildControlDropDownListPunkbusterTemplate
        __parser.AddParsedSubObject(__ctrl43)
        
        Dim __ctrl8 As System.Web.UI.LiteralControl
        __ctrl8 = Me.__BuildControl__control1441()
        __parser.AddParsedSubObject(__ctrl8)
        
        Dim __ctrl44 As SolneZa.SDK.Web.UI.Label
        __ctrl44 = Me.__BuildControlLabelFileManager
        __parser.AddParsedSubObject(__ctrl44)
        
        Dim __ctrl9 As System.Web.UI.LiteralControl
        __ctrl9 = Me.__BuildControl__control1442()
        __parser.AddParsedSubObject(__ctrl9)
        
        Dim __ctrl45 As SolneZa.SDK.Web.UI.DropDownList
        __ctrl45 = Me.__BuildControlDropDownListFileManagerTemplate
        __parser.AddParsedSubObject(__ctrl45)
        
        Dim __ctrl10 As System.Web.UI.LiteralControl
        __ctrl10 = Me.__BuildControl__control1443()
        __parser.AddParsedSubObject(__ctrl10)
        
        Dim __ctrl46 As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl46 = Me.__BuildControlTRTextConsoleTemplate
        __parser.AddParsedSubObject(__ctrl46)
        
        Dim __ctrl11 As System.Web.UI.LiteralControl
        __ctrl11 = Me.__BuildControl__control1451()
        __parser.AddParsedSubObject(__ctrl11)
        
        Dim __ctrl47 As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl47 = Me.__BuildControlTRWebConsoleTemplate
        __parser.AddParsedSubObject(__ctrl47)
        
        Dim __ctrl12 As System.Web.UI.LiteralControl
        __ctrl12 = Me.__BuildControl__control1459()
        __parser.AddParsedSubObject(__ctrl12)
        
        Dim __ctrl48 As SolneZa.SDK.Web.UI.Label
        __ctrl48 = Me.__BuildControlLabelFeaturePermissionsTemplate
        __parser.AddParsedSubObject(__ctrl48)
        
        Dim __ctrl23 As System.Web.UI.LiteralControl
        __ctrl23 = Me.__BuildControl__control1460()
        __parser.AddParsedSubObject(__ctrl23)
        
        Dim __ctrl49 As SolneZa.SDK.Web.UI.DropDownList
        __ctrl49 = Me.__BuildControlDropDownListFeaturePermissionsTemplate
        __parser.AddParsedSubObject(__ctrl49)
        
        Dim __ctrl24 As System.Web.UI.LiteralControl
        __ctrl24 = Me.__BuildControl__control1461()
        __parser.AddParsedSubObject(__ctrl24)
        
        Dim __ctrl50 As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl50 = Me.__BuildControlTRIdentityTemplate
        __parser.AddParsedSubObject(__ctrl50)
        
        Dim __ctrl25 As System.Web.UI.LiteralControl
        __ctrl25 = Me.__BuildControl__control1469()
        __parser.AddParsedSubObject(__ctrl25)
        
        Dim __ctrl51 As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl51 = Me.__BuildControlTRFastDownloadTemplate
        __parser.AddParsedSubObject(__ctrl51)
        
        Dim __ctrl26 As System.Web.UI.LiteralControl
        __ctrl26 = Me.__BuildControl__control1477()
        __parser.AddParsedSubObject(__ctrl26)
        
        Dim __ctrl52 As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl52 = Me.__BuildControlTRFileSystemPermissionsTemplate
        __parser.AddParsedSubObject(__ctrl52)
        
        Dim __ctrl27 As System.Web.UI.LiteralControl
        __ctrl27 = Me.__BuildControl__control1485()
        __parser.AddParsedSubObject(__ctrl27)
        
        Dim __ctrl53 As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl53 = Me.__BuildControlTRQueryMonitoring
        __parser.AddParsedSubObject(__ctrl53)
        
        Dim __ctrl28 As System.Web.UI.LiteralControl
        __ctrl28 = Me.__BuildControl__control1493()
        __parser.AddParsedSubObject(__ctrl28)
        
        Dim __ctrl54 As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl54 = Me.__BuildControlTRCustomVariablesConfigFilesTemplate
        __parser.AddParsedSubObject(__ctrl54)
        
        Dim __ctrl29 As System.Web.UI.LiteralControl
        __ctrl29 = Me.__BuildControl__control1501()
        __parser.AddParsedSubObject(__ctrl29)
        
        Dim __ctrl55 As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl55 = Me.__BuildControlTRScriptsTemplate
        __parser.AddParsedSubObject(__ctrl55)
        
        Dim __ctrl30 As System.Web.UI.LiteralControl
        __ctrl30 = Me.__BuildControl__control1509()
        __parser.AddParsedSubObject(__ctrl30)
        
        Dim __ctrl56 As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl56 = Me.__BuildControlTRModsTemplate
        __parser.AddParsedSubObject(__ctrl56)
        
        Dim __ctrl31 As System.Web.UI.LiteralControl
        __ctrl31 = Me.__BuildControl__control1517()
        __parser.AddParsedSubObject(__ctrl31)
        
        Dim __ctrl57 As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl57 = Me.__BuildControlTRMapPacksTemplate
        __parser.AddParsedSubObject(__ctrl57)
        
        Dim __ctrl32 As System.Web.UI.LiteralControl
        __ctrl32 = Me.__BuildControl__control1525()
        __parser.AddParsedSubObject(__ctrl32)
        
        Dim __ctrl58 As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl58 = Me.__BuildControlTRUpdatesTemplate
        __parser.AddParsedSubObject(__ctrl58)
        
        Dim __ctrl33 As System.Web.UI.LiteralControl
        __ctrl33 = Me.__BuildControl__control1533()
        __parser.AddParsedSubObject(__ctrl33)
        
        Dim __ctrl59 As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl59 = Me.__BuildControlTRKeysTemplate
        __parser.AddParsedSubObject(__ctrl59)
        
        Dim __ctrl3 As System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control1541()
        __parser.AddParsedSubObject(__ctrl3)
        
        Dim __ctrl60 As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl60 = Me.__BuildControlTRMailTemplate
        __parser.AddParsedSubObject(__ctrl60)
        
        Dim __ctrl13 As System.Web.UI.LiteralControl
        __ctrl13 = Me.__BuildControl__control1549()
        __parser.AddParsedSubObject(__ctrl13)
        
        Dim __ctrl61 As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl61 = Me.__BuildControlTRBukGet
        __parser.AddParsedSubObject(__ctrl61)
        
        Dim __ctrl15 As System.Web.UI.LiteralControl
        __ctrl15 = Me.__BuildControl__control1557()
        __parser.AddParsedSubObject(__ctrl15)
        
        Dim __ctrl62 As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl62 = Me.__BuildControlTRGameTrackerDotCom
        __parser.AddParsedSubObject(__ctrl62)
        
        Dim __ctrl16 As System.Web.UI.LiteralControl
        __ctrl16 = Me.__BuildControl__control1563()
        __parser.AddParsedSubObject(__ctrl16)
        
        Dim __ctrl63 As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl63 = Me.__BuildControlTRLinksTemplate
        __parser.AddParsedSubObject(__ctrl63)
        
        Dim __ctrl18 As System.Web.UI.LiteralControl
        __ctrl18 = Me.__BuildControl__control1569()
        __parser.AddParsedSubObject(__ctrl18)
        
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 238325, 15824, false)
        __BuildControlPanelTemplates = __ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control1570 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1570() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 254149, 14, true)
        __BuildControl__control1570 = __ctrl
    End Function
    
    '''<summary>
    '''__BuildControlPageViewTemplates control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlPageViewTemplates() As Telerik.Web.UI.RadPageView
        Dim __ctrl As Telerik.Web.UI.RadPageView
        __ctrl = New Telerik.Web.UI.RadPageView()
        Me.PageViewTemplates = __ctrl
        __ctrl.SkinID = "RadPageView"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PageViewTemplates"
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        
        Dim __ctrl1 As System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control1416()
        __parser.AddParsedSubObject(__ctrl1)
        
        Dim __ctrl2 As SolneZa.SDK.Web.UI.Panel
        __ctrl2 = Me.__BuildControlPanelTemplates
        __parser.AddParsedSubObject(__ctrl2)
        
        Dim __ctrl16 As System.Web.UI.LiteralControl
        __ctrl16 = Me.__BuildControl__control1570()
        __parser.AddParsedSubObject(__ctrl16)
        
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 238227, 15958, false)
        __BuildControlPageViewTemplates = __ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control1571 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1571() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 254185, 10, true)
        __BuildControl__control1571 = __ctrl
    End Function
    
    '''<summary>
    '''__BuildControlRadMultiPageGameDetails control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRadMultiPageGameDetails() As Telerik.Web.UI.RadMultiPage
        Dim __ctrl As Telerik.Web.UI.RadMultiPage
        __ctrl = New Telerik.Web.UI.RadMultiPage()
        Me.RadMultiPageGameDetails = __ctrl
        __ctrl.SkinID = "RadMultiPage"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadMultiPageGameDetails"
        __ctrl.SelectedIndex = 1
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        
        Dim __ctrl1 As System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control7()
        __parser.AddParsedSubObject(__ctrl1)
        
        Dim __ctrl19 As Telerik.Web.UI.RadPageView
        __ctrl19 = Me.__BuildControlPageViewServiceInformation
        __parser.AddParsedSubObject(__ctrl19)
        
        Dim __ctrl9 As System.Web.UI.LiteralControl
        __ctrl9 = Me.__BuildControl__control599()
        __parser.AddParsedSubObject(__ctrl9)
        
        Dim __ctrl20 As Telerik.Web.UI.RadPageView
        __ctrl20 = Me.__BuildControlPageViewGameInformation
        __parser.AddParsedSubObject(__ctrl20)
        
        Dim __ctrl10 As System.Web.UI.LiteralControl
        __ctrl10 = Me.__BuildControl__control676()
        __parser.AddParsedSubObject(__ctrl10)
        
        Dim __ctrl21 As Telerik.Web.UI.RadPageView
        __ctrl21 = Me.__BuildControlPageViewFilesAndDirectories
        __parser.AddParsedSubObject(__ctrl21)
        
        Dim __ctrl11 As System.Web.UI.LiteralControl
        __ctrl11 = Me.__BuildControl__control742()
        __parser.AddParsedSubObject(__ctrl11)
        
        Dim __ctrl22 As Telerik.Web.UI.RadPageView
        __ctrl22 = Me.__BuildControlPageViewGamePorts
        __parser.AddParsedSubObject(__ctrl22)
        
        Dim __ctrl2 As System.Web.UI.LiteralControl
        __ctrl2 = Me.__BuildControl__control1222()
        __parser.AddParsedSubObject(__ctrl2)
        
        Dim __ctrl23 As Telerik.Web.UI.RadPageView
        __ctrl23 = Me.__BuildControlPageViewGeneralSettings
        __parser.AddParsedSubObject(__ctrl23)
        
        Dim __ctrl3 As System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control1246()
        __parser.AddParsedSubObject(__ctrl3)
        
        Dim __ctrl24 As Telerik.Web.UI.RadPageView
        __ctrl24 = Me.__BuildControlPageViewCmdLines
        __parser.AddParsedSubObject(__ctrl24)
        
        Dim __ctrl4 As System.Web.UI.LiteralControl
        __ctrl4 = Me.__BuildControl__control1262()
        __parser.AddParsedSubObject(__ctrl4)
        
        Dim __ctrl25 As Telerik.Web.UI.RadPageView
        __ctrl25 = Me.__BuildControlPageViewSteamSettings
        __parser.AddParsedSubObject(__ctrl25)
        
        Dim __ctrl5 As System.Web.UI.LiteralControl
        __ctrl5 = Me.__BuildControl__control1306()
        __parser.AddParsedSubObject(__ctrl5)
        
        Dim __ctrl26 As Telerik.Web.UI.RadPageView
        __ctrl26 = Me.__BuildControlPageViewPunkbusterSettings
        __parser.AddParsedSubObject(__ctrl26)
        
        Dim __ctrl6 As System.Web.UI.LiteralControl
        __ctrl6 = Me.__BuildControl__control1314()
        __parser.AddParsedSubObject(__ctrl6)
        
        Dim __ctrl27 As Telerik.Web.UI.RadPageView
        __ctrl27 = Me.__BuildControlPageViewFileManager
        __parser.AddParsedSubObject(__ctrl27)
        
        Dim __ctrl7 As System.Web.UI.LiteralControl
        __ctrl7 = Me.__BuildControl__control1317()
        __parser.AddParsedSubObject(__ctrl7)
        
        Dim __ctrl28 As Telerik.Web.UI.RadPageView
        __ctrl28 = Me.__BuildControlPageViewFeaturePermissions
        __parser.AddParsedSubObject(__ctrl28)
        
        Dim __ctrl8 As System.Web.UI.LiteralControl
        __ctrl8 = Me.__BuildControl__control1320()
        __parser.AddParsedSubObject(__ctrl8)
        
        Dim __ctrl29 As Telerik.Web.UI.RadPageView
        __ctrl29 = Me.__BuildControlPageViewIdentity
        __parser.AddParsedSubObject(__ctrl29)
        
        Dim __ctrl12 As System.Web.UI.LiteralControl
        __ctrl12 = Me.__BuildControl__control1332()
        __parser.AddParsedSubObject(__ctrl12)
        
        Dim __ctrl30 As Telerik.Web.UI.RadPageView
        __ctrl30 = Me.__BuildControlPageViewTextConsole
        __parser.AddParsedSubObject(__ctrl30)
        
        Dim __ctrl13 As System.Web.UI.LiteralControl
        __ctrl13 = Me.__BuildControl__control1340()
        __parser.AddParsedSubObject(__ctrl13)
        
        Dim __ctrl31 As Telerik.Web.UI.RadPageView
        __ctrl31 = Me.__BuildControlPageViewWebConsole
        __parser.AddParsedSubObject(__ctrl31)
        
        Dim __ctrl14 As System.Web.UI.LiteralControl
        __ctrl14 = Me.__BuildControl__control1370()
        __parser.AddParsedSubObject(__ctrl14)
        
        Dim __ctrl32 As Telerik.Web.UI.RadPageView
        __ctrl32 = Me.__BuildControlPageViewMailTemplates
        __parser.AddParsedSubObject(__ctrl32)
        
        Dim __ctrl15 As System.Web.UI.LiteralControl
        __ctrl15 = Me.__BuildControl__control1380()
        __parser.AddParsedSubObject(__ctrl15)
        
        Dim __ctrl33 As Telerik.Web.UI.RadPageView
        __ctrl33 = Me.__BuildControlPageViewFastDownload
        __parser.AddParsedSubObject(__ctrl33)
        
        Dim __ctrl17 As System.Web.UI.LiteralControl
        __ctrl17 = Me.__BuildControl__control1415()
        __parser.AddParsedSubObject(__ctrl17)
        
        Dim __ctrl34 As Telerik.Web.UI.RadPageView
        __ctrl34 = Me.__BuildControlPageViewTemplates
        __parser.AddParsedSubObject(__ctrl34)
        
        Dim __ctrl18 As System.Web.UI.LiteralControl
        __ctrl18 = Me.__BuildControl__control1571()
        __parser.AddParsedSubObject(__ctrl18)
        
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5757, 248461, false)
        __BuildControlRadMultiPageGameDetails = __ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control1572 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1572() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 254218, 2, true)
        __BuildControl__control1572 = __ctrl
    End Function
    
    '''<summary>
    '''__BuildControlPanelContainer control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As SolneZa.SDK.Web.UI.Panel
        __ctrl = New SolneZa.SDK.Web.UI.Panel()
        Me.PanelContainer = __ctrl
        __ctrl.SkinID = "Panel"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PanelContainer"
        __ctrl.IsHeaderContainer = true
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        
        Dim __ctrl1 As System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control3()
        __parser.AddParsedSubObject(__ctrl1)
        
        Dim __ctrl2 As Telerik.Web.UI.RadTabStrip
        __ctrl2 = Me.__BuildControlRadTabStripGameDetails
        __parser.AddParsedSubObject(__ctrl2)
        
        Dim __ctrl15 As System.Web.UI.LiteralControl
        __ctrl15 = Me.__BuildControl__control5()
        __parser.AddParsedSubObject(__ctrl15)
        
        Dim __ctrl3 As interface_base_usercontrols_tabtoolbar_ascx
        __ctrl3 = Me.__BuildControlTabToolBar1
        __parser.AddParsedSubObject(__ctrl3)
        
        Dim __ctrl16 As System.Web.UI.LiteralControl
        __ctrl16 = Me.__BuildControl__control6()
        __parser.AddParsedSubObject(__ctrl16)
        
        Dim __ctrl4 As Telerik.Web.UI.RadMultiPage
        __ctrl4 = Me.__BuildControlRadMultiPageGameDetails
        __parser.AddParsedSubObject(__ctrl4)
        
        Dim __ctrl17 As System.Web.UI.LiteralControl
        __ctrl17 = Me.__BuildControl__control1572()
        __parser.AddParsedSubObject(__ctrl17)
        
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 2391, 251848, false)
        __BuildControlPanelContainer = __ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control1573 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1573() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 254239, 2, true)
        __BuildControl__control1573 = __ctrl
    End Function
    
    '''<summary>
    '''__BuildControlRadScriptBlock2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRadScriptBlock2() As Telerik.Web.UI.RadScriptBlock
        Dim __ctrl As Telerik.Web.UI.RadScriptBlock
        __ctrl = New Telerik.Web.UI.RadScriptBlock()
        Me.RadScriptBlock2 = __ctrl
        __ctrl.ID = "RadScriptBlock2"
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderRadScriptBlock2))
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 254241, 850, false)
        __BuildControlRadScriptBlock2 = __ctrl
    End Function
    
End Class
End Namespace
