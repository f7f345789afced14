Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
    Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
        Inherits Global.Web.GameHosting.GameDetails

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As HtmlTableCell
            Dim result As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim firstLiteral As LiteralControl = __BuildControl__control32()
            Dim label As Global.SolneZa.SDK.Web.UI.Label
            Dim lastLiteral As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(firstLiteral)
            label = __BuildControlLabelPriority()
            parser.AddParsedSubObject(label)
            lastLiteral = __BuildControl__control33()
            parser.AddParsedSubObject(lastLiteral)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 10575
            traceData(3) = 218
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = cell
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 10846
            traceData(3) = 34
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListPriority() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim result As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim dropDown As Global.SolneZa.SDK.Web.UI.DropDownList = New Global.SolneZa.SDK.Web.UI.DropDownList()
            DropDownListPriority = dropDown
            dropDown.SkinID = "DropDownList"
            dropDown.ApplyStyleSheetSkin(Me.Page)
            dropDown.ID = "DropDownListPriority"
            dropDown.EnumAssembly = "SolneZa.SDK"
            dropDown.EnumType = "SolneZa.SDK.Resources.Objects.ProcessPriorityClass"
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = dropDown
            traceData(1) = Nothing
            traceData(2) = 10880
            traceData(3) = 237
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = dropDown
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 11117
            traceData(3) = 30
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As HtmlTableCell
            Dim result As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim firstLiteral As LiteralControl = __BuildControl__control35()
            Dim dropDown As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim lastLiteral As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(firstLiteral)
            dropDown = __BuildControlDropDownListPriority()
            parser.AddParsedSubObject(dropDown)
            lastLiteral = __BuildControl__control36()
            parser.AddParsedSubObject(lastLiteral)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 10823
            traceData(3) = 329
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = cell
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control30(ByVal __ctrl As HtmlTableCellCollection)
            Dim nameCell As HtmlTableCell = __BuildControl__control31()
            __ctrl.Add(nameCell)
            Dim valueCell As HtmlTableCell = __BuildControl__control34()
            __ctrl.Add(valueCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTRServicePriority() As HtmlTableRow
            Dim result As HtmlTableRow
            Dim row As HtmlTableRow = New HtmlTableRow()
            TRServicePriority = row
            row.ID = "TRServicePriority"
            __BuildControl__control30(row.Cells)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = row
            traceData(1) = Nothing
            traceData(2) = 10503
            traceData(3) = 680
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = row
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                        ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 11183
            traceData(3) = 26
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 11303
            traceData(3) = 34
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelAffinity() As Global.SolneZa.SDK.Web.UI.Label
            Dim result As Global.SolneZa.SDK.Web.UI.Label
            Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            LabelAffinity = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelAffinity"
            label.EnableViewState = False
            label.Text = "Affinity:"
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = label
            traceData(1) = Nothing
            traceData(2) = 11337
            traceData(3) = 127
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = label
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 11464
            traceData(3) = 30
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As HtmlTableCell
            Dim result As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim firstLiteral As LiteralControl = __BuildControl__control40()
            Dim label As Global.SolneZa.SDK.Web.UI.Label
            Dim lastLiteral As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(firstLiteral)
            label = __BuildControlLabelAffinity()
            parser.AddParsedSubObject(label)
            lastLiteral = __BuildControl__control41()
            parser.AddParsedSubObject(lastLiteral)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 11281
            traceData(3) = 218
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = cell
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 11552
            traceData(3) = 34
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlAffinity() As interface_base_usercontrols_objectselection_serviceaffinity_ascx
            Dim result As interface_base_usercontrols_objectselection_serviceaffinity_ascx
            Dim affinityControl As interface_base_usercontrols_objectselection_serviceaffinity_ascx = New interface_base_usercontrols_objectselection_serviceaffinity_ascx()
            Affinity = affinityControl
            affinityControl.InitializeAsUserControl(Me.Page)
            affinityControl.ID = "Affinity"
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = affinityControl
            traceData(1) = Nothing
            traceData(2) = 11586
            traceData(3) = 52
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = affinityControl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 11638
            traceData(3) = 30
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As HtmlTableCell
            Dim result As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim firstLiteral As LiteralControl = __BuildControl__control43()
            Dim affinityControl As interface_base_usercontrols_objectselection_serviceaffinity_ascx
            Dim lastLiteral As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(firstLiteral)
            affinityControl = __BuildControlAffinity()
            parser.AddParsedSubObject(affinityControl)
            lastLiteral = __BuildControl__control44()
            parser.AddParsedSubObject(lastLiteral)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 11529
            traceData(3) = 144
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = cell
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control38(ByVal __ctrl As HtmlTableCellCollection)
            Dim nameCell As HtmlTableCell = __BuildControl__control39()
            __ctrl.Add(nameCell)
            Dim valueCell As HtmlTableCell = __BuildControl__control42()
            __ctrl.Add(valueCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTRServiceAffinity() As HtmlTableRow
            Dim result As HtmlTableRow
            Dim row As HtmlTableRow = New HtmlTableRow()
            TRServiceAffinity = row
            row.ID = "TRServiceAffinity"
            __BuildControl__control38(row.Cells)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = row
            traceData(1) = Nothing
            traceData(2) = 11209
            traceData(3) = 495
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = row
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 11704
            traceData(3) = 116
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelCpuLimit() As Global.SolneZa.SDK.Web.UI.Label
            Dim result As Global.SolneZa.SDK.Web.UI.Label
            Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            LabelCpuLimit = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelCpuLimit"
            label.EnableViewState = False
            label.Text = "CPU Limit:"
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = label
            traceData(1) = Nothing
            traceData(2) = 11820
            traceData(3) = 165
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = label
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 11985
            traceData(3) = 122
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxCpuLimit() As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim result As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim textBox As Global.SolneZa.SDK.Web.UI.NumericTextBox = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxCpuLimit = textBox
            textBox.SkinID = "NumericTextBoxMaxInt"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "NumericTextBoxCpuLimit"
            textBox.ToolTip = "The maximum CPU usage allowed. Set to 0 to let the process use as much CPU as it needs.<br/><b>On Windows:</b> The maximum value is 100%. CPU limit is affected by the number of cores assigned to the service or virtual server. For example if the service has 1 core assigned and limit is set to 50% the actual limit is 50% of 1 core.<br/><b>On Linux: </b>Each core is 100%. The maximum value is 100 multiplied by the number of cores. For example 200% means 2 full cores."
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = textBox
            traceData(1) = Nothing
            traceData(2) = 12107
            traceData(3) = 608
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = textBox
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 12715
            traceData(3) = 68
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 12850
            traceData(3) = 116
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelMemoryLimit() As Global.SolneZa.SDK.Web.UI.Label
            Dim result As Global.SolneZa.SDK.Web.UI.Label
            Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            LabelMemoryLimit = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelMemoryLimit"
            label.EnableViewState = False
            label.Text = "Memory Limit:"
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = label
            traceData(1) = Nothing
            traceData(2) = 12966
            traceData(3) = 171
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = label
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 13137
            traceData(3) = 122
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxMemoryLimit() As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim result As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim textBox As Global.SolneZa.SDK.Web.UI.NumericTextBox = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxMemoryLimit = textBox
            textBox.SkinID = "NumericTextBoxMaxInt"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "NumericTextBoxMemoryLimit"
            textBox.ToolTip = "The maximum memory usage allowed in <b>MB</b>. Set to 0 to let the process use as much memory it needs. If the service is in a virtual server it can't be set higher than the memory assigned to the virtual server."
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = textBox
            traceData(1) = Nothing
            traceData(2) = 13259
            traceData(3) = 355
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = textBox
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 13614
            traceData(3) = 182
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelVirtualMemoryLimit() As Global.SolneZa.SDK.Web.UI.Label
            Dim result As Global.SolneZa.SDK.Web.UI.Label
            Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            LabelVirtualMemoryLimit = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelVirtualMemoryLimit"
            label.EnableViewState = False
            label.Text = "Virtual Memory Limit:"
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = label
            traceData(1) = Nothing
            traceData(2) = 13796
            traceData(3) = 186
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = label
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 13982
            traceData(3) = 122
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxVirtualMemoryLimit() As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim result As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim textBox As Global.SolneZa.SDK.Web.UI.NumericTextBox = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxVirtualMemoryLimit = textBox
            textBox.SkinID = "NumericTextBoxMaxInt"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "NumericTextBoxVirtualMemoryLimit"
            textBox.ToolTip = "The maximum virtual memory usage allowed in <b>MB</b>. Set to 0 to let the process use as much virtual memory it needs. Set this value too low and it will crash with out of memory errors."
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = textBox
            traceData(1) = Nothing
            traceData(2) = 14104
            traceData(3) = 337
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = textBox
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 14441
            traceData(3) = 68
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPlaceHolderMemoryLimit() As Global.SolneZa.SDK.Web.UI.PlaceHolder
            Dim result As Global.SolneZa.SDK.Web.UI.PlaceHolder
            Dim placeHolder As Global.SolneZa.SDK.Web.UI.PlaceHolder = New Global.SolneZa.SDK.Web.UI.PlaceHolder()
            PlaceHolderMemoryLimit = placeHolder
            placeHolder.ID = "PlaceHolderMemoryLimit"
            Dim firstLiteral As LiteralControl = __BuildControl__control48()
            Dim memoryLabel As Global.SolneZa.SDK.Web.UI.Label
            Dim memoryLiteral As LiteralControl
            Dim memoryTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim middleLiteral As LiteralControl
            Dim virtualLabel As Global.SolneZa.SDK.Web.UI.Label
            Dim virtualLiteral As LiteralControl
            Dim virtualTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim lastLiteral As LiteralControl
            Dim parser As IParserAccessor = placeHolder
            parser.AddParsedSubObject(firstLiteral)
            memoryLabel = __BuildControlLabelMemoryLimit()
            parser.AddParsedSubObject(memoryLabel)
            memoryLiteral = __BuildControl__control49()
            parser.AddParsedSubObject(memoryLiteral)
            memoryTextBox = __BuildControlNumericTextBoxMemoryLimit()
            parser.AddParsedSubObject(memoryTextBox)
            middleLiteral = __BuildControl__control50()
            parser.AddParsedSubObject(middleLiteral)
            virtualLabel = __BuildControlLabelVirtualMemoryLimit()
            parser.AddParsedSubObject(virtualLabel)
            virtualLiteral = __BuildControl__control51()
            parser.AddParsedSubObject(virtualLiteral)
            virtualTextBox = __BuildControlNumericTextBoxVirtualMemoryLimit()
            parser.AddParsedSubObject(virtualTextBox)
            lastLiteral = __BuildControl__control52()
            parser.AddParsedSubObject(lastLiteral)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = placeHolder
            traceData(1) = Nothing
            traceData(2) = 12783
            traceData(3) = 1751
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = placeHolder
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 14534
            traceData(3) = 116
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelSlots() As Global.SolneZa.SDK.Web.UI.Label
            Dim result As Global.SolneZa.SDK.Web.UI.Label
            Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            LabelSlots = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelSlots"
            label.EnableViewState = False
            label.Text = "Slots:"
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = label
            traceData(1) = Nothing
            traceData(2) = 14650
            traceData(3) = 121
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = label
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 14771
            traceData(3) = 122
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control55(ByVal __ctrl As Global.Telerik.Web.UI.InputClientEvents)
            __ctrl.OnValueChanged = "slotsChanged"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxSlots() As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim result As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim textBox As Global.SolneZa.SDK.Web.UI.NumericTextBox = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxSlots = textBox
            textBox.SkinID = "NumericTextBoxUInt"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "NumericTextBoxSlots"
            textBox.ToolTip = "The number of slots allowed for this service."
            __BuildControl__control55(textBox.ClientEvents)
            Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = textBox
            traceData(1) = Nothing
            traceData(2) = 14893
            traceData(3) = 297
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = textBox
            Return result
        End Function
    End Class
End Namespace
