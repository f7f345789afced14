Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_serviceinformation_ascx
    Inherits Global.Web.GameHosting.ServiceInformation

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control118() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 17806
        traceData(3) = 26
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control121() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                                ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 17946
        traceData(3) = 34
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCurrentFastDownload() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelCurrentFastDownload = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCurrentFastDownload"
        label.EnableViewState = False
        label.Text = "Fast Downloads:"
        Dim traceData(4) As Object
        traceData(0) = label
        traceData(1) = Nothing
        traceData(2) = 17980
        traceData(3) = 181
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = label
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control122() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 18161
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control120() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As LiteralControl = __BuildControl__control121()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        label = __BuildControlLabelCurrentFastDownload()
        parser.AddParsedSubObject(label)
        trailingLiteral = __BuildControl__control122()
        parser.AddParsedSubObject(trailingLiteral)
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 17924
        traceData(3) = 272
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control124() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                                <div class=""Meter"">")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 18249
        traceData(3) = 53
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlMeterFastDownloadBar() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim div As HtmlGenericControl = New HtmlGenericControl("div")
        MeterFastDownloadBar = div
        CType(div, IAttributeAccessor).SetAttribute("class", "Bar")
        div.ID = "MeterFastDownloadBar"
        Dim traceData(4) As Object
        traceData(0) = div
        traceData(1) = Nothing
        traceData(2) = 18302
        traceData(3) = 64
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = div
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlMeterFastDownloadText() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim div As HtmlGenericControl = New HtmlGenericControl("div")
        MeterFastDownloadText = div
        CType(div, IAttributeAccessor).SetAttribute("class", "Text")
        div.ID = "MeterFastDownloadText"
        Dim traceData(4) As Object
        traceData(0) = div
        traceData(1) = Nothing
        traceData(2) = 18366
        traceData(3) = 66
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = div
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control125() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl("</div>" & vbCrLf & "                            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 18432
        traceData(3) = 36
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control123() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = __BuildControl__control124()
        Dim bar As HtmlGenericControl, text As HtmlGenericControl
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        bar = __BuildControlMeterFastDownloadBar()
        parser.AddParsedSubObject(bar)
        text = __BuildControlMeterFastDownloadText()
        parser.AddParsedSubObject(text)
        trailingLiteral = __BuildControl__control125()
        parser.AddParsedSubObject(trailingLiteral)
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 18226
        traceData(3) = 247
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control119(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control120()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control123()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRCurrentFastDownload() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        TRCurrentFastDownload = row
        row.ID = "TRCurrentFastDownload"
        row.Visible = False
        __BuildControl__control119(row.Cells)
        Dim traceData(4) As Object
        traceData(0) = row
        traceData(1) = Nothing
        traceData(2) = 17832
        traceData(3) = 672
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = row
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control126() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 18504
        traceData(3) = 26
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control129() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                                ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 18641
        traceData(3) = 34
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCurrentDiskSpace() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelCurrentDiskSpace = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCurrentDiskSpace"
        label.EnableViewState = False
        label.Text = "Disk:"
        Dim traceData(4) As Object
        traceData(0) = label
        traceData(1) = Nothing
        traceData(2) = 18675
        traceData(3) = 168
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = label
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control130() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 18843
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control128() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As LiteralControl = __BuildControl__control129()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        label = __BuildControlLabelCurrentDiskSpace()
        parser.AddParsedSubObject(label)
        trailingLiteral = __BuildControl__control130()
        parser.AddParsedSubObject(trailingLiteral)
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 18619
        traceData(3) = 259
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control132() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                                <div class=""Meter""><div class=""Bar"" style=""width: 10%;""></div><div class=""Text"">2% (4GB)</div></div>" & vbCrLf & "                            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 18931
        traceData(3) = 164
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control131() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal As LiteralControl = __BuildControl__control132()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 18908
        traceData(3) = 192
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control127(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control128()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control131()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRCurrentDiskSpace() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        TRCurrentDiskSpace = row
        row.ID = "TRCurrentDiskSpace"
        row.Visible = False
        __BuildControl__control127(row.Cells)
        Dim traceData(4) As Object
        traceData(0) = row
        traceData(1) = Nothing
        traceData(2) = 18530
        traceData(3) = 601
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = row
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control133() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""Centered"" colspan=""2"">" & vbCrLf & "                                ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 19131
        traceData(3) = 127
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxAutoRefresh() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxAutoRefresh = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxAutoRefresh"
        DirectCast(checkBox, Global.System.Web.UI.WebControls.CheckBox).Text = "Auto refresh"
        Dim traceData(4) As Object
        traceData(0) = checkBox
        traceData(1) = Nothing
        traceData(2) = 19258
        traceData(3) = 101
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = checkBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control134() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 19359
        traceData(3) = 114
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivCurrentStats() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim div As HtmlGenericControl = New HtmlGenericControl("div")
        DivCurrentStats = div
        CType(div, IAttributeAccessor).SetAttribute("style", "float: left;")
        CType(div, IAttributeAccessor).SetAttribute("class", "ObjectInformationContainer")
        div.ID = "DivCurrentStats"
        Dim openingLiteral As LiteralControl = __BuildControl__control86()
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(openingLiteral)
        Dim playersRow As HtmlTableRow = __BuildControlTRCurrentPlayers()
        parser.AddParsedSubObject(playersRow)
        Dim afterPlayersLiteral As LiteralControl = __BuildControl__control94()
        parser.AddParsedSubObject(afterPlayersLiteral)
        Dim cpuRow As HtmlTableRow = __BuildControlTRCurrentCpu()
        parser.AddParsedSubObject(cpuRow)
        Dim afterCpuLiteral As LiteralControl = __BuildControl__control102()
        parser.AddParsedSubObject(afterCpuLiteral)
        Dim memoryRow As HtmlTableRow = __BuildControlTRCurrentMemory()
        parser.AddParsedSubObject(memoryRow)
        Dim afterMemoryLiteral As LiteralControl = __BuildControl__control110()
        parser.AddParsedSubObject(afterMemoryLiteral)
        Dim bandwidthRow As HtmlTableRow = __BuildControlTRCurrentBandwidth()
        parser.AddParsedSubObject(bandwidthRow)
        Dim afterBandwidthLiteral As LiteralControl = __BuildControl__control118()
        parser.AddParsedSubObject(afterBandwidthLiteral)
        Dim fastDownloadRow As HtmlTableRow = __BuildControlTRCurrentFastDownload()
        parser.AddParsedSubObject(fastDownloadRow)
        Dim afterFastDownloadLiteral As LiteralControl = __BuildControl__control126()
        parser.AddParsedSubObject(afterFastDownloadLiteral)
        Dim diskSpaceRow As HtmlTableRow = __BuildControlTRCurrentDiskSpace()
        parser.AddParsedSubObject(diskSpaceRow)
        Dim afterDiskSpaceLiteral As LiteralControl = __BuildControl__control133()
        parser.AddParsedSubObject(afterDiskSpaceLiteral)
        Dim autoRefresh As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxAutoRefresh()
        parser.AddParsedSubObject(autoRefresh)
        Dim closingLiteral As LiteralControl = __BuildControl__control134()
        parser.AddParsedSubObject(closingLiteral)
        Dim traceData(4) As Object
        traceData(0) = div
        traceData(1) = Nothing
        traceData(2) = 14898
        traceData(3) = 4581
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = div
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control135() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "               " & vbCrLf & "                <div style=""clear:both;""></div>" & vbCrLf & "            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 19479
        traceData(3) = 80
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelServiceInfo() As Global.SolneZa.SDK.Web.UI.Panel
        Dim result As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As Global.SolneZa.SDK.Web.UI.Panel = New Global.SolneZa.SDK.Web.UI.Panel()
        PanelServiceInfo = panel
        panel.SkinID = "Panel"
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelServiceInfo"
        Dim openingLiteral As LiteralControl = __BuildControl__control7()
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(openingLiteral)
        Dim displayNameLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelDisplayName()
        parser.AddParsedSubObject(displayNameLabel)
        Dim literal8 As LiteralControl = __BuildControl__control8()
        parser.AddParsedSubObject(literal8)
        Dim displayNamePanel As Global.SolneZa.SDK.Web.UI.Panel = __BuildControlPanelDisplayName()
        parser.AddParsedSubObject(displayNamePanel)
        Dim literal15 As LiteralControl = __BuildControl__control15()
        parser.AddParsedSubObject(literal15)
        Dim ownerInfoHolder As Global.SolneZa.SDK.Web.UI.PlaceHolder = __BuildControlPlaceHolderOwnerInfo()
        parser.AddParsedSubObject(ownerInfoHolder)
        Dim literal19 As LiteralControl = __BuildControl__control19()
        parser.AddParsedSubObject(literal19)
        Dim playersRow As HtmlTableRow = __BuildControlTRPlayers()
        parser.AddParsedSubObject(playersRow)
        Dim literal29 As LiteralControl = __BuildControl__control29()
        parser.AddParsedSubObject(literal29)
        Dim connectionInfoLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelConnectionInfo()
        parser.AddParsedSubObject(connectionInfoLabel)
        Dim literal30 As LiteralControl = __BuildControl__control30()
        parser.AddParsedSubObject(literal30)
        Dim connectionInfoDisplayLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelConnectionInfoDisplay()
        parser.AddParsedSubObject(connectionInfoDisplayLabel)
        Dim literal31 As LiteralControl = __BuildControl__control31()
        parser.AddParsedSubObject(literal31)
        Dim queryInfoRow As HtmlTableRow = __BuildControlTRQueryInfo()
        parser.AddParsedSubObject(queryInfoRow)
        Dim literal39 As LiteralControl = __BuildControl__control39()
        parser.AddParsedSubObject(literal39)
        Dim rconInfoRow As HtmlTableRow = __BuildControlTRRConInfo()
        parser.AddParsedSubObject(rconInfoRow)
        Dim literal47 As LiteralControl = __BuildControl__control47()
        parser.AddParsedSubObject(literal47)
        Dim ftpAccessHolder As Global.SolneZa.SDK.Web.UI.PlaceHolder = __BuildControlPlaceHolderFtpAccess()
        parser.AddParsedSubObject(ftpAccessHolder)
        Dim literal51 As LiteralControl = __BuildControl__control51()
        parser.AddParsedSubObject(literal51)
        Dim serverHolder As Global.SolneZa.SDK.Web.UI.PlaceHolder = __BuildControlPlaceHolderServer()
        parser.AddParsedSubObject(serverHolder)
        Dim literal55 As LiteralControl = __BuildControl__control55()
        parser.AddParsedSubObject(literal55)
        Dim fastDownloadAccessHolder As Global.SolneZa.SDK.Web.UI.PlaceHolder = __BuildControlPlaceHolderFastDownloadAccess()
        parser.AddParsedSubObject(fastDownloadAccessHolder)
        Dim literal59 As LiteralControl = __BuildControl__control59()
        parser.AddParsedSubObject(literal59)
        Dim serviceStatusLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelServiceStatus()
        parser.AddParsedSubObject(serviceStatusLabel)
        Dim literal60 As LiteralControl = __BuildControl__control60()
        parser.AddParsedSubObject(literal60)
        Dim serviceStatusDisplayLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelServiceStatusDisplay()
        parser.AddParsedSubObject(serviceStatusDisplayLabel)
        Dim literal61 As LiteralControl = __BuildControl__control61()
        parser.AddParsedSubObject(literal61)
        Dim servicePidLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelServicePid()
        parser.AddParsedSubObject(servicePidLabel)
        Dim literal62 As LiteralControl = __BuildControl__control62()
        parser.AddParsedSubObject(literal62)
        Dim startedOnRow As HtmlTableRow = __BuildControlTRStartedOn()
        parser.AddParsedSubObject(startedOnRow)
        Dim literal70 As LiteralControl = __BuildControl__control70()
        parser.AddParsedSubObject(literal70)
        Dim serviceCommandsRow As HtmlTableRow = __BuildControlTRServiceCommands()
        parser.AddParsedSubObject(serviceCommandsRow)
        Dim literal79 As LiteralControl = __BuildControl__control79()
        parser.AddParsedSubObject(literal79)
        Dim recordInformationHolder As Global.SolneZa.SDK.Web.UI.PlaceHolder = __BuildControlPlaceHolderRecordInformation()
        parser.AddParsedSubObject(recordInformationHolder)
        Dim literal83 As LiteralControl = __BuildControl__control83()
        parser.AddParsedSubObject(literal83)
        Dim message As Global.SolneZa.SDK.Web.UI.Message = __BuildControlMessage1()
        parser.AddParsedSubObject(message)
        Dim literal85 As LiteralControl = __BuildControl__control85()
        parser.AddParsedSubObject(literal85)
        Dim currentStatsDiv As HtmlGenericControl = __BuildControlDivCurrentStats()
        parser.AddParsedSubObject(currentStatsDiv)
        Dim closingLiteral As LiteralControl = __BuildControl__control135()
        parser.AddParsedSubObject(closingLiteral)
        Dim traceData(4) As Object
        traceData(0) = panel
        traceData(1) = Nothing
        traceData(2) = 1627
        traceData(3) = 17951
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = panel
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control136() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 19578
        traceData(3) = 10
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPageViewServiceInfo() As Global.Telerik.Web.UI.RadPageView
        Dim result As Global.Telerik.Web.UI.RadPageView
        Dim pageView As Global.Telerik.Web.UI.RadPageView = New Global.Telerik.Web.UI.RadPageView()
        PageViewServiceInfo = pageView
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewServiceInfo"
        Dim leadingLiteral As LiteralControl = __BuildControl__control6()
        Dim panel As Global.SolneZa.SDK.Web.UI.Panel
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = pageView
        parser.AddParsedSubObject(leadingLiteral)
        panel = __BuildControlPanelServiceInfo()
        parser.AddParsedSubObject(panel)
        trailingLiteral = __BuildControl__control136()
        parser.AddParsedSubObject(trailingLiteral)
        Dim traceData(4) As Object
        traceData(0) = pageView
        traceData(1) = Nothing
        traceData(2) = 1552
        traceData(3) = 18058
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = pageView
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control137() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 19610
        traceData(3) = 10
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control138() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 19684
        traceData(3) = 14
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function
End Class
End Namespace
