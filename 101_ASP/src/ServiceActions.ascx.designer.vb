Option Strict On
Option Explicit On


Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Partial Public Class interface_gamehosting_usercontrols_serviceactions_ascx
    Inherits Global.Web.GameHosting.ServiceActions

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")
    Private Shared __PageInspector_BeginRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
    Private Shared __PageInspector_EndRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ServiceActions.ascx"
        If Not __initialized Then
            __stringResource = Nothing ' Mono reads this from a Win32 resource, which an SDK build lacks: the resource pieces write nothing
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldValue"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 739, 51, True})
        Return __ctrl
    End Function

    Private Shared Function __PageInspector_LoadHelper(helperName As String) As System.Reflection.MethodInfo
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    Private Sub __PageInspector_SetTraceData(ParamArray parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    Private Sub __PageInspector_BeginRenderTracing(ParamArray parameters As Object())
        If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
            __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    Private Sub __PageInspector_EndRenderTracing(ParamArray parameters As Object())
        If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
            __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelSendEmail() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        Me.LabelSendEmail = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelSendEmail"
        __ctrl.Text = "Send Email:"
        __ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 790, 130, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("</td>" & vbCrLf & "            <td class=""FieldValue"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 920, 42, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListEmailTemplates() As SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListEmailTemplates = __ctrl
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListEmailTemplates"
        __ctrl.DataTextField = "Name"
        __ctrl.DataValueField = "UniqueKeyValue"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 962, 173, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1135, 6, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonSendEmail() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonSendEmail = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonSendEmail"
        __ctrl.Text = "[ Send ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1141, 101, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2""></td>" & vbCrLf & "        </tr>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1242, 121, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderSendEmail() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim __ctrl As SolneZa.SDK.Web.UI.PlaceHolder = New SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderSendEmail = __ctrl
        __ctrl.ID = "PlaceHolderSendEmail"
        __ctrl.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,-1,24})({07405876-e8c2-4b24-a774-4ef57f596384,13,0})"
        Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control2()
        Dim __ctrl2 As SolneZa.SDK.Web.UI.Label
        Dim __ctrl3 As System.Web.UI.LiteralControl
        Dim __ctrl4 As SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl5 As System.Web.UI.LiteralControl
        Dim __ctrl6 As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl7 As System.Web.UI.LiteralControl
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlLabelSendEmail()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control3()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = Me.__BuildControlDropDownListEmailTemplates()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControl__control4()
        __parser.AddParsedSubObject(__ctrl5)
        __ctrl6 = Me.__BuildControlLinkButtonSendEmail()
        __parser.AddParsedSubObject(__ctrl6)
        __ctrl7 = Me.__BuildControl__control5()
        __parser.AddParsedSubObject(__ctrl7)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 560, 828, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonSuspendService() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonSuspendService = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.EnableViewState = False
        __ctrl.ID = "LinkButtonSuspendService"
        __ctrl.ConfirmMessage = "Are you sure you want to suspend this service?"
        __ctrl.Text = "[ Suspend ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2054, 219, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl1 As SolneZa.SDK.Web.UI.LinkButton = Me.__BuildControlLinkButtonSuspendService()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2031, 247, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelSuspendDescription() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        Me.LabelSuspendDescription = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelSuspendDescription"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Suspend this service."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2311, 149, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl1 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelSuspendDescription()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2288, 177, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(__ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control7()
        __ctrl.Add(__ctrl1)
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control8()
        __ctrl.Add(__ctrl2)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRSuspendService() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRSuspendService = __ctrl
        __ctrl.ID = "TRSuspendService"
        Me.__BuildControl__control6(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1980, 496, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
        __ctrl.ColSpan = 2
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2538, 52, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(__ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control10()
        __ctrl.Add(__ctrl1)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRBelowSuspendService() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRBelowSuspendService = __ctrl
        __ctrl.ID = "TRBelowSuspendService"
        Me.__BuildControl__control9(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2482, 119, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonEnableService() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonEnableService = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.EnableViewState = False
        __ctrl.ID = "LinkButtonEnableService"
        __ctrl.ConfirmMessage = "Are you sure you want to enable this service?"
        __ctrl.Text = "[ Enable ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2680, 216, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl1 As SolneZa.SDK.Web.UI.LinkButton = Me.__BuildControlLinkButtonEnableService()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2657, 244, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelEnableDescription() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        Me.LabelEnableDescription = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelEnableDescription"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Enable this service."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2934, 147, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl1 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelEnableDescription()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2911, 175, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(__ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control12()
        __ctrl.Add(__ctrl1)
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control13()
        __ctrl.Add(__ctrl2)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTREnableService() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TREnableService = __ctrl
        __ctrl.ID = "TREnableService"
        Me.__BuildControl__control11(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2607, 490, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
        __ctrl.ColSpan = 2
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3158, 52, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(__ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control15()
        __ctrl.Add(__ctrl1)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRBelowEnableService() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRBelowEnableService = __ctrl
        __ctrl.ID = "TRBelowEnableService"
        Me.__BuildControl__control14(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3103, 118, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderSuspendEnable() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim __ctrl As SolneZa.SDK.Web.UI.PlaceHolder = New SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderSuspendEnable = __ctrl
        __ctrl.ID = "PlaceHolderSuspendEnable"
        __ctrl.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,0})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,3,0,128})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,11,16,1})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,20,16,2})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,11,32,129})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,20,32,130})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,11,32,2049})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,20,32,2050})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,3,0,1026})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,3,0,1025})"
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlTRSuspendService()
        Dim __ctrl2, __ctrl3, __ctrl4 As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlTRBelowSuspendService()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControlTREnableService()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = Me.__BuildControlTRBelowEnableService()
        __parser.AddParsedSubObject(__ctrl4)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1394, 1858, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldValue Top"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3545, 73, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAdvancedSettings() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonAdvancedSettings = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonAdvancedSettings"
        __ctrl.EnableViewState = False
        __ctrl.Text = "[ Advanced Settings ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3618, 167, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue Top"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3785, 78, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelAdvancedSettings() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        Me.LabelAdvancedSettings = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelAdvancedSettings"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Change advanced settings for this service."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3863, 168, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    <table border=""0"" cellpadding=""0"" cellspacing=""0"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4125, 361, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelStartup() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        Me.LabelStartup = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelStartup"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Startup:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4486, 125, False})
        Return __ctrl
    End Function

End Class
End Namespace
