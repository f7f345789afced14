Option Strict On
Option Explicit On

Imports System.Reflection
Imports System.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_usercontrols_editmodremoveline_ascx
        Inherits Global.Web.GameHosting.EditModRemoveLine

        Private Shared __initialized As Boolean
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/EditModRemoveLine.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return DirectCast(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                Return DirectCast(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "<table class=""Table GridEditItem"" cellpadding=""0"" cellspacing=""0"" border=""0"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 136, 228, True})
            Return literal
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
            Dim method As MethodInfo
            Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                method = helperType.GetMethod(helperName)
            Else
                method = Nothing
            End If
            Return method
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelOperatingSystem() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelOperatingSystem = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelOperatingSystem"
            label.EnableViewState = False
            label.Text = "Operating System:"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 364, 142, False})
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 506, 62, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDropDownOperatingSystem() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim dropDown As New Global.SolneZa.SDK.Web.UI.DropDownList()
            DropDownOperatingSystem = dropDown
            dropDown.SkinID = "DropDownList"
            dropDown.ApplyStyleSheetSkin(Me.Page)
            dropDown.ID = "DropDownOperatingSystem"
            dropDown.EnumAssembly = "SolneZa.SDK"
            dropDown.EnumType = "SolneZa.SDK.Resources.Objects.OperatingSystem"
            dropDown.ToolTip = "The operating system where this line can be added/replaced."
            Me.__PageInspector_SetTraceData(New Object() {dropDown, Nothing, 568, 285, False})
            Return dropDown
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 853, 82, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelEvent() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelEvent = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelEvent"
            label.EnableViewState = False
            label.Text = "Event:"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 935, 121, False})
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1056, 62, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListEvent() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim dropDown As New Global.SolneZa.SDK.Web.UI.DropDownList()
            DropDownListEvent = dropDown
            dropDown.SkinID = "DropDownList"
            dropDown.ApplyStyleSheetSkin(Me.Page)
            dropDown.ID = "DropDownListEvent"
            dropDown.EnumAssembly = "SolneZa.GameHosting.SDK"
            dropDown.EnumType = "SolneZa.GameHosting.SDK.Resources.Objects.AddLineEvent"
            dropDown.ToolTip = "The event when this line can be added/replaced."
            Me.__PageInspector_SetTraceData(New Object() {dropDown, Nothing, 1118, 288, False})
            Return dropDown
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1406, 68, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelFile() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelFile = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelFile"
            label.EnableViewState = False
            label.Text = "File:"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 1474, 119, False})
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As LiteralControl
            Dim literal As New LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1593, 38, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxFile() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxFile = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxFile"
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 1631, 90, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            Dim literal As New LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1721, 58, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelFindLine() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelFindLine = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelFindLine"
            label.EnableViewState = False
            label.Text = "Remove Line:"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 1779, 130, False})
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As LiteralControl
            Dim literal As New LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1909, 38, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxFindLine() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxFindLine = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxFindLine"
            CType(textBox, IAttributeAccessor).SetAttribute("onfocus", "window.SelectedCommandLineField=this.id;")
            textBox.ToolTip = "Enter the line to delete."
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 1947, 181, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2128, 10, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxRegEx() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxRegEx = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxRegEx"
            checkBox.Text = "Regular expression"
            checkBox.ToolTip = "Check if the line to delete is a regular expression."
            Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 2138, 164, False})
            Return checkBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName""></td>" & vbCrLf & "        <td class=""FieldValue"">")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2302, 106, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxError() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxError = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxError"
            checkBox.Text = "Error if line can't be removed"
            Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 2408, 113, False})
            Return checkBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As LiteralControl
            Dim literal As New LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td colspan=""2"" class=""Centered"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2521, 83, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlButtonApply() As Global.SolneZa.SDK.Web.UI.Button
            Dim button As New Global.SolneZa.SDK.Web.UI.Button()
            ButtonApply = button
            button.SkinID = "OKButton"
            button.ApplyStyleSheetSkin(Me.Page)
            button.ID = "ButtonApply"
            button.Text = "Apply"
            button.CommandName = "Update"
            button.AvailableInDemoMode = True
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 2604, 132, False})
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2736, 14, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlButtonDelete() As Global.SolneZa.SDK.Web.UI.Button
            Dim button As New Global.SolneZa.SDK.Web.UI.Button()
            ButtonDelete = button
            button.SkinID = "DeleteButton"
            button.ApplyStyleSheetSkin(Me.Page)
            button.ID = "ButtonDelete"
            button.Text = "Delete"
            button.CommandName = "Delete"
            button.AvailableInDemoMode = True
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 2750, 138, False})
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2888, 14, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlButtonCancel() As Global.SolneZa.SDK.Web.UI.Button
            Dim button As New Global.SolneZa.SDK.Web.UI.Button()
            ButtonCancel = button
            button.SkinID = "CancelButton"
            button.ApplyStyleSheetSkin(Me.Page)
            button.ID = "ButtonCancel"
            button.Text = "Cancel"
            button.CommandName = "Cancel"
            button.AvailableInDemoMode = True
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 2902, 138, False})
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "         </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3040, 130, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_editmodremoveline_ascx)
            Dim tableStart As LiteralControl = __BuildControl__control2()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(tableStart)
            Dim labelOperatingSystemControl As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelOperatingSystem()
            parser.AddParsedSubObject(labelOperatingSystemControl)
            Dim literal3 As LiteralControl = __BuildControl__control3()
            parser.AddParsedSubObject(literal3)
            Dim dropDownOperatingSystemControl As Global.SolneZa.SDK.Web.UI.DropDownList = __BuildControlDropDownOperatingSystem()
            parser.AddParsedSubObject(dropDownOperatingSystemControl)
            Dim literal4 As LiteralControl = __BuildControl__control4()
            parser.AddParsedSubObject(literal4)
            Dim labelEventControl As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelEvent()
            parser.AddParsedSubObject(labelEventControl)
            Dim literal5 As LiteralControl = __BuildControl__control5()
            parser.AddParsedSubObject(literal5)
            Dim dropDownListEventControl As Global.SolneZa.SDK.Web.UI.DropDownList = __BuildControlDropDownListEvent()
            parser.AddParsedSubObject(dropDownListEventControl)
            Dim literal6 As LiteralControl = __BuildControl__control6()
            parser.AddParsedSubObject(literal6)
            Dim labelFileControl As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelFile()
            parser.AddParsedSubObject(labelFileControl)
            Dim literal7 As LiteralControl = __BuildControl__control7()
            parser.AddParsedSubObject(literal7)
            Dim textBoxFileControl As Global.SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxFile()
            parser.AddParsedSubObject(textBoxFileControl)
            Dim literal8 As LiteralControl = __BuildControl__control8()
            parser.AddParsedSubObject(literal8)
            Dim labelFindLineControl As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelFindLine()
            parser.AddParsedSubObject(labelFindLineControl)
            Dim literal9 As LiteralControl = __BuildControl__control9()
            parser.AddParsedSubObject(literal9)
            Dim textBoxFindLineControl As Global.SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxFindLine()
            parser.AddParsedSubObject(textBoxFindLineControl)
            Dim literal10 As LiteralControl = __BuildControl__control10()
            parser.AddParsedSubObject(literal10)
            Dim checkBoxRegExControl As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxRegEx()
            parser.AddParsedSubObject(checkBoxRegExControl)
            Dim literal11 As LiteralControl = __BuildControl__control11()
            parser.AddParsedSubObject(literal11)
            Dim checkBoxErrorControl As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxError()
            parser.AddParsedSubObject(checkBoxErrorControl)
            Dim literal12 As LiteralControl = __BuildControl__control12()
            parser.AddParsedSubObject(literal12)
            Dim buttonApplyControl As Global.SolneZa.SDK.Web.UI.Button = __BuildControlButtonApply()
            parser.AddParsedSubObject(buttonApplyControl)
            Dim literal13 As LiteralControl = __BuildControl__control13()
            parser.AddParsedSubObject(literal13)
            Dim buttonDeleteControl As Global.SolneZa.SDK.Web.UI.Button = __BuildControlButtonDelete()
            parser.AddParsedSubObject(buttonDeleteControl)
            Dim literal14 As LiteralControl = __BuildControl__control14()
            parser.AddParsedSubObject(literal14)
            Dim buttonCancelControl As Global.SolneZa.SDK.Web.UI.Button = __BuildControlButtonCancel()
            parser.AddParsedSubObject(buttonCancelControl)
            Dim tableEnd As LiteralControl = __BuildControl__control15()
            parser.AddParsedSubObject(tableEnd)
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
