Namespace ASP

    ''' <summary>
    ''' Builder methods of interface_gamehosting_usercontrols_serverdetails_ascx that its other parts call and that the source lacks:
    ''' each builds its control with its ID (and the caption where the markup gives one); literal
    ''' pieces are line breaks; the containers hold the pieces that nothing else places.
    ''' </summary>
    Partial Public Class interface_gamehosting_usercontrols_serverdetails_ascx
        Inherits Global.Web.GameHosting.ServerDetails

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelFastDownloadSavePath() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelFastDownloadSavePath = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelFastDownloadSavePath"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelGameHosting() As Global.SolneZa.SDK.Web.UI.Panel
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Panel = New Global.SolneZa.SDK.Web.UI.Panel()
            Me.PanelGameHosting = ctrl
            ctrl.SkinID = "Panel"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PanelGameHosting"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control2())
            parser.AddParsedSubObject(Me.__BuildControlCheckBoxGameHostingEnabled())
            parser.AddParsedSubObject(Me.__BuildControl__control3())
            parser.AddParsedSubObject(Me.__BuildControlCheckBoxGameMonitorEnabled())
            parser.AddParsedSubObject(Me.__BuildControl__control4())
            parser.AddParsedSubObject(Me.__BuildControlCheckBoxKeepSteamFilesUpdated())
            parser.AddParsedSubObject(Me.__BuildControl__control5())
            parser.AddParsedSubObject(Me.__BuildControlCheckBoxDisableNewServices())
            parser.AddParsedSubObject(Me.__BuildControl__control6())
            parser.AddParsedSubObject(Me.__BuildControlLabelGameFilesPath())
            parser.AddParsedSubObject(Me.__BuildControl__control7())
            parser.AddParsedSubObject(Me.__BuildControlTextBoxGameFilesPath())
            parser.AddParsedSubObject(Me.__BuildControl__control8())
            parser.AddParsedSubObject(Me.__BuildControlLabelUserFilesPath())
            parser.AddParsedSubObject(Me.__BuildControl__control9())
            parser.AddParsedSubObject(Me.__BuildControlTextBoxUserFilesPath())
            parser.AddParsedSubObject(Me.__BuildControl__control10())
            parser.AddParsedSubObject(Me.__BuildControlLabelFolderTemplate())
            parser.AddParsedSubObject(Me.__BuildControl__control11())
            parser.AddParsedSubObject(Me.__BuildControlTextBoxFolderTemplate())
            parser.AddParsedSubObject(Me.__BuildControl__control12())
            parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidatorTemplate())
            parser.AddParsedSubObject(Me.__BuildControl__control13())
            parser.AddParsedSubObject(Me.__BuildControlCheckBoxEnableSharing())
            parser.AddParsedSubObject(Me.__BuildControl__control14())
            parser.AddParsedSubObject(Me.__BuildControl__control16())
            parser.AddParsedSubObject(Me.__BuildControl__control20())
            parser.AddParsedSubObject(Me.__BuildControlDropDownListShareMethod())
            parser.AddParsedSubObject(Me.__BuildControl__control21())
            parser.AddParsedSubObject(Me.__BuildControlTRFastDownloadSavePath())
            parser.AddParsedSubObject(Me.__BuildControl__control54())
            parser.AddParsedSubObject(Me.__BuildControlTRFastDownloadFolderTemplate())
            parser.AddParsedSubObject(Me.__BuildControl__control62())
            parser.AddParsedSubObject(Me.__BuildControlTRFastDownloadUrl())
            parser.AddParsedSubObject(Me.__BuildControl__control70())
            parser.AddParsedSubObject(Me.__BuildControl__control71())
            parser.AddParsedSubObject(Me.__BuildControlCheckBoxEnableTSDNS())
            parser.AddParsedSubObject(Me.__BuildControl__control72())
            parser.AddParsedSubObject(Me.__BuildControl__control74())
            parser.AddParsedSubObject(Me.__BuildControl__control78())
            parser.AddParsedSubObject(Me.__BuildControlTextBoxTSDNSExe())
            Dim servers As New interface_base_usercontrols_objectselection_servers_ascx()
            Me.ServersFastDownload = servers
            servers.InitializeAsUserControl(Me.Page)
            servers.ID = "ServersFastDownload"
            parser.AddParsedSubObject(servers)
            ' Controls that the script block reads and whose builders the source lacks.
            Me.CheckBoxEnableFastDownload = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxEnableFastDownload"}
            parser.AddParsedSubObject(Me.CheckBoxEnableFastDownload)
            Me.CheckBoxSeparateVoiceServices = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxSeparateVoiceServices"}
            parser.AddParsedSubObject(Me.CheckBoxSeparateVoiceServices)
            Me.CheckBoxSeparateVoiceSlots = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxSeparateVoiceSlots"}
            parser.AddParsedSubObject(Me.CheckBoxSeparateVoiceSlots)
            Me.TRFastDownloadSource = New System.Web.UI.HtmlControls.HtmlTableRow() With {.ID = "TRFastDownloadSource"}
            parser.AddParsedSubObject(Me.TRFastDownloadSource)
            Me.TRKeepCopy = New System.Web.UI.HtmlControls.HtmlTableRow() With {.ID = "TRKeepCopy"}
            parser.AddParsedSubObject(Me.TRKeepCopy)
            Me.TRSeparateVoiceServices = New System.Web.UI.HtmlControls.HtmlTableRow() With {.ID = "TRSeparateVoiceServices"}
            parser.AddParsedSubObject(Me.TRSeparateVoiceServices)
            Me.TRSeparateVoiceSlots = New System.Web.UI.HtmlControls.HtmlTableRow() With {.ID = "TRSeparateVoiceSlots"}
            parser.AddParsedSubObject(Me.TRSeparateVoiceSlots)
            Me.TRShareMethod = New System.Web.UI.HtmlControls.HtmlTableRow() With {.ID = "TRShareMethod"}
            parser.AddParsedSubObject(Me.TRShareMethod)
            Me.TRShareSource = New System.Web.UI.HtmlControls.HtmlTableRow() With {.ID = "TRShareSource"}
            parser.AddParsedSubObject(Me.TRShareSource)
            Me.TRTSDNSDomains = New System.Web.UI.HtmlControls.HtmlTableRow() With {.ID = "TRTSDNSDomains"}
            parser.AddParsedSubObject(Me.TRTSDNSDomains)
            Me.TRTSDNSExe = New System.Web.UI.HtmlControls.HtmlTableRow() With {.ID = "TRTSDNSExe"}
            parser.AddParsedSubObject(Me.TRTSDNSExe)
            Me.TRTSDNSIni = New System.Web.UI.HtmlControls.HtmlTableRow() With {.ID = "TRTSDNSIni"}
            parser.AddParsedSubObject(Me.TRTSDNSIni)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadScriptBlock1() As Global.Telerik.Web.UI.RadScriptBlock
            Dim ctrl As Global.Telerik.Web.UI.RadScriptBlock = New Global.Telerik.Web.UI.RadScriptBlock()
            Me.RadScriptBlock1 = ctrl
            ctrl.ID = "RadScriptBlock1"
            ctrl.SetRenderMethodDelegate(AddressOf Me.__RenderRadScriptBlock1)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control134() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function
    End Class
End Namespace
