Option Strict On
Option Explicit On


Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_teamspeakservicemassmailer_ascx
    Inherits Global.Web.GameHosting.TeamSpeakServiceMassMailer

    Private Shared __initialized As Boolean

    Private Shared __PageInspector_SetTraceDataMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/TeamSpeakServiceMassMailer.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelTeamSpeakServers() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelTeamSpeakServers = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelTeamSpeakServers"
        label.EnableViewState = False
        label.Text = "Servers:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 240, 134, False})
        Return label
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As Global.System.Reflection.MethodInfo
        Dim helperType As Global.System.Type = Global.System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlFieldNameCell() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        cell.VAlign = "top"
        Dim label As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelTeamSpeakServers()
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 205, 174, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlWhitespace() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 408, 10, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlListBoxTeamSpeakServers() As Global.SolneZa.SDK.Web.UI.ListBox
        Dim listBox As New Global.SolneZa.SDK.Web.UI.ListBox()
        ListBoxTeamSpeakServers = listBox
        listBox.ApplyStyleSheetSkin(Me.Page)
        DirectCast(listBox, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "min-width:300px")
        listBox.ID = "ListBoxTeamSpeakServers"
        listBox.SelectionMode = Global.System.Web.UI.WebControls.ListSelectionMode.Multiple
        listBox.Rows = 8
        Me.__PageInspector_SetTraceData(New Object() {listBox, Nothing, 418, 175, False})
        Return listBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlFieldValueCell() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal As Global.System.Web.UI.LiteralControl = __BuildControlWhitespace()
        Dim listBox As Global.SolneZa.SDK.Web.UI.ListBox
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        listBox = __BuildControlListBoxTeamSpeakServers()
        parser.AddParsedSubObject(listBox)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 385, 213, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlCells(ByVal cells As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControlFieldNameCell()
        cells.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControlFieldValueCell()
        cells.Add(valueCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRTeamSpeakServers() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        TRTeamSpeakServers = row
        row.ID = "TRTeamSpeakServers"
        __BuildControlCells(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 156, 449, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal control As interface_gamehosting_usercontrols_teamspeakservicemassmailer_ascx)
        Dim row As Global.System.Web.UI.HtmlControls.HtmlTableRow = __BuildControlTRTeamSpeakServers()
        Dim parser As Global.System.Web.UI.IParserAccessor = control
        parser.AddParsedSubObject(row)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub

End Class
End Namespace
