Option Strict On
Option Explicit On

Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_userpackagesummary_ascx
    Inherits Global.Web.GameHosting.UserPackageSummary

    Private Shared __initialized As Boolean
    Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")
    Private Shared __PageInspector_BeginRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
    Private Shared __PageInspector_EndRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/UserPackageSummary.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected Overloads ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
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
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 458, 14, True})
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(helperName As String) As MethodInfo
        Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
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

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelSharedSlots() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        Me.LabelSharedSlots = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelSharedSlots"
        label.EnableViewState = False
        label.Text = "Slots:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 472, 110, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 582, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim openingLiteral As LiteralControl = Me.__BuildControl__control4()
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim closingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(openingLiteral)
        label = Me.__BuildControlLabelSharedSlots()
        parser.AddParsedSubObject(label)
        closingLiteral = Me.__BuildControl__control5()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 436, 161, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                <table cellpadding=""0"" cellspacing=""0"">" & vbCrLf & "                    <td>")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 630, 83, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlProgressBarSharedSlots() As interface_base_usercontrols_progress_textprogressbar_ascx
        Dim progressBar As New interface_base_usercontrols_progress_textprogressbar_ascx()
        Me.ProgressBarSharedSlots = CType(progressBar, Global.Web.Base.TextProgressBar)
        progressBar.InitializeAsUserControl(Me.Page)
        progressBar.ID = "ProgressBarSharedSlots"
        Me.__PageInspector_SetTraceData(New Object() {progressBar, Nothing, 713, 62, False})
        Return progressBar
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "                    <td>&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 775, 37, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelSharedSlotsDisplay() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        Me.LabelSharedSlotsDisplay = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelSharedSlotsDisplay"
        label.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 812, 103, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "                </table>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 915, 41, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim openingLiteral As LiteralControl = Me.__BuildControl__control7()
        Dim progressBar As interface_base_usercontrols_progress_textprogressbar_ascx
        Dim middleLiteral As LiteralControl
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim closingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(openingLiteral)
        progressBar = Me.__BuildControlProgressBarSharedSlots()
        parser.AddParsedSubObject(progressBar)
        middleLiteral = Me.__BuildControl__control8()
        parser.AddParsedSubObject(middleLiteral)
        label = Me.__BuildControlLabelSharedSlotsDisplay()
        parser.AddParsedSubObject(label)
        closingLiteral = Me.__BuildControl__control9()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 607, 354, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(__ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control3()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control6()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRSharedSlots() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.TRSharedSlots = row
        row.ID = "TRSharedSlots"
        Me.__BuildControl__control2(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 388, 584, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderSharedSlots() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As New SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderSharedSlots = placeHolder
        placeHolder.ID = "PlaceHolderSharedSlots"
        placeHolder.Visible = False
        Dim row As HtmlTableRow = Me.__BuildControlTRSharedSlots()
        Dim parser As IParserAccessor = placeHolder
        parser.AddParsedSubObject(row)
        Me.__PageInspector_SetTraceData(New Object() {placeHolder, Nothing, 299, 700, False})
        Return placeHolder
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1182, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelSeparateSlotsGameSlots() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        Me.LabelSeparateSlotsGameSlots = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelSeparateSlotsGameSlots"
        label.EnableViewState = False
        label.Text = "Game Slots:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 1196, 126, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1322, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim openingLiteral As LiteralControl = Me.__BuildControl__control12()
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim closingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(openingLiteral)
        label = Me.__BuildControlLabelSeparateSlotsGameSlots()
        parser.AddParsedSubObject(label)
        closingLiteral = Me.__BuildControl__control13()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 1160, 177, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            <table cellpadding=""0"" cellspacing=""0"">" & vbCrLf & "                <td>")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1370, 75, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextProgressBarSeparateSlotsGameSlots() As interface_base_usercontrols_progress_textprogressbar_ascx
        Dim progressBar As New interface_base_usercontrols_progress_textprogressbar_ascx()
        Me.TextProgressBarSeparateSlotsGameSlots = CType(progressBar, Global.Web.Base.TextProgressBar)
        progressBar.InitializeAsUserControl(Me.Page)
        progressBar.ID = "TextProgressBarSeparateSlotsGameSlots"
        Me.__PageInspector_SetTraceData(New Object() {progressBar, Nothing, 1445, 77, False})
        Return progressBar
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "                <td>&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1522, 33, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelSeparateSlotsGameSlotsDisplay() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        Me.LabelSeparateSlotsGameSlotsDisplay = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelSeparateSlotsGameSlotsDisplay"
        label.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 1555, 114, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "            </table>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1669, 37, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim openingLiteral As LiteralControl = Me.__BuildControl__control15()
        Dim progressBar As interface_base_usercontrols_progress_textprogressbar_ascx
        Dim middleLiteral As LiteralControl
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim closingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(openingLiteral)
        progressBar = Me.__BuildControlTextProgressBarSeparateSlotsGameSlots()
        parser.AddParsedSubObject(progressBar)
        middleLiteral = Me.__BuildControl__control16()
        parser.AddParsedSubObject(middleLiteral)
        label = Me.__BuildControlLabelSeparateSlotsGameSlotsDisplay()
        parser.AddParsedSubObject(label)
        closingLiteral = Me.__BuildControl__control17()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 1347, 364, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(__ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control11()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control14()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRSeparateSlotsGameSlots() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.TRSeparateSlotsGameSlots = row
        row.ID = "TRSeparateSlotsGameSlots"
        Me.__BuildControl__control10(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 1101, 621, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1810, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelSeparateSlotsVoiceSlots() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        Me.LabelSeparateSlotsVoiceSlots = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelSeparateSlotsVoiceSlots"
        label.EnableViewState = False
        label.Text = "Voice Slots:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 1824, 128, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1952, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim openingLiteral As LiteralControl = Me.__BuildControl__control20()
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim closingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(openingLiteral)
        label = Me.__BuildControlLabelSeparateSlotsVoiceSlots()
        parser.AddParsedSubObject(label)
        closingLiteral = Me.__BuildControl__control21()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 1788, 179, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            <table cellpadding=""0"" cellspacing=""0"">" & vbCrLf & "                <td>")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2000, 75, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextProgressBarSeparateSlotsVoiceSlots() As interface_base_usercontrols_progress_textprogressbar_ascx
        Dim progressBar As New interface_base_usercontrols_progress_textprogressbar_ascx()
        Me.TextProgressBarSeparateSlotsVoiceSlots = CType(progressBar, Global.Web.Base.TextProgressBar)
        progressBar.InitializeAsUserControl(Me.Page)
        progressBar.ID = "TextProgressBarSeparateSlotsVoiceSlots"
        Me.__PageInspector_SetTraceData(New Object() {progressBar, Nothing, 2075, 78, False})
        Return progressBar
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "                <td>&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2153, 33, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelSeparateSlotsVoiceSlotsDisplay() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        Me.LabelSeparateSlotsVoiceSlotsDisplay = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelSeparateSlotsVoiceSlotsDisplay"
        label.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 2186, 115, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "            </table>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2301, 37, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim openingLiteral As LiteralControl = Me.__BuildControl__control23()
        Dim progressBar As interface_base_usercontrols_progress_textprogressbar_ascx
        Dim middleLiteral As LiteralControl
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim closingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(openingLiteral)
        progressBar = Me.__BuildControlTextProgressBarSeparateSlotsVoiceSlots()
        parser.AddParsedSubObject(progressBar)
        middleLiteral = Me.__BuildControl__control24()
        parser.AddParsedSubObject(middleLiteral)
        label = Me.__BuildControlLabelSeparateSlotsVoiceSlotsDisplay()
        parser.AddParsedSubObject(label)
        closingLiteral = Me.__BuildControl__control25()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 1977, 366, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(__ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control19()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control22()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRSeparateSlotsVoiceSlots() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.TRSeparateSlotsVoiceSlots = row
        row.ID = "TRSeparateSlotsVoiceSlots"
        Me.__BuildControl__control18(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 1728, 626, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderSeparateGameVoiceSlots() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As New SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderSeparateGameVoiceSlots = placeHolder
        placeHolder.ID = "PlaceHolderSeparateGameVoiceSlots"
        placeHolder.Visible = False
        Dim gameRow As HtmlTableRow = Me.__BuildControlTRSeparateSlotsGameSlots()
        Dim voiceRow As HtmlTableRow
        Dim parser As IParserAccessor = placeHolder
        parser.AddParsedSubObject(gameRow)
        voiceRow = Me.__BuildControlTRSeparateSlotsVoiceSlots()
        parser.AddParsedSubObject(voiceRow)
        Me.__PageInspector_SetTraceData(New Object() {placeHolder, Nothing, 1001, 1380, False})
        Return placeHolder
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2561, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelAllSeparateSlotsGameSlots() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        Me.LabelAllSeparateSlotsGameSlots = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelAllSeparateSlotsGameSlots"
        label.EnableViewState = False
        label.Text = "Game Slots:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 2575, 129, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2704, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim openingLiteral As LiteralControl = Me.__BuildControl__control28()
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim closingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(openingLiteral)
        label = Me.__BuildControlLabelAllSeparateSlotsGameSlots()
        parser.AddParsedSubObject(label)
        closingLiteral = Me.__BuildControl__control29()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 2539, 180, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            <table cellpadding=""0"" cellspacing=""0"">" & vbCrLf & "                <td>")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2752, 75, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextProgressBarAllSeparateSlotsGameSlots() As interface_base_usercontrols_progress_textprogressbar_ascx
        Dim progressBar As New interface_base_usercontrols_progress_textprogressbar_ascx()
        Me.TextProgressBarAllSeparateSlotsGameSlots = CType(progressBar, Global.Web.Base.TextProgressBar)
        progressBar.InitializeAsUserControl(Me.Page)
        progressBar.ID = "TextProgressBarAllSeparateSlotsGameSlots"
        Me.__PageInspector_SetTraceData(New Object() {progressBar, Nothing, 2827, 80, False})
        Return progressBar
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "                <td>&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2907, 33, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelAllSeparateSlotsGameSlotsDisplay() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        Me.LabelAllSeparateSlotsGameSlotsDisplay = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelAllSeparateSlotsGameSlotsDisplay"
        label.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 2940, 117, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "            </table>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3057, 37, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim openingLiteral As LiteralControl = Me.__BuildControl__control31()
        Dim progressBar As interface_base_usercontrols_progress_textprogressbar_ascx
        Dim middleLiteral As LiteralControl
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim closingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(openingLiteral)
        progressBar = Me.__BuildControlTextProgressBarAllSeparateSlotsGameSlots()
        parser.AddParsedSubObject(progressBar)
        middleLiteral = Me.__BuildControl__control32()
        parser.AddParsedSubObject(middleLiteral)
        label = Me.__BuildControlLabelAllSeparateSlotsGameSlotsDisplay()
        parser.AddParsedSubObject(label)
        closingLiteral = Me.__BuildControl__control33()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 2729, 370, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control26(__ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control27()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control30()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRAllSeparateSlotsGameSlots() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.TRAllSeparateSlotsGameSlots = row
        row.ID = "TRAllSeparateSlotsGameSlots"
        Me.__BuildControl__control26(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 2477, 633, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3201, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelAllSeparateSlotsVoiceSlots() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        Me.LabelAllSeparateSlotsVoiceSlots = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelAllSeparateSlotsVoiceSlots"
        label.EnableViewState = False
        label.Text = "Voice Slots:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 3215, 131, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3346, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim openingLiteral As LiteralControl = Me.__BuildControl__control36()
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim closingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(openingLiteral)
        label = Me.__BuildControlLabelAllSeparateSlotsVoiceSlots()
        parser.AddParsedSubObject(label)
        closingLiteral = Me.__BuildControl__control37()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 3179, 182, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            <table cellpadding=""0"" cellspacing=""0"">" & vbCrLf & "                <td>")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3394, 75, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextProgressBarAllSeparateSlotsVoiceSlots() As interface_base_usercontrols_progress_textprogressbar_ascx
        Dim progressBar As New interface_base_usercontrols_progress_textprogressbar_ascx()
        Me.TextProgressBarAllSeparateSlotsVoiceSlots = CType(progressBar, Global.Web.Base.TextProgressBar)
        progressBar.InitializeAsUserControl(Me.Page)
        progressBar.ID = "TextProgressBarAllSeparateSlotsVoiceSlots"
        Me.__PageInspector_SetTraceData(New Object() {progressBar, Nothing, 3469, 81, False})
        Return progressBar
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "                <td>&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3550, 33, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelAllSeparateSlotsVoiceSlotsDisplay() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        Me.LabelAllSeparateSlotsVoiceSlotsDisplay = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelAllSeparateSlotsVoiceSlotsDisplay"
        label.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 3583, 118, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "            </table>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3701, 37, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim openingLiteral As LiteralControl = Me.__BuildControl__control39()
        Dim progressBar As interface_base_usercontrols_progress_textprogressbar_ascx
        Dim middleLiteral As LiteralControl
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim closingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(openingLiteral)
        progressBar = Me.__BuildControlTextProgressBarAllSeparateSlotsVoiceSlots()
        parser.AddParsedSubObject(progressBar)
        middleLiteral = Me.__BuildControl__control40()
        parser.AddParsedSubObject(middleLiteral)
        label = Me.__BuildControlLabelAllSeparateSlotsVoiceSlotsDisplay()
        parser.AddParsedSubObject(label)
        closingLiteral = Me.__BuildControl__control41()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 3371, 372, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control34(__ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control35()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control38()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRAllSeparateSlotsVoiceSlots() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.TRAllSeparateSlotsVoiceSlots = row
        row.ID = "TRAllSeparateSlotsVoiceSlots"
        Me.__BuildControl__control34(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 3116, 638, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3849, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelAllSeparateSlotsTeamSpeakSlots() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        Me.LabelAllSeparateSlotsTeamSpeakSlots = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelAllSeparateSlotsTeamSpeakSlots"
        label.EnableViewState = False
        label.Text = "Teamspeak Slots:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 3863, 139, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4002, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim openingLiteral As LiteralControl = Me.__BuildControl__control44()
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim closingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(openingLiteral)
        label = Me.__BuildControlLabelAllSeparateSlotsTeamSpeakSlots()
        parser.AddParsedSubObject(label)
        closingLiteral = Me.__BuildControl__control45()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 3827, 190, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            <table cellpadding=""0"" cellspacing=""0"">" & vbCrLf & "                <td>")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4050, 75, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextProgressBarAllSeparateSlotsTeamSpeakSlots() As interface_base_usercontrols_progress_textprogressbar_ascx
        Dim progressBar As New interface_base_usercontrols_progress_textprogressbar_ascx()
        Me.TextProgressBarAllSeparateSlotsTeamSpeakSlots = CType(progressBar, Global.Web.Base.TextProgressBar)
        progressBar.InitializeAsUserControl(Me.Page)
        progressBar.ID = "TextProgressBarAllSeparateSlotsTeamSpeakSlots"
        Me.__PageInspector_SetTraceData(New Object() {progressBar, Nothing, 4125, 85, False})
        Return progressBar
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "                <td>&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4210, 33, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelAllSeparateSlotsTeamSpeakSlotsDisplay() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        Me.LabelAllSeparateSlotsTeamSpeakSlotsDisplay = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelAllSeparateSlotsTeamSpeakSlotsDisplay"
        label.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 4243, 122, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control49() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "            </table>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4365, 37, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim openingLiteral As LiteralControl = Me.__BuildControl__control47()
        Dim progressBar As interface_base_usercontrols_progress_textprogressbar_ascx
        Dim middleLiteral As LiteralControl
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim closingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(openingLiteral)
        progressBar = Me.__BuildControlTextProgressBarAllSeparateSlotsTeamSpeakSlots()
        parser.AddParsedSubObject(progressBar)
        middleLiteral = Me.__BuildControl__control48()
        parser.AddParsedSubObject(middleLiteral)
        label = Me.__BuildControlLabelAllSeparateSlotsTeamSpeakSlotsDisplay()
        parser.AddParsedSubObject(label)
        closingLiteral = Me.__BuildControl__control49()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 4027, 380, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control42(__ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control43()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control46()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRAllSeparateSlotsTeamSpeakSlots() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.TRAllSeparateSlotsTeamSpeakSlots = row
        row.ID = "TRAllSeparateSlotsTeamSpeakSlots"
        Me.__BuildControl__control42(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 3760, 658, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderAllSeparateSlots() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As New SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderAllSeparateSlots = placeHolder
        placeHolder.ID = "PlaceHolderAllSeparateSlots"
        placeHolder.Visible = False
        Dim gameRow As HtmlTableRow = Me.__BuildControlTRAllSeparateSlotsGameSlots()
        Dim voiceRow, teamSpeakRow As HtmlTableRow
        Dim parser As IParserAccessor = placeHolder
        parser.AddParsedSubObject(gameRow)
        voiceRow = Me.__BuildControlTRAllSeparateSlotsVoiceSlots()
        parser.AddParsedSubObject(voiceRow)
        teamSpeakRow = Me.__BuildControlTRAllSeparateSlotsTeamSpeakSlots()
        parser.AddParsedSubObject(teamSpeakRow)
        Me.__PageInspector_SetTraceData(New Object() {placeHolder, Nothing, 2383, 2062, False})
        Return placeHolder
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(__ctrl As interface_gamehosting_usercontrols_userpackagesummary_ascx)
        Dim sharedSlots As SolneZa.SDK.Web.UI.PlaceHolder = Me.__BuildControlPlaceHolderSharedSlots()
        Dim separateGameVoiceSlots, allSeparateSlots As SolneZa.SDK.Web.UI.PlaceHolder
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(sharedSlots)
        separateGameVoiceSlots = Me.__BuildControlPlaceHolderSeparateGameVoiceSlots()
        parser.AddParsedSubObject(separateGameVoiceSlots)
        allSeparateSlots = Me.__BuildControlPlaceHolderAllSeparateSlots()
        parser.AddParsedSubObject(allSeparateSlots)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control1))
    End Sub

    Private Sub __Render__control1(__w As HtmlTextWriter, parameterContainer As Control)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/UserPackageSummary.ascx", 255, 19, False})
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(0).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/UserPackageSummary.ascx", 999, 2, True})
        __w.Write(vbCrLf)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(1).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/UserPackageSummary.ascx", 2381, 2, True})
        __w.Write(vbCrLf)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(2).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/UserPackageSummary.ascx", 4445, 2, True})
        __w.Write(vbCrLf)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/UserPackageSummary.ascx", 4447, 19, False})
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
