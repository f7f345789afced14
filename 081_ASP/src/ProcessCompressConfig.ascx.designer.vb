Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_processcompressconfig_ascx
    Inherits Global.Web.Base.ProcessCompressConfig

    Private Shared __initialized As Boolean

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/ProcessCompressConfig.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As Global.System.Web.Profile.DefaultProfile
        Get
            Return DirectCast(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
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
        Return New LiteralControl(vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelUserControls() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelUserControls = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelUserControls"
        ctrl.EnableViewState = False
        ctrl.Text = "File Source:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "    <td class=""FieldValue"">")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "Files created by previous actions"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "Custom files or folder"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal items As ListItemCollection)
        Dim first As ListItem = __BuildControl__control5()
        items.Add(first)
        Dim second As ListItem = __BuildControl__control6()
        items.Add(second)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListSource() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListSource = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListSource"
        ctrl.AutoPostBack = True
        __BuildControl__control4(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf)
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomFiles() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCustomFiles = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCustomFiles"
        ctrl.EnableViewState = False
        ctrl.Text = "Files to Compress:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim label As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelCustomFiles()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(label)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomFiles() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxCustomFiles = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxCustomFiles"
        ctrl.ToolTip = "Specify the full path to files or a folder to compress. Wildcards are supported.Examples:<br />C:\Files\*.cfg<br />C:\Files"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxCustomFiles()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(textBox)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal cells As HtmlTableCellCollection)
        Dim first As HtmlTableCell = __BuildControl__control9()
        cells.Add(first)
        Dim second As HtmlTableCell = __BuildControl__control10()
        cells.Add(second)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRSpecificFiles() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRSpecificFiles = row
        row.ID = "TRSpecificFiles"
        row.Visible = False
        __BuildControl__control8(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As LiteralControl
        Return New LiteralControl(vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelSavePath() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelSavePath = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelSavePath"
        ctrl.EnableViewState = False
        ctrl.Text = "Save Path:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxSavePath() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxSavePath = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxSavePath"
        ctrl.ToolTip = "Specify the path where the compressed file will be saved. Leave blank to use the same path as the original files."
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As LiteralControl
        Return New LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCompressedFileName() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCompressedFileName = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCompressedFileName"
        ctrl.EnableViewState = False
        ctrl.Text = "Compressed Filename:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCompressedFileName() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxCompressedFileName = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxCompressedFileName"
        ctrl.ToolTip = "Specify the compressed filename that will be created. Leave blank to autogenerate."
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As LiteralControl
        Return New LiteralControl("&nbsp;.&nbsp;")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListCompressionType() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListCompressionType = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListCompressionType"
        ctrl.ToolTip = "Select the compression method."
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As LiteralControl
        Return New LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelPassword() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelPassword = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelPassword"
        ctrl.EnableViewState = False
        ctrl.Text = "Password:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "    <td class=""FieldValue"">")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxPassword() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxPassword = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxPassword"
        ctrl.TextMode = TextBoxMode.Password
        ctrl.ToolTip = "Specify the compressed file's password. Only zip files can be password protected."
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName""></td>" & vbCrLf & "    <td class=""FieldValue"">")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxDeleteOriginalFiles() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxDeleteOriginalFiles = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxDeleteOriginalFiles"
        ctrl.Text = "Delete files after compressing"
        ctrl.ToolTip = "Specify if you want to delete the files and folders after they have been compressed."
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "</tr>")
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal ctrl As interface_base_usercontrols_processcompressconfig_ascx)
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control2())
        parser.AddParsedSubObject(__BuildControlLabelUserControls())
        parser.AddParsedSubObject(__BuildControl__control3())
        parser.AddParsedSubObject(__BuildControlDropDownListSource())
        parser.AddParsedSubObject(__BuildControl__control7())
        parser.AddParsedSubObject(__BuildControlTRSpecificFiles())
        parser.AddParsedSubObject(__BuildControl__control11())
        parser.AddParsedSubObject(__BuildControlLabelSavePath())
        parser.AddParsedSubObject(__BuildControl__control12())
        parser.AddParsedSubObject(__BuildControlTextBoxSavePath())
        parser.AddParsedSubObject(__BuildControl__control13())
        parser.AddParsedSubObject(__BuildControlLabelCompressedFileName())
        parser.AddParsedSubObject(__BuildControl__control14())
        parser.AddParsedSubObject(__BuildControlTextBoxCompressedFileName())
        parser.AddParsedSubObject(__BuildControl__control15())
        parser.AddParsedSubObject(__BuildControlDropDownListCompressionType())
        parser.AddParsedSubObject(__BuildControl__control16())
        parser.AddParsedSubObject(__BuildControlLabelPassword())
        parser.AddParsedSubObject(__BuildControl__control17())
        parser.AddParsedSubObject(__BuildControlTextBoxPassword())
        parser.AddParsedSubObject(__BuildControl__control18())
        parser.AddParsedSubObject(__BuildControlCheckBoxDeleteOriginalFiles())
        parser.AddParsedSubObject(__BuildControl__control19())
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
