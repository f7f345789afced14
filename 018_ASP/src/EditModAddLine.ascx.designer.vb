Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_usercontrols_editmodaddline_ascx
        Inherits Global.Web.GameHosting.EditModAddLine

        Private Shared __initialized As Boolean

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/EditModAddLine.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "<table class=""Table GridEditItem"" cellpadding=""0"" cellspacing=""0"" border=""0"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelOperatingSystem() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            LabelOperatingSystem = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelOperatingSystem"
            ctrl.EnableViewState = False
            ctrl.Text = "Operating System:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownOperatingSystem() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
            DropDownOperatingSystem = ctrl
            ctrl.SkinID = "DropDownList"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "DropDownOperatingSystem"
            ctrl.EnumAssembly = "SolneZa.SDK"
            ctrl.EnumType = "SolneZa.SDK.Resources.Objects.OperatingSystem"
            ctrl.ToolTip = "The operating system where this line can be added/replaced."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelEvent() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            LabelEvent = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelEvent"
            ctrl.EnableViewState = False
            ctrl.Text = "Event:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListEvent() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
            DropDownListEvent = ctrl
            ctrl.SkinID = "DropDownList"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "DropDownListEvent"
            ctrl.EnumAssembly = "SolneZa.GameHosting.SDK"
            ctrl.EnumType = "SolneZa.GameHosting.SDK.Resources.Objects.AddLineEvent"
            ctrl.ToolTip = "The event when this line can be added/replaced."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelFile() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            LabelFile = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelFile"
            ctrl.EnableViewState = False
            ctrl.Text = "File:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxFile() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxFile = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxFile"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelPosition() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            LabelPosition = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelPosition"
            ctrl.EnableViewState = False
            ctrl.Text = "Position:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListPosition() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
            DropDownListPosition = ctrl
            ctrl.SkinID = "DropDownList"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "DropDownListPosition"
            ctrl.EnumAssembly = "SolneZa.GameHosting.SDK"
            ctrl.EnumType = "SolneZa.GameHosting.SDK.Resources.Objects.AddLineType"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelFindLine() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            LabelFindLine = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelFindLine"
            ctrl.EnableViewState = False
            ctrl.Text = "Find:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxFindLine() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxFindLine = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxFindLine"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "window.SelectedCommandLineField=this.id;")
            ctrl.ToolTip = "Enter the line to search for. Does not apply to 'Start of file', 'End of file' positions."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        ")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxRegEx() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxRegEx = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxRegEx"
            ctrl.Text = "Regular expression"
            ctrl.ToolTip = "Check if the line to find is a regular expression."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelAddLine() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            LabelAddLine = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelAddLine"
            ctrl.EnableViewState = False
            ctrl.Text = "New Line:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxAddLine() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxAddLine = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxAddLine"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "window.SelectedCommandLineField=this.id;")
            ctrl.ToolTip = "Enter the line to add."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName""></td>" & vbCrLf & "        <td class=""FieldValue"">")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxSkipIfExists() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxSkipIfExists = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxSkipIfExists"
            ctrl.Text = "Skip if line exists"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName""></td>" & vbCrLf & "        <td class=""FieldValue"">")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxError() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxError = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxError"
            ctrl.Text = "Error if line can't be added/replaced"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td colspan=""2"" class=""Centered"">" & vbCrLf & "            ")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlButtonApply() As Global.SolneZa.SDK.Web.UI.Button
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Button()
            ButtonApply = ctrl
            ctrl.SkinID = "OKButton"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "ButtonApply"
            ctrl.Text = "Apply"
            ctrl.CommandName = "Update"
            ctrl.AvailableInDemoMode = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            ")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlButtonDelete() As Global.SolneZa.SDK.Web.UI.Button
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Button()
            ButtonDelete = ctrl
            ctrl.SkinID = "DeleteButton"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "ButtonDelete"
            ctrl.Text = "Delete"
            ctrl.CommandName = "Delete"
            ctrl.AvailableInDemoMode = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            ")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlButtonCancel() As Global.SolneZa.SDK.Web.UI.Button
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Button()
            ButtonCancel = ctrl
            ctrl.SkinID = "CancelButton"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "ButtonCancel"
            ctrl.Text = "Cancel"
            ctrl.CommandName = "Cancel"
            ctrl.AvailableInDemoMode = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "         </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_editmodaddline_ascx)
            Dim tableStart As System.Web.UI.LiteralControl = Me.__BuildControl__control2()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(tableStart)
            Dim labelOs As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelOperatingSystem()
            parser.AddParsedSubObject(labelOs)
            Dim literal3 As System.Web.UI.LiteralControl = Me.__BuildControl__control3()
            parser.AddParsedSubObject(literal3)
            Dim dropDownOs As Global.SolneZa.SDK.Web.UI.DropDownList = Me.__BuildControlDropDownOperatingSystem()
            parser.AddParsedSubObject(dropDownOs)
            Dim literal4 As System.Web.UI.LiteralControl = Me.__BuildControl__control4()
            parser.AddParsedSubObject(literal4)
            Dim labelEvt As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelEvent()
            parser.AddParsedSubObject(labelEvt)
            Dim literal5 As System.Web.UI.LiteralControl = Me.__BuildControl__control5()
            parser.AddParsedSubObject(literal5)
            Dim dropDownEvt As Global.SolneZa.SDK.Web.UI.DropDownList = Me.__BuildControlDropDownListEvent()
            parser.AddParsedSubObject(dropDownEvt)
            Dim literal6 As System.Web.UI.LiteralControl = Me.__BuildControl__control6()
            parser.AddParsedSubObject(literal6)
            Dim labelFil As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelFile()
            parser.AddParsedSubObject(labelFil)
            Dim literal7 As System.Web.UI.LiteralControl = Me.__BuildControl__control7()
            parser.AddParsedSubObject(literal7)
            Dim textBoxFil As Global.SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxFile()
            parser.AddParsedSubObject(textBoxFil)
            Dim literal8 As System.Web.UI.LiteralControl = Me.__BuildControl__control8()
            parser.AddParsedSubObject(literal8)
            Dim labelPos As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelPosition()
            parser.AddParsedSubObject(labelPos)
            Dim literal9 As System.Web.UI.LiteralControl = Me.__BuildControl__control9()
            parser.AddParsedSubObject(literal9)
            Dim dropDownPos As Global.SolneZa.SDK.Web.UI.DropDownList = Me.__BuildControlDropDownListPosition()
            parser.AddParsedSubObject(dropDownPos)
            Dim literal10 As System.Web.UI.LiteralControl = Me.__BuildControl__control10()
            parser.AddParsedSubObject(literal10)
            Dim labelFind As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelFindLine()
            parser.AddParsedSubObject(labelFind)
            Dim literal11 As System.Web.UI.LiteralControl = Me.__BuildControl__control11()
            parser.AddParsedSubObject(literal11)
            Dim textBoxFind As Global.SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxFindLine()
            parser.AddParsedSubObject(textBoxFind)
            Dim literal12 As System.Web.UI.LiteralControl = Me.__BuildControl__control12()
            parser.AddParsedSubObject(literal12)
            Dim checkBoxRegExp As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxRegEx()
            parser.AddParsedSubObject(checkBoxRegExp)
            Dim literal13 As System.Web.UI.LiteralControl = Me.__BuildControl__control13()
            parser.AddParsedSubObject(literal13)
            Dim labelAdd As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelAddLine()
            parser.AddParsedSubObject(labelAdd)
            Dim literal14 As System.Web.UI.LiteralControl = Me.__BuildControl__control14()
            parser.AddParsedSubObject(literal14)
            Dim textBoxAdd As Global.SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxAddLine()
            parser.AddParsedSubObject(textBoxAdd)
            Dim literal15 As System.Web.UI.LiteralControl = Me.__BuildControl__control15()
            parser.AddParsedSubObject(literal15)
            Dim checkBoxSkip As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxSkipIfExists()
            parser.AddParsedSubObject(checkBoxSkip)
            Dim literal16 As System.Web.UI.LiteralControl = Me.__BuildControl__control16()
            parser.AddParsedSubObject(literal16)
            Dim checkBoxErr As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxError()
            parser.AddParsedSubObject(checkBoxErr)
            Dim literal17 As System.Web.UI.LiteralControl = Me.__BuildControl__control17()
            parser.AddParsedSubObject(literal17)
            Dim buttonApp As Global.SolneZa.SDK.Web.UI.Button = Me.__BuildControlButtonApply()
            parser.AddParsedSubObject(buttonApp)
            Dim literal18 As System.Web.UI.LiteralControl = Me.__BuildControl__control18()
            parser.AddParsedSubObject(literal18)
            Dim buttonDel As Global.SolneZa.SDK.Web.UI.Button = Me.__BuildControlButtonDelete()
            parser.AddParsedSubObject(buttonDel)
            Dim literal19 As System.Web.UI.LiteralControl = Me.__BuildControl__control19()
            parser.AddParsedSubObject(literal19)
            Dim buttonCan As Global.SolneZa.SDK.Web.UI.Button = Me.__BuildControlButtonCancel()
            parser.AddParsedSubObject(buttonCan)
            Dim tableEnd As System.Web.UI.LiteralControl = Me.__BuildControl__control20()
            parser.AddParsedSubObject(tableEnd)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
        End Sub

    End Class

End Namespace
