Option Strict On
Option Explicit On


Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_useractions_ascx
    Inherits Global.Web.Base.UserActions

    Private Shared __initialized As Boolean
    Private Shared __PageInspector_SetTraceDataMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")
    Private Shared __PageInspector_BeginRenderTracingMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
    Private Shared __PageInspector_EndRenderTracingMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/UserActions.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelSendEmail() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelSendEmail = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelSendEmail"
        ctrl.Text = "Send Email:"
        ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 204, 130, False})
        Return ctrl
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

    Private Sub __PageInspector_BeginRenderTracing(ByVal parameters As Object())
        If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
            __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    Private Sub __PageInspector_EndRenderTracing(ByVal parameters As Object())
        If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
            __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListEmailTemplates() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListEmailTemplates = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListEmailTemplates"
        ctrl.DataTextField = "Name"
        ctrl.DataValueField = "UniqueKeyValue"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 372, 173, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonSendEmail() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonSendEmail = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonSendEmail"
        ctrl.Text = "[ Send ]"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 551, 101, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonSuspendUser() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonSuspendUser = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.EnableViewState = False
        ctrl.ID = "LinkButtonSuspendUser"
        ctrl.ConfirmMessage = "Are you sure you want to suspend this user?"
        ctrl.Text = "[ Suspend User ]"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 893, 218, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim child As Global.SolneZa.SDK.Web.UI.LinkButton = Me.__BuildControlLinkButtonSuspendUser()
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(child)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 870, 246, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelSuspendDescription() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelSuspendDescription = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelSuspendDescription"
        ctrl.EnableViewState = False
        ctrl.Text = "Suspend this user only. Sub users and services will not be affected."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1149, 196, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim child As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelSuspendDescription()
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(child)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 1126, 224, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim firstCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control3()
        __ctrl.Add(firstCell)
        Dim secondCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control4()
        __ctrl.Add(secondCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRUserSuspendUser() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRUserSuspendUser = row
        row.ID = "TRUserSuspendUser"
        Me.__BuildControl__control2(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 818, 543, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
        cell.ColSpan = 2
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 1424, 52, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim spacerCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control6()
        __ctrl.Add(spacerCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRBelowUserSuspendUser() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRBelowUserSuspendUser = row
        row.ID = "TRBelowUserSuspendUser"
        Me.__BuildControl__control5(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 1367, 120, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1567, 14, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonSuspendAll() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonSuspendAll = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonSuspendAll"
        ctrl.EnableViewState = False
        ctrl.ConfirmMessage = "Are you sure you want to suspend this user, sub users and services?"
        ctrl.Text = "[ Suspend All ]"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1581, 240, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control9()
        Dim button As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        button = Me.__BuildControlLinkButtonSuspendAll()
        parser.AddParsedSubObject(button)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 1544, 282, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1859, 14, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelSuspendAllDescription() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelSuspendAllDescription = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelSuspendAllDescription"
        ctrl.EnableViewState = False
        ctrl.Text = "Suspend this user, sub users, and all related services."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1873, 186, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control11()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        label = Me.__BuildControlLabelSuspendAllDescription()
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 1836, 228, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim firstCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control8()
        __ctrl.Add(firstCell)
        Dim secondCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control10()
        __ctrl.Add(secondCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRUserSuspendAll() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRUserSuspendAll = row
        row.ID = "TRUserSuspendAll"
        Me.__BuildControl__control7(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 1493, 582, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
        cell.ColSpan = 2
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 2137, 52, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim spacerCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control13()
        __ctrl.Add(spacerCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRBelowUserSuspendAll() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRBelowUserSuspendAll = row
        row.ID = "TRBelowUserSuspendAll"
        Me.__BuildControl__control12(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 2081, 119, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderActive() As Global.System.Web.UI.WebControls.PlaceHolder
        Dim holder As New Global.System.Web.UI.WebControls.PlaceHolder()
        Me.PlaceHolderActive = holder
        holder.ID = "PlaceHolderActive"
        Dim suspendUserRow As Global.System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlTRUserSuspendUser()
        Dim belowSuspendUserRow, suspendAllRow, belowSuspendAllRow As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim parser As Global.System.Web.UI.IParserAccessor = holder
        parser.AddParsedSubObject(suspendUserRow)
        belowSuspendUserRow = Me.__BuildControlTRBelowUserSuspendUser()
        parser.AddParsedSubObject(belowSuspendUserRow)
        suspendAllRow = Me.__BuildControlTRUserSuspendAll()
        parser.AddParsedSubObject(suspendAllRow)
        belowSuspendAllRow = Me.__BuildControlTRBelowUserSuspendAll()
        parser.AddParsedSubObject(belowSuspendAllRow)
        Me.__PageInspector_SetTraceData(New Object() {holder, Nothing, 757, 1467, False})
        Return holder
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonEnableUser() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonEnableUser = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.EnableViewState = False
        ctrl.ID = "LinkButtonEnableUser"
        ctrl.ConfirmMessage = "Are you sure you want to enable this user?"
        ctrl.Text = "[ Enable User ]"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2375, 215, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim child As Global.SolneZa.SDK.Web.UI.LinkButton = Me.__BuildControlLinkButtonEnableUser()
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(child)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 2352, 243, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2632, 18, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelEnableDescription() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelEnableDescription = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelEnableDescription"
        ctrl.EnableViewState = False
        ctrl.Text = "Enable this user only. Sub users and services will not be affected."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2650, 194, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control17()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        label = Me.__BuildControlLabelEnableDescription()
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 2609, 240, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim firstCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control15()
        __ctrl.Add(firstCell)
        Dim secondCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control16()
        __ctrl.Add(secondCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRUserEnableUser() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRUserEnableUser = row
        row.ID = "TRUserEnableUser"
        Me.__BuildControl__control14(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 2297, 567, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
        cell.ColSpan = 2
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 2934, 52, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim spacerCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control19()
        __ctrl.Add(spacerCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRBelowUserEnableUser() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRBelowUserEnableUser = row
        row.ID = "TRBelowUserEnableUser"
        Me.__BuildControl__control18(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 2874, 127, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3088, 18, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonEnableAll() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonEnableAll = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonEnableAll"
        ctrl.EnableViewState = False
        ctrl.ConfirmMessage = "Are you sure you want to enable this user, sub users and services?"
        ctrl.Text = "[ Enable All ]"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3106, 237, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control22()
        Dim button As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        button = Me.__BuildControlLinkButtonEnableAll()
        parser.AddParsedSubObject(button)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 3065, 283, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3385, 18, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelEnableAllDescription() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelEnableAllDescription = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelEnableAllDescription"
        ctrl.EnableViewState = False
        ctrl.Text = "Enable this user, sub users, and all related services."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3403, 184, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control24()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        label = Me.__BuildControlLabelEnableAllDescription()
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 3362, 230, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control20(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim firstCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control21()
        __ctrl.Add(firstCell)
        Dim secondCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control23()
        __ctrl.Add(secondCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRUserEnableAll() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRUserEnableAll = row
        row.ID = "TRUserEnableAll"
        Me.__BuildControl__control20(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 3011, 596, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
        cell.ColSpan = 2
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 3676, 52, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control25(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim spacerCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control26()
        __ctrl.Add(spacerCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRBelowUserEnableAll() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRBelowUserEnableAll = row
        row.ID = "TRBelowUserEnableAll"
        Me.__BuildControl__control25(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 3617, 126, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderInactive() As Global.System.Web.UI.WebControls.PlaceHolder
        Dim holder As New Global.System.Web.UI.WebControls.PlaceHolder()
        Me.PlaceHolderInactive = holder
        holder.ID = "PlaceHolderInactive"
        Dim enableUserRow As Global.System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlTRUserEnableUser()
        Dim belowEnableUserRow, enableAllRow, belowEnableAllRow As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim parser As Global.System.Web.UI.IParserAccessor = holder
        parser.AddParsedSubObject(enableUserRow)
        belowEnableUserRow = Me.__BuildControlTRBelowUserEnableUser()
        parser.AddParsedSubObject(belowEnableUserRow)
        enableAllRow = Me.__BuildControlTRUserEnableAll()
        parser.AddParsedSubObject(enableAllRow)
        belowEnableAllRow = Me.__BuildControlTRBelowUserEnableAll()
        parser.AddParsedSubObject(belowEnableAllRow)
        Me.__PageInspector_SetTraceData(New Object() {holder, Nothing, 2230, 1537, False})
        Return holder
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3853, 14, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonDisableTwoStep() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonDisableTwoStep = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonDisableTwoStep"
        ctrl.EnableViewState = False
        ctrl.ConfirmMessage = "Are you sure you want to disable two-step verification for this user?"
        ctrl.Text = "[ Disable Two-Step ]"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3867, 251, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control29()
        Dim button As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        button = Me.__BuildControlLinkButtonDisableTwoStep()
        parser.AddParsedSubObject(button)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 3830, 293, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelDisableTwoStep() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelDisableTwoStep = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelDisableTwoStep"
        ctrl.EnableViewState = False
        ctrl.Text = "Disable two-step verification in case the user can't log in."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4156, 184, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim child As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelDisableTwoStep()
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(child)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 4133, 212, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control27(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim firstCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control28()
        __ctrl.Add(firstCell)
        Dim secondCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control30()
        __ctrl.Add(secondCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRDisableTwoStep() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRDisableTwoStep = row
        row.ID = "TRDisableTwoStep"
        Me.__BuildControl__control27(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 3779, 577, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
        cell.ColSpan = 2
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 4418, 52, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control31(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim spacerCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control32()
        __ctrl.Add(spacerCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRBelowDisableTwoStep() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRBelowDisableTwoStep = row
        row.ID = "TRBelowDisableTwoStep"
        Me.__BuildControl__control31(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 4362, 119, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4559, 14, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkDelete() As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.HyperLink()
        Me.HyperLinkDelete = ctrl
        ctrl.SkinID = "HyperLinkCommand"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "HyperLinkDelete"
        ctrl.NavigateUrl = "~/Interface/Base/DeleteUser.aspx?userid=$[SelectedUser.UserId]"
        ctrl.EnableViewState = False
        ctrl.Text = "[ Delete ]"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4573, 226, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control35()
        Dim link As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        link = Me.__BuildControlHyperLinkDelete()
        parser.AddParsedSubObject(link)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 4536, 268, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelDeleteDescription() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelDeleteDescription = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelDeleteDescription"
        ctrl.EnableViewState = False
        ctrl.Text = "Delete this user, sub users, and services."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4837, 169, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl("Delete this user.")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5123, 17, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelDeleteDescription2() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelDeleteDescription2 = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelDeleteDescription2"
        ctrl.EnableViewState = False
        ctrl.Visible = False
        Dim literal As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control37()
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5006, 153, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim firstLabel As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelDeleteDescription()
        Dim secondLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(firstLabel)
        secondLabel = Me.__BuildControlLabelDeleteDescription2()
        parser.AddParsedSubObject(secondLabel)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 4814, 350, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control33(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim firstCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control34()
        __ctrl.Add(firstCell)
        Dim secondCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control36()
        __ctrl.Add(secondCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRUserDelete() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRUserDelete = row
        row.ID = "TRUserDelete"
        Me.__BuildControl__control33(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 4489, 686, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
        cell.ColSpan = 2
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 5233, 52, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control38(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim spacerCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control39()
        __ctrl.Add(spacerCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRBelowUserDelete() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRBelowUserDelete = row
        row.ID = "TRBelowUserDelete"
        Me.__BuildControl__control38(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 5181, 115, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlMessage1() As Global.SolneZa.SDK.Web.UI.Message
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Message()
        Me.Message1 = ctrl
        ctrl.SkinID = "Message"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "Message1"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5363, 87, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_useractions_ascx)
        Dim sendEmailLabel As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelSendEmail()
        Dim message As Global.SolneZa.SDK.Web.UI.Message
        Dim templates As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim sendButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim activeHolder, inactiveHolder As Global.System.Web.UI.WebControls.PlaceHolder
        Dim twoStepRow, belowTwoStepRow, deleteRow, belowDeleteRow As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(sendEmailLabel)
        templates = Me.__BuildControlDropDownListEmailTemplates()
        parser.AddParsedSubObject(templates)
        sendButton = Me.__BuildControlLinkButtonSendEmail()
        parser.AddParsedSubObject(sendButton)
        activeHolder = Me.__BuildControlPlaceHolderActive()
        parser.AddParsedSubObject(activeHolder)
        inactiveHolder = Me.__BuildControlPlaceHolderInactive()
        parser.AddParsedSubObject(inactiveHolder)
        twoStepRow = Me.__BuildControlTRDisableTwoStep()
        parser.AddParsedSubObject(twoStepRow)
        belowTwoStepRow = Me.__BuildControlTRBelowDisableTwoStep()
        parser.AddParsedSubObject(belowTwoStepRow)
        deleteRow = Me.__BuildControlTRUserDelete()
        parser.AddParsedSubObject(deleteRow)
        belowDeleteRow = Me.__BuildControlTRBelowUserDelete()
        parser.AddParsedSubObject(belowDeleteRow)
        message = Me.__BuildControlMessage1()
        parser.AddParsedSubObject(message)
        __ctrl.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf Me.__Render__control1))
    End Sub

    Private Sub __Render__control1(ByVal __w As Global.System.Web.UI.HtmlTextWriter, ByVal parameterContainer As Global.System.Web.UI.Control)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/UserActions.ascx", 119, 19, False})
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/UserActions.ascx", 161, 43, True})
        __w.Write(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldValue"">")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(0).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/UserActions.ascx", 334, 38, True})
        __w.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(1).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/UserActions.ascx", 545, 6, True})
        __w.Write("&nbsp;")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(2).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/UserActions.ascx", 652, 105, True})
        __w.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2""></td>" & vbCrLf & "    </tr>" & vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(3).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/UserActions.ascx", 2224, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(4).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/UserActions.ascx", 3767, 12, True})
        __w.Write(vbCrLf & "    " & vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(5).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/UserActions.ascx", 4356, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(6).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/UserActions.ascx", 4481, 8, True})
        __w.Write(vbCrLf & vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(7).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/UserActions.ascx", 5175, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(8).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/UserActions.ascx", 5296, 67, True})
        __w.Write(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""Centered"" colspan=""2"">" & vbCrLf & "            ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(9).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/UserActions.ascx", 5450, 28, True})
        __w.Write(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/UserActions.ascx", 5478, 19, False})
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
