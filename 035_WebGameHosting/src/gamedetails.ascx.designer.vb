Imports Web.GameHosting
Namespace Global.ASP
    Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
        Inherits Global.Web.GameHosting.GameDetails

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control8() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 5976
            traceData(3) = 18
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control9() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 6054
            traceData(3) = 375
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlLabelServer() As Global.SolneZa.SDK.Web.UI.Label
            Dim result As Global.SolneZa.SDK.Web.UI.Label
            Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelServer = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelServer"
            label.EnableViewState = False
            label.Text = "Server:"
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = label
            traceData(1) = Nothing
            traceData(2) = 6429
            traceData(3) = 123
            traceData(4) = False
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = label
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control10() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 6552
            traceData(3) = 122
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlServers1() As interface_base_usercontrols_objectselection_servers_ascx
            Dim result As interface_base_usercontrols_objectselection_servers_ascx
            Dim selection As interface_base_usercontrols_objectselection_servers_ascx = New interface_base_usercontrols_objectselection_servers_ascx()
            Me.Servers1 = selection
            selection.InitializeAsUserControl(Me.Page)
            selection.ID = "Servers1"
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = selection
            traceData(1) = Nothing
            traceData(2) = 6674
            traceData(3) = 44
            traceData(4) = False
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = selection
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control11() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 6718
            traceData(3) = 92
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control14() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 6901
            traceData(3) = 34
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlLabelOwner() As Global.SolneZa.SDK.Web.UI.Label
            Dim result As Global.SolneZa.SDK.Web.UI.Label
            Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelOwner = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelOwner"
            label.EnableViewState = False
            label.Text = "Owner:"
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = label
            traceData(1) = Nothing
            traceData(2) = 6935
            traceData(3) = 121
            traceData(4) = False
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = label
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control15() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 7056
            traceData(3) = 30
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control13() As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim literalBefore As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control14()
            Dim label As Global.SolneZa.SDK.Web.UI.Label
            Dim literalAfter As Global.System.Web.UI.LiteralControl
            Dim parser As Global.System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(literalBefore)
            label = Me.__BuildControlLabelOwner()
            parser.AddParsedSubObject(label)
            literalAfter = Me.__BuildControl__control15()
            parser.AddParsedSubObject(literalAfter)
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 6879
            traceData(3) = 212
            traceData(4) = False
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = cell
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control17() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 7144
            traceData(3) = 34
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlUsers1() As interface_base_usercontrols_objectselection_users_ascx
            Dim result As interface_base_usercontrols_objectselection_users_ascx
            Dim selection As interface_base_usercontrols_objectselection_users_ascx = New interface_base_usercontrols_objectselection_users_ascx()
            Me.Users1 = selection
            selection.InitializeAsUserControl(Me.Page)
            selection.ID = "Users1"
            selection.ShowCurrentUser = True
            selection.EnableShowAll = False
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = selection
            traceData(1) = Nothing
            traceData(2) = 7178
            traceData(3) = 85
            traceData(4) = False
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = selection
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control18() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 7263
            traceData(3) = 30
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control16() As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim literalBefore As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control17()
            Dim selection As interface_base_usercontrols_objectselection_users_ascx
            Dim literalAfter As Global.System.Web.UI.LiteralControl
            Dim parser As Global.System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(literalBefore)
            selection = Me.__BuildControlUsers1()
            parser.AddParsedSubObject(selection)
            literalAfter = Me.__BuildControl__control18()
            parser.AddParsedSubObject(literalAfter)
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 7121
            traceData(3) = 177
            traceData(4) = False
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = cell
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control12(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control13()
            __ctrl.Add(nameCell)
            Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control16()
            __ctrl.Add(valueCell)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlTRServiceOwner() As Global.System.Web.UI.HtmlControls.HtmlTableRow
            Dim result As Global.System.Web.UI.HtmlControls.HtmlTableRow
            Dim row As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
            Me.TRServiceOwner = row
            row.ID = "TRServiceOwner"
            Me.__BuildControl__control12(row.Cells)
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = row
            traceData(1) = Nothing
            traceData(2) = 6810
            traceData(3) = 519
            traceData(4) = False
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = row
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control19() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 7329
            traceData(3) = 116
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlLabelGame() As Global.SolneZa.SDK.Web.UI.Label
            Dim result As Global.SolneZa.SDK.Web.UI.Label
            Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelGame = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelGame"
            label.EnableViewState = False
            label.Text = "Game:"
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = label
            traceData(1) = Nothing
            traceData(2) = 7445
            traceData(3) = 119
            traceData(4) = False
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = label
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control20() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 7564
            traceData(3) = 122
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlDropDownListGame() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim result As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim list As Global.SolneZa.SDK.Web.UI.DropDownList = New Global.SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListGame = list
            list.SkinID = "DropDownList"
            list.ApplyStyleSheetSkin(Me.Page)
            list.ID = "DropDownListGame"
            list.AutoPostBack = True
            list.DataTextField = "Name"
            list.DataValueField = "GameId"
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = list
            traceData(1) = Nothing
            traceData(2) = 7686
            traceData(3) = 209
            traceData(4) = False
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = list
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control21() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 7895
            traceData(3) = 182
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlLabelExecutable() As Global.SolneZa.SDK.Web.UI.Label
            Dim result As Global.SolneZa.SDK.Web.UI.Label
            Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelExecutable = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelExecutable"
            label.EnableViewState = False
            label.Text = "Executable File:"
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = label
            traceData(1) = Nothing
            traceData(2) = 8077
            traceData(3) = 136
            traceData(4) = False
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = label
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control22() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 8213
            traceData(3) = 122
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlTextBoxExecutable() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim result As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxExecutable = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxExecutable"
            textBox.MaxLength = 255
            textBox.ToolTip = "The path to the service's  executable file."
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = textBox
            traceData(1) = Nothing
            traceData(2) = 8335
            traceData(3) = 166
            traceData(4) = False
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = textBox
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control23() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 8501
            traceData(3) = 182
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlLabelWorkingDir() As Global.SolneZa.SDK.Web.UI.Label
            Dim result As Global.SolneZa.SDK.Web.UI.Label
            Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelWorkingDir = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelWorkingDir"
            label.EnableViewState = False
            label.Text = "Working Directory:"
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = label
            traceData(1) = Nothing
            traceData(2) = 8683
            traceData(3) = 138
            traceData(4) = False
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = label
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control24() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 8821
            traceData(3) = 122
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlTextBoxWorkingDir() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim result As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxWorkingDir = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxWorkingDir"
            textBox.MaxLength = 255
            textBox.ToolTip = "The path to the working directory. This is usually the folder where the executable file is located."
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = textBox
            traceData(1) = Nothing
            traceData(2) = 8943
            traceData(3) = 222
            traceData(4) = False
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = textBox
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control25() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 9165
            traceData(3) = 182
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlLabelRootDir() As Global.SolneZa.SDK.Web.UI.Label
            Dim result As Global.SolneZa.SDK.Web.UI.Label
            Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelRootDir = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelRootDir"
            label.EnableViewState = False
            label.Text = "Root Directory:"
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = label
            traceData(1) = Nothing
            traceData(2) = 9347
            traceData(3) = 132
            traceData(4) = False
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = label
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control26() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 9479
            traceData(3) = 122
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlTextBoxRootDir() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim result As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxRootDir = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxRootDir"
            textBox.MaxLength = 255
            textBox.ToolTip = "The path to the root directory."
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = textBox
            traceData(1) = Nothing
            traceData(2) = 9601
            traceData(3) = 151
            traceData(4) = False
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = textBox
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control27() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 9752
            traceData(3) = 182
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlLabelStartup() As Global.SolneZa.SDK.Web.UI.Label
            Dim result As Global.SolneZa.SDK.Web.UI.Label
            Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelStartup = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelStartup"
            label.EnableViewState = False
            label.Text = "Startup:"
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = label
            traceData(1) = Nothing
            traceData(2) = 9934
            traceData(3) = 125
            traceData(4) = False
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = label
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control28() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 10059
            traceData(3) = 122
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlDropDownListStartup() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim result As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim list As Global.SolneZa.SDK.Web.UI.DropDownList = New Global.SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListStartup = list
            list.SkinID = "DropDownList"
            list.ApplyStyleSheetSkin(Me.Page)
            list.ID = "DropDownListStartup"
            list.EnumAssembly = "SolneZa.SDK"
            list.EnumType = "SolneZa.SDK.Resources.Objects.ServiceStartup"
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = list
            traceData(1) = Nothing
            traceData(2) = 10181
            traceData(3) = 230
            traceData(4) = False
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = list
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control29() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 10411
            traceData(3) = 92
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control32() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 10597
            traceData(3) = 34
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlLabelPriority() As Global.SolneZa.SDK.Web.UI.Label
            Dim result As Global.SolneZa.SDK.Web.UI.Label
            Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelPriority = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelPriority"
            label.EnableViewState = False
            label.Text = "Priority:"
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = label
            traceData(1) = Nothing
            traceData(2) = 10631
            traceData(3) = 127
            traceData(4) = False
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = label
            Return result
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control33() As Global.System.Web.UI.LiteralControl
            Dim result As Global.System.Web.UI.LiteralControl
            Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Dim templateOwner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 10758
            traceData(3) = 30
            traceData(4) = True
            templateOwner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function
    End Class
End Namespace
