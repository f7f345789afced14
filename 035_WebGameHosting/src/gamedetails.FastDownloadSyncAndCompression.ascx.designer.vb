Option Strict On
Option Explicit On

Imports Web.GameHosting
Imports System.Web
Imports System.Web.Caching
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Scheduling
Imports SolneZa.SDK.Web.MultiPage
Imports SolneZa.SDK.Web.UI

Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.GameHosting.SDK.Web.UI


Namespace Global.ASP
    
    '''<summary>
    '''interface_gamehosting_usercontrols_gamedetails_ascx class.
    '''</summary>
    Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
        Inherits Global.Web.GameHosting.GameDetails
        
        '''<summary>
        '''CheckBoxFastDownloadSyncOnCreate control.
        '''</summary>
        Protected WithEvents CheckBoxFastDownloadSyncOnCreate As Global.SolneZa.SDK.Web.UI.CheckBox
        
        '''<summary>
        '''CheckBoxFastDownloadAutoSync control.
        '''</summary>
        Protected WithEvents CheckBoxFastDownloadAutoSync As Global.SolneZa.SDK.Web.UI.CheckBox
        
        '''<summary>
        '''CheckBoxFastDownloadCompressFiles control.
        '''</summary>
        Protected WithEvents CheckBoxFastDownloadCompressFiles As Global.SolneZa.SDK.Web.UI.CheckBox
        
        '''<summary>
        '''TRFastDownloadCompressFiles control.
        '''</summary>
        Protected WithEvents TRFastDownloadCompressFiles As Global.System.Web.UI.HtmlControls.HtmlTableRow
        
        '''<summary>
        '''LabelFastDownloadCompressFormat control.
        '''</summary>
        Protected WithEvents LabelFastDownloadCompressFormat As Global.SolneZa.SDK.Web.UI.Label
        
        '''<summary>
        '''DropDownListFastDownloadCompressFormat control.
        '''</summary>
        Protected WithEvents DropDownListFastDownloadCompressFormat As Global.SolneZa.SDK.Web.UI.DropDownList
        
        '''<summary>
        '''TRFastDownloadCompressFormat control.
        '''</summary>
        Protected WithEvents TRFastDownloadCompressFormat As Global.System.Web.UI.HtmlControls.HtmlTableRow
        
        '''<summary>
        '''LabelFastDownloadMaxCompressSize control.
        '''</summary>
        Protected WithEvents LabelFastDownloadMaxCompressSize As Global.SolneZa.SDK.Web.UI.Label
        
        '''<summary>
        '''NumericTextBoxFastDownloadMaxCompressSize control.
        '''</summary>
        Protected WithEvents NumericTextBoxFastDownloadMaxCompressSize As Global.SolneZa.SDK.Web.UI.NumericTextBox
        
        '''<summary>
        '''LabelFastDownloadDiskSpace control.
        '''</summary>
        Protected WithEvents LabelFastDownloadDiskSpace As Global.SolneZa.SDK.Web.UI.Label
        
        '''<summary>
        '''NumericTextBoxFastDownloadDiskSpace control.
        '''</summary>
        Protected WithEvents NumericTextBoxFastDownloadDiskSpace As Global.SolneZa.SDK.Web.UI.NumericTextBox

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxFastDownloadSyncOnCreate() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxFastDownloadSyncOnCreate = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxFastDownloadSyncOnCreate"
            checkBox.Text = "Sync when service is created"
            checkBox.ToolTip = "Syncronize the fast downloads when the service is created. Depending on the game, this might only be needed if your default game files include custom maps."
            Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 234546, 296, False})
            Return checkBox
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1393() As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 234842, 270, True})
            Return literal
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxFastDownloadAutoSync() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxFastDownloadAutoSync = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxFastDownloadAutoSync"
            checkBox.Text = "Sync automatically"
            checkBox.ToolTip = "Sync the fast downloads automatically when files are uploaded, renamed or deleted using the file manager or FTP."
            Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 235112, 239, False})
            Return checkBox
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1394() As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 235351, 92, True})
            Return literal
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1397() As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 235547, 30, True})
            Return literal
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1396() As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim literal As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1397()
            Dim parser As Global.System.Web.UI.IParserAccessor = CType(cell, Global.System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(literal)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 235525, 57, False})
            Return cell
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1399() As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 235635, 34, True})
            Return literal
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxFastDownloadCompressFiles() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxFastDownloadCompressFiles = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxFastDownloadCompressFiles"
            checkBox.Text = "Compress files"
            checkBox.ToolTip = "Compress files automatically before sync."
            Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 235669, 169, False})
            Return checkBox
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1400() As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 235838, 30, True})
            Return literal
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1398() As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1399()
            Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim trailingLiteral As Global.System.Web.UI.LiteralControl
            Dim parser As Global.System.Web.UI.IParserAccessor = CType(cell, Global.System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(leadingLiteral)
            checkBox = Me.__BuildControlCheckBoxFastDownloadCompressFiles()
            parser.AddParsedSubObject(checkBox)
            trailingLiteral = Me.__BuildControl__control1400()
            parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 235612, 261, False})
            Return cell
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control1395(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control1396()
            __ctrl.Add(nameCell)
            Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control1398()
            __ctrl.Add(valueCell)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTRFastDownloadCompressFiles() As Global.System.Web.UI.HtmlControls.HtmlTableRow
            Dim row As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
            Me.TRFastDownloadCompressFiles = row
            row.ID = "TRFastDownloadCompressFiles"
            Me.__BuildControl__control1395(row.Cells)
            Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 235443, 461, False})
            Return row
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1401() As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 235904, 26, True})
            Return literal
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1404() As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 236035, 34, True})
            Return literal
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelFastDownloadCompressFormat() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelFastDownloadCompressFormat = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelFastDownloadCompressFormat"
            label.EnableViewState = False
            label.Text = "Compression Extension:"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 236069, 158, False})
            Return label
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1405() As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 236227, 30, True})
            Return literal
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1403() As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1404()
            Dim label As Global.SolneZa.SDK.Web.UI.Label
            Dim trailingLiteral As Global.System.Web.UI.LiteralControl
            Dim parser As Global.System.Web.UI.IParserAccessor = CType(cell, Global.System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(leadingLiteral)
            label = Me.__BuildControlLabelFastDownloadCompressFormat()
            parser.AddParsedSubObject(label)
            trailingLiteral = Me.__BuildControl__control1405()
            parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 236013, 249, False})
            Return cell
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1407() As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 236315, 34, True})
            Return literal
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListFastDownloadCompressFormat() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim dropDownList As Global.SolneZa.SDK.Web.UI.DropDownList = New Global.SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListFastDownloadCompressFormat = dropDownList
            dropDownList.ApplyStyleSheetSkin(Me.Page)
            dropDownList.ID = "DropDownListFastDownloadCompressFormat"
            dropDownList.ToolTip = "Select the compression format. The compressed file will have the selected extension."
            Me.__PageInspector_SetTraceData(New Object() {dropDownList, Nothing, 236349, 205, False})
            Return dropDownList
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1408() As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 236554, 30, True})
            Return literal
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1406() As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1407()
            Dim dropDownList As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim trailingLiteral As Global.System.Web.UI.LiteralControl
            Dim parser As Global.System.Web.UI.IParserAccessor = CType(cell, Global.System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(leadingLiteral)
            dropDownList = Me.__BuildControlDropDownListFastDownloadCompressFormat()
            parser.AddParsedSubObject(dropDownList)
            trailingLiteral = Me.__BuildControl__control1408()
            parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 236292, 297, False})
            Return cell
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control1402(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control1403()
            __ctrl.Add(nameCell)
            Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control1406()
            __ctrl.Add(valueCell)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTRFastDownloadCompressFormat() As Global.System.Web.UI.HtmlControls.HtmlTableRow
            Dim row As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
            Me.TRFastDownloadCompressFormat = row
            row.ID = "TRFastDownloadCompressFormat"
            Me.__BuildControl__control1402(row.Cells)
            Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 235930, 690, False})
            Return row
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1409() As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 236620, 116, True})
            Return literal
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelFastDownloadMaxCompressSize() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelFastDownloadMaxCompressSize = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelFastDownloadMaxCompressSize"
            label.EnableViewState = False
            label.Text = "Max Compress Size:"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 236736, 194, False})
            Return label
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1410() As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                            <td class=""FieldValue"">")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 236930, 58, True})
            Return literal
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxFastDownloadMaxCompressSize() As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim numericTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
            Me.NumericTextBoxFastDownloadMaxCompressSize = numericTextBox
            numericTextBox.SkinID = "NumericTextBoxMaxInt"
            numericTextBox.ApplyStyleSheetSkin(Me.Page)
            numericTextBox.ID = "NumericTextBoxFastDownloadMaxCompressSize"
            numericTextBox.ToolTip = "The maximum size of the file in <b>KB</b> that will be compressed. If the file is larger than the specified size the file will be uploaded without compression."
            Me.__PageInspector_SetTraceData(New Object() {numericTextBox, Nothing, 236988, 352, False})
            Return numericTextBox
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1411() As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 237340, 152, True})
            Return literal
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelFastDownloadDiskSpace() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelFastDownloadDiskSpace = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelFastDownloadDiskSpace"
            label.EnableViewState = False
            label.Text = "Disk Space:"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 237492, 179, False})
            Return label
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1412() As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 237671, 122, True})
            Return literal
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxFastDownloadDiskSpace() As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim numericTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
            Me.NumericTextBoxFastDownloadDiskSpace = numericTextBox
            numericTextBox.SkinID = "NumericTextBoxMaxInt"
            numericTextBox.ApplyStyleSheetSkin(Me.Page)
            numericTextBox.ID = "NumericTextBoxFastDownloadDiskSpace"
            numericTextBox.ToolTip = "The maximum disk space allowed for fast downloads in <b>MB</b>. Set to 0 for unlimited disk space."
            Me.__PageInspector_SetTraceData(New Object() {numericTextBox, Nothing, 237793, 251, False})
            Return numericTextBox
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1413() As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 238044, 114, True})
            Return literal
        End Function
    End Class
End Namespace
