Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope>
Partial Public Class interface_gamehosting_usercontrols_teamspeakserviceactions_ascx
    Inherits Global.Web.GameHosting.TeamSpeakServiceActions

    Private Shared __initialized As Boolean
    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")
    Private Shared __PageInspector_BeginRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
    Private Shared __PageInspector_EndRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

    <System.Diagnostics.DebuggerNonUserCode>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/TeamSpeakServiceActions.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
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

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control2() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldValue"">")
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 594
        traceData(3) = 51
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    Private Shared Function __PageInspector_LoadHelper(helperName As String) As System.Reflection.MethodInfo
        Dim helperMethod As System.Reflection.MethodInfo
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            helperMethod = helperType.GetMethod(helperName)
        Else
            helperMethod = Nothing
        End If
        Return helperMethod
    End Function

    Private Sub __PageInspector_SetTraceData(parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    Private Sub __PageInspector_BeginRenderTracing(parameters As Object())
        If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
            __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    Private Sub __PageInspector_EndRenderTracing(parameters As Object())
        If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
            __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlLabelSendEmail() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelSendEmail = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelSendEmail"
        ctrl.Text = "Send Email:"
        ctrl.EnableViewState = False
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 645
        traceData(3) = 130
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control3() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl("</td>" & vbCrLf & "            <td class=""FieldValue"">")
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 775
        traceData(3) = 42
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlDropDownListEmailTemplates() As SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListEmailTemplates = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListEmailTemplates"
        ctrl.DataTextField = "Name"
        ctrl.DataValueField = "UniqueKeyValue"
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 817
        traceData(3) = 173
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control4() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl("&nbsp;")
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 990
        traceData(3) = 6
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlLinkButtonSendEmail() As SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonSendEmail = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonSendEmail"
        ctrl.Text = "[ Send ]"
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 996
        traceData(3) = 101
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control5() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2""></td>" & vbCrLf & "        </tr>" & vbCrLf & "    ")
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 1097
        traceData(3) = 121
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlPlaceHolderSendEmail() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As SolneZa.SDK.Web.UI.PlaceHolder = New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderSendEmail = ctrl
        ctrl.ID = "PlaceHolderSendEmail"
        ctrl.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,-1,24})({07405876-e8c2-4b24-a774-4ef57f596384,13,0})"
        Dim openingLiteral As LiteralControl = __BuildControl__control2()
        Dim sendEmailLabel As SolneZa.SDK.Web.UI.Label
        Dim middleLiteral As LiteralControl
        Dim templatesList As SolneZa.SDK.Web.UI.DropDownList
        Dim spaceLiteral As LiteralControl
        Dim sendButton As SolneZa.SDK.Web.UI.LinkButton
        Dim closingLiteral As LiteralControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(openingLiteral)
        sendEmailLabel = __BuildControlLabelSendEmail()
        parser.AddParsedSubObject(sendEmailLabel)
        middleLiteral = __BuildControl__control3()
        parser.AddParsedSubObject(middleLiteral)
        templatesList = __BuildControlDropDownListEmailTemplates()
        parser.AddParsedSubObject(templatesList)
        spaceLiteral = __BuildControl__control4()
        parser.AddParsedSubObject(spaceLiteral)
        sendButton = __BuildControlLinkButtonSendEmail()
        parser.AddParsedSubObject(sendButton)
        closingLiteral = __BuildControl__control5()
        parser.AddParsedSubObject(closingLiteral)
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 415
        traceData(3) = 828
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control8() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl("[ Create Snapshot ]")
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 1572
        traceData(3) = 19
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlLinkButtonCreateSnapShot() As SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonCreateSnapShot = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.EnableViewState = False
        ctrl.ID = "LinkButtonCreateSnapShot"
        ctrl.ConfirmMessage = "Are you sure you want to create a snapshot?"
        Dim textLiteral As LiteralControl = __BuildControl__control8()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(textLiteral)
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 1399
        traceData(3) = 216
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control7() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim createButton As SolneZa.SDK.Web.UI.LinkButton = __BuildControlLinkButtonCreateSnapShot()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(createButton)
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 1376
        traceData(3) = 244
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control10() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl("Creates a snapshot of the current state of the Teamspeak service.")
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 1750
        traceData(3) = 65
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlLabelCreateSnapShot() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelCreateSnapShot = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCreateSnapShot"
        ctrl.EnableViewState = False
        Dim textLiteral As LiteralControl = __BuildControl__control10()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(textLiteral)
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 1653
        traceData(3) = 181
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control11() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl("&nbsp;")
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 1834
        traceData(3) = 6
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlLabelCreateSnapShotMax() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelCreateSnapShotMax = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCreateSnapShotMax"
        ctrl.EnableViewState = False
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 1840
        traceData(3) = 119
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control9() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim createLabel As SolneZa.SDK.Web.UI.Label = __BuildControlLabelCreateSnapShot()
        Dim spaceLiteral As LiteralControl
        Dim maxLabel As SolneZa.SDK.Web.UI.Label
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(createLabel)
        spaceLiteral = __BuildControl__control11()
        parser.AddParsedSubObject(spaceLiteral)
        maxLabel = __BuildControlLabelCreateSnapShotMax()
        parser.AddParsedSubObject(maxLabel)
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 1630
        traceData(3) = 334
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Sub __BuildControl__control6(__ctrl As HtmlTableCellCollection)
        Dim firstCell As HtmlTableCell = __BuildControl__control7()
        __ctrl.Add(firstCell)
        Dim secondCell As HtmlTableCell = __BuildControl__control9()
        __ctrl.Add(secondCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlTRCreateSnapShot() As HtmlTableRow
        Dim ctrl As HtmlTableRow = New HtmlTableRow()
        TRCreateSnapShot = ctrl
        ctrl.ID = "TRCreateSnapShot"
        __BuildControl__control6(ctrl.Cells)
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 1325
        traceData(3) = 650
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control13() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
        ctrl.ColSpan = 2
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 2037
        traceData(3) = 52
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Sub __BuildControl__control12(__ctrl As HtmlTableCellCollection)
        Dim spacerCell As HtmlTableCell = __BuildControl__control13()
        __ctrl.Add(spacerCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlTRBelowCreateSnapShot() As HtmlTableRow
        Dim ctrl As HtmlTableRow = New HtmlTableRow()
        TRBelowCreateSnapShot = ctrl
        ctrl.ID = "TRBelowCreateSnapShot"
        __BuildControl__control12(ctrl.Cells)
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 1981
        traceData(3) = 119
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlPlaceHolderCreateSnapShot() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As SolneZa.SDK.Web.UI.PlaceHolder = New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderCreateSnapShot = ctrl
        ctrl.ID = "PlaceHolderCreateSnapShot"
        Dim createRow As HtmlTableRow = __BuildControlTRCreateSnapShot()
        Dim belowRow As HtmlTableRow
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(createRow)
        belowRow = __BuildControlTRBelowCreateSnapShot()
        parser.AddParsedSubObject(belowRow)
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 1249
        traceData(3) = 882
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control16() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl("[ Restore Snapshot ]")
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 2406
        traceData(3) = 20
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlLinkButtonRestoreSnapShot() As SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonRestoreSnapShot = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.EnableViewState = False
        ctrl.ID = "LinkButtonRestoreSnapShot"
        Dim textLiteral As LiteralControl = __BuildControl__control16()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(textLiteral)
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 2293
        traceData(3) = 157
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control15() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue Top")
        Dim restoreButton As SolneZa.SDK.Web.UI.LinkButton = __BuildControlLinkButtonRestoreSnapShot()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(restoreButton)
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 2266
        traceData(3) = 189
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control18() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 2492
        traceData(3) = 14
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control19() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl("Restore the Teamspeak service from a previously created snapshot.")
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 2604
        traceData(3) = 65
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlLabelRestoreSnapShot() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelRestoreSnapShot = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelRestoreSnapShot"
        ctrl.EnableViewState = False
        Dim textLiteral As LiteralControl = __BuildControl__control19()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(textLiteral)
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 2506
        traceData(3) = 182
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control20() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 2688
        traceData(3) = 14
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control21() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 2777
        traceData(3) = 343
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlLabelSnapShot() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelSnapShot = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelSnapShot"
        ctrl.EnableViewState = False
        ctrl.Text = "Snapshot:"
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 3120
        traceData(3) = 127
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control22() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue NoWrap"">" & vbCrLf & "                            ")
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 3247
        traceData(3) = 117
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlDropDownListSnapShots() As SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListSnapShots = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListSnapShots"
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 3364
        traceData(3) = 115
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function
End Class
End Namespace
