Option Strict On
Option Explicit On


Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    '''<summary>
    '''LabelDockerImage control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelDockerImage As Global.SolneZa.SDK.Web.UI.Label
    
    '''<summary>
    '''TextBoxDockerImage control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxDockerImage As Global.SolneZa.SDK.Web.UI.TextBox
    
    '''<summary>
    '''TRDockerImage control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TRDockerImage As Global.System.Web.UI.HtmlControls.HtmlTableRow
    
    '''<summary>
    '''LabelRelativeWorkingDir control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelRelativeWorkingDir As Global.SolneZa.SDK.Web.UI.Label
    
    '''<summary>
    '''TextBoxRelativeWorkingDir control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxRelativeWorkingDir As Global.SolneZa.SDK.Web.UI.TextBox
    
    '''<summary>
    '''TRRelativeWorkingDir control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TRRelativeWorkingDir As Global.System.Web.UI.HtmlControls.HtmlTableRow
    
    '''<summary>
    '''LabelRelativeSubAdminFiles control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelRelativeSubAdminFiles As Global.SolneZa.SDK.Web.UI.Label
    
    '''<summary>
    '''TextBoxRelativeSubAdminFiles control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxRelativeSubAdminFiles As Global.SolneZa.SDK.Web.UI.TextBox
    
    '''<summary>
    '''LabelRelativeResellerFiles control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelRelativeResellerFiles As Global.SolneZa.SDK.Web.UI.Label
    
    '''<summary>
    '''TextBoxRelativeResellerFiles control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxRelativeResellerFiles As Global.SolneZa.SDK.Web.UI.TextBox
    
    '''<summary>
    '''LabelRelativeUserFiles control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelRelativeUserFiles As Global.SolneZa.SDK.Web.UI.Label
    
    '''<summary>
    '''TextBoxRelativeUserFiles control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxRelativeUserFiles As Global.SolneZa.SDK.Web.UI.TextBox
    
    '''<summary>
    '''LabelFilesFolderName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelFilesFolderName As Global.SolneZa.SDK.Web.UI.Label
    
    '''<summary>
    '''TextBoxFilesFolderName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxFilesFolderName As Global.SolneZa.SDK.Web.UI.TextBox

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelDockerImage() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelDockerImage = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelDockerImage"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Docker Image:"
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 101493
        traceData(3) = 134
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control690() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 101627
        traceData(3) = 26
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control688() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control689()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(leadingLiteral)
        label = __BuildControlLabelDockerImage()
        __parser.AddParsedSubObject(label)
        trailingLiteral = __BuildControl__control690()
        __parser.AddParsedSubObject(trailingLiteral)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 101441
        traceData(3) = 217
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control692() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 101707
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxDockerImage() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxDockerImage = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxDockerImage"
        __ctrl.MaxLength = 255
        __ctrl.ToolTip = "The docker image. For example docker/getting-started"
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 101737
        traceData(3) = 176
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control693() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 101913
        traceData(3) = 26
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control691() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control692()
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(leadingLiteral)
        textBox = __BuildControlTextBoxDockerImage()
        __parser.AddParsedSubObject(textBox)
        trailingLiteral = __BuildControl__control693()
        __parser.AddParsedSubObject(trailingLiteral)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 101684
        traceData(3) = 260
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control687(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control688()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control691()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRDockerImage() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        TRDockerImage = __ctrl
        __ctrl.ID = "TRDockerImage"
        __ctrl.Visible = False
        __BuildControl__control687(__ctrl.Cells)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 101361
        traceData(3) = 610
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control694() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 101971
        traceData(3) = 22
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control697() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 102086
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelRelativeWorkingDir() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelRelativeWorkingDir = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelRelativeWorkingDir"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Relative Working Dir:"
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 102116
        traceData(3) = 149
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control698() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 102265
        traceData(3) = 26
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control696() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control697()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(leadingLiteral)
        label = __BuildControlLabelRelativeWorkingDir()
        __parser.AddParsedSubObject(label)
        trailingLiteral = __BuildControl__control698()
        __parser.AddParsedSubObject(trailingLiteral)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 102064
        traceData(3) = 232
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control700() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 102345
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxRelativeWorkingDir() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxRelativeWorkingDir = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxRelativeWorkingDir"
        __ctrl.MaxLength = 255
        __ctrl.ToolTip = "The relative path to the game's working directory. This is usually the folder where the game's executable is located. Leave blank to set the game root as the working directory. For example bin."
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 102375
        traceData(3) = 324
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control701() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 102699
        traceData(3) = 26
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control699() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control700()
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(leadingLiteral)
        textBox = __BuildControlTextBoxRelativeWorkingDir()
        __parser.AddParsedSubObject(textBox)
        trailingLiteral = __BuildControl__control701()
        __parser.AddParsedSubObject(trailingLiteral)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 102322
        traceData(3) = 408
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control695(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control696()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control699()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRRelativeWorkingDir() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        TRRelativeWorkingDir = __ctrl
        __ctrl.ID = "TRRelativeWorkingDir"
        __BuildControl__control695(__ctrl.Cells)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 101993
        traceData(3) = 764
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control702() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 102757
        traceData(3) = 104
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelRelativeSubAdminFiles() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelRelativeSubAdminFiles = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelRelativeSubAdminFiles"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Relative Sub Admin Files:"
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 102861
        traceData(3) = 156
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control703() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 103017
        traceData(3) = 110
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxRelativeSubAdminFiles() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxRelativeSubAdminFiles = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxRelativeSubAdminFiles"
        __ctrl.AutoCompleteType = Global.System.Web.UI.WebControls.AutoCompleteType.Disabled
        __ctrl.MaxLength = 255
        __ctrl.ToolTip = "The relative path to the folder that the sub administrators are given access to read and write files. Leave blank to give access to the game root. For example maps."
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 103127
        traceData(3) = 326
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control704() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 103453
        traceData(3) = 162
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelRelativeResellerFiles() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelRelativeResellerFiles = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelRelativeResellerFiles"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Relative Reseller Files:"
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 103615
        traceData(3) = 155
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control705() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 103770
        traceData(3) = 110
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxRelativeResellerFiles() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxRelativeResellerFiles = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxRelativeResellerFiles"
        __ctrl.AutoCompleteType = Global.System.Web.UI.WebControls.AutoCompleteType.Disabled
        __ctrl.MaxLength = 255
        __ctrl.ToolTip = "The relative path to the folder that the reseller is given access to read and write files. Leave blank to give access to the game root. For example maps."
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 103880
        traceData(3) = 315
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control706() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 104195
        traceData(3) = 162
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelRelativeUserFiles() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelRelativeUserFiles = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelRelativeUserFiles"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Relative User Files:"
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 104357
        traceData(3) = 147
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control707() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 104504
        traceData(3) = 110
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxRelativeUserFiles() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxRelativeUserFiles = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxRelativeUserFiles"
        __ctrl.MaxLength = 255
        __ctrl.ToolTip = "The relative path to the folder that the user is given access to read and write files. Leave blank to give access to the game root. For example maps."
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 104614
        traceData(3) = 279
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control708() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 104893
        traceData(3) = 80
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control711() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 105063
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelFilesFolderName() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelFilesFolderName = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelFilesFolderName"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Files Folder Name:"
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 105093
        traceData(3) = 143
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control712() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 105236
        traceData(3) = 26
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control710() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control711()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(leadingLiteral)
        label = __BuildControlLabelFilesFolderName()
        __parser.AddParsedSubObject(label)
        trailingLiteral = __BuildControl__control712()
        __parser.AddParsedSubObject(trailingLiteral)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 105041
        traceData(3) = 226
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control714() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = __ctrl
        traceData(1) = Nothing
        traceData(2) = 105316
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return __ctrl
    End Function
    
End Class
End Namespace
