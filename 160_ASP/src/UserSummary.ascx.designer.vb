Option Strict On
Option Explicit On

Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports Telerik.Web.UI

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_usercontrols_usersummary_ascx
        Inherits Global.Web.Base.UserSummary

        Private Shared __initialized As Boolean
        Private Shared __PageInspector_BeginRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
        Private Shared __PageInspector_EndRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/UserSummary.ascx"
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
        Protected Shadows ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "TableUserList"
            Return updated
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
            Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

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

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "TableSubAdminList"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As AjaxUpdatedControlsCollection)
            Dim first As AjaxUpdatedControl = Me.__BuildControl__control5()
            __ctrl.Add(first)
            Dim second As AjaxUpdatedControl = Me.__BuildControl__control6()
            __ctrl.Add(second)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As AjaxSetting
            Dim setting As New AjaxSetting()
            setting.AjaxControlID = "LinkButtonViewUsers"
            Me.__BuildControl__control4(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "TableUserList"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "TableSubAdminList"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As AjaxUpdatedControlsCollection)
            Dim first As AjaxUpdatedControl = Me.__BuildControl__control9()
            __ctrl.Add(first)
            Dim second As AjaxUpdatedControl = Me.__BuildControl__control10()
            __ctrl.Add(second)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As AjaxSetting
            Dim setting As New AjaxSetting()
            setting.AjaxControlID = "LinkButtonViewSubAdmins"
            Me.__BuildControl__control8(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As AjaxSettingsCollection)
            Dim first As AjaxSetting = Me.__BuildControl__control3()
            __ctrl.Add(first)
            Dim second As AjaxSetting = Me.__BuildControl__control7()
            __ctrl.Add(second)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxManager1() As RadAjaxManagerProxy
            Dim proxy As New RadAjaxManagerProxy()
            Me.RadAjaxManager1 = proxy
            proxy.ID = "RadAjaxManager1"
            Me.__BuildControl__control2(proxy.AjaxSettings)
            Me.__PageInspector_SetTraceData(New Object() {proxy, Nothing, 219, 770, False})
            Return proxy
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1134, 14, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As LiteralControl
            Dim literal As New LiteralControl("Sub Users:")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1240, 10, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelUserCount() As SolneZa.SDK.Web.UI.Label
            Dim countLabel As New SolneZa.SDK.Web.UI.Label()
            Me.LabelUserCount = countLabel
            countLabel.SkinID = "Label"
            countLabel.ApplyStyleSheetSkin(Me.Page)
            countLabel.ID = "LabelUserCount"
            countLabel.EnableViewState = False
            Dim text As LiteralControl = Me.__BuildControl__control14()
            Dim parser As IParserAccessor = countLabel
            parser.AddParsedSubObject(text)
            Me.__PageInspector_SetTraceData(New Object() {countLabel, Nothing, 1148, 121, False})
            Return countLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName Top SolneZa_VerticalSpacer")
            Dim space As LiteralControl = Me.__BuildControl__control13()
            Dim countLabel As SolneZa.SDK.Web.UI.Label
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(space)
            countLabel = Me.__BuildControlLabelUserCount()
            parser.AddParsedSubObject(countLabel)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 1085, 189, False})
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1309, 14, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelUserCountDisplay() As SolneZa.SDK.Web.UI.Label
            Dim displayLabel As New SolneZa.SDK.Web.UI.Label()
            Me.LabelUserCountDisplay = displayLabel
            displayLabel.SkinID = "Label"
            displayLabel.ApplyStyleSheetSkin(Me.Page)
            displayLabel.ID = "LabelUserCountDisplay"
            displayLabel.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {displayLabel, Nothing, 1323, 118, False})
            Return displayLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1441, 14, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1637, 26, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As LiteralControl
            Dim literal As New LiteralControl("[ View ]")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1770, 8, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLinkButtonViewUsers() As SolneZa.SDK.Web.UI.LinkButton
            Dim viewButton As New SolneZa.SDK.Web.UI.LinkButton()
            Me.LinkButtonViewUsers = viewButton
            viewButton.SkinID = "LinkButton"
            viewButton.ApplyStyleSheetSkin(Me.Page)
            viewButton.ID = "LinkButtonViewUsers"
            viewButton.EnableViewState = False
            Dim text As LiteralControl = Me.__BuildControl__control23()
            Dim parser As IParserAccessor = viewButton
            parser.AddParsedSubObject(text)
            Me.__PageInspector_SetTraceData(New Object() {viewButton, Nothing, 1663, 139, False})
            Return viewButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "Top")
            Dim space As LiteralControl = Me.__BuildControl__control22()
            Dim viewButton As SolneZa.SDK.Web.UI.LinkButton
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(space)
            viewButton = Me.__BuildControlLinkButtonViewUsers()
            parser.AddParsedSubObject(viewButton)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 1621, 186, False})
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal __ctrl As HtmlTableCellCollection)
            Dim cell As HtmlTableCell = Me.__BuildControl__control21()
            __ctrl.Add(cell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlTableRow
            Dim row As New HtmlTableRow()
            Me.__BuildControl__control20(row.Cells)
            Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 1595, 235, False})
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control18(ByVal __ctrl As HtmlTableRowCollection)
            Dim row As HtmlTableRow = Me.__BuildControl__control19()
            __ctrl.Add(row)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTableUserList() As HtmlTable
            Dim table As New HtmlTable()
            Me.TableUserList = table
            table.CellPadding = 0
            table.CellSpacing = 0
            table.Border = 0
            table.ID = "TableUserList"
            table.EnableViewState = False
            CType(table, IAttributeAccessor).SetAttribute("class", "Table")
            Me.__BuildControl__control18(table.Rows)
            Me.__PageInspector_SetTraceData(New Object() {table, Nothing, 1455, 397, False})
            Return table
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1852, 14, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "Centered Top")
            Dim firstSpace As LiteralControl = Me.__BuildControl__control16()
            Dim displayLabel As SolneZa.SDK.Web.UI.Label
            Dim secondSpace As LiteralControl
            Dim table As HtmlTable
            Dim lastSpace As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(firstSpace)
            displayLabel = Me.__BuildControlLabelUserCountDisplay()
            parser.AddParsedSubObject(displayLabel)
            secondSpace = Me.__BuildControl__control17()
            parser.AddParsedSubObject(secondSpace)
            table = Me.__BuildControlTableUserList()
            parser.AddParsedSubObject(table)
            lastSpace = Me.__BuildControl__control24()
            parser.AddParsedSubObject(lastSpace)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 1284, 587, False})
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As HtmlTableCellCollection)
            Dim first As HtmlTableCell = Me.__BuildControl__control12()
            __ctrl.Add(first)
            Dim second As HtmlTableCell = Me.__BuildControl__control15()
            __ctrl.Add(second)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTRUserCount() As HtmlTableRow
            Dim row As New HtmlTableRow()
            Me.TRUserCount = row
            row.ID = "TRUserCount"
            Me.__BuildControl__control11(row.Cells)
            Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 1039, 843, False})
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1987, 14, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As LiteralControl
            Dim literal As New LiteralControl("Sub Administrators:")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2097, 19, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelSubAdminCount() As SolneZa.SDK.Web.UI.Label
            Dim countLabel As New SolneZa.SDK.Web.UI.Label()
            Me.LabelSubAdminCount = countLabel
            countLabel.SkinID = "Label"
            countLabel.ApplyStyleSheetSkin(Me.Page)
            countLabel.ID = "LabelSubAdminCount"
            countLabel.EnableViewState = False
            Dim text As LiteralControl = Me.__BuildControl__control28()
            Dim parser As IParserAccessor = countLabel
            parser.AddParsedSubObject(text)
            Me.__PageInspector_SetTraceData(New Object() {countLabel, Nothing, 2001, 134, False})
            Return countLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName Top SolneZa_VerticalSpacer")
            Dim space As LiteralControl = Me.__BuildControl__control27()
            Dim countLabel As SolneZa.SDK.Web.UI.Label
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(space)
            countLabel = Me.__BuildControlLabelSubAdminCount()
            parser.AddParsedSubObject(countLabel)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 1938, 202, False})
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2175, 14, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelSubAdminCountDisplay() As SolneZa.SDK.Web.UI.Label
            Dim displayLabel As New SolneZa.SDK.Web.UI.Label()
            Me.LabelSubAdminCountDisplay = displayLabel
            displayLabel.SkinID = "Label"
            displayLabel.ApplyStyleSheetSkin(Me.Page)
            displayLabel.ID = "LabelSubAdminCountDisplay"
            displayLabel.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {displayLabel, Nothing, 2189, 122, False})
            Return displayLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2311, 14, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2511, 26, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As LiteralControl
            Dim literal As New LiteralControl("[ View ]")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2648, 8, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLinkButtonViewSubAdmins() As SolneZa.SDK.Web.UI.LinkButton
            Dim viewButton As New SolneZa.SDK.Web.UI.LinkButton()
            Me.LinkButtonViewSubAdmins = viewButton
            viewButton.SkinID = "LinkButton"
            viewButton.ApplyStyleSheetSkin(Me.Page)
            viewButton.ID = "LinkButtonViewSubAdmins"
            viewButton.EnableViewState = False
            Dim text As LiteralControl = Me.__BuildControl__control37()
            Dim parser As IParserAccessor = viewButton
            parser.AddParsedSubObject(text)
            Me.__PageInspector_SetTraceData(New Object() {viewButton, Nothing, 2537, 143, False})
            Return viewButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "Top")
            Dim space As LiteralControl = Me.__BuildControl__control36()
            Dim viewButton As SolneZa.SDK.Web.UI.LinkButton
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(space)
            viewButton = Me.__BuildControlLinkButtonViewSubAdmins()
            parser.AddParsedSubObject(viewButton)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 2495, 190, False})
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control34(ByVal __ctrl As HtmlTableCellCollection)
            Dim cell As HtmlTableCell = Me.__BuildControl__control35()
            __ctrl.Add(cell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As HtmlTableRow
            Dim row As New HtmlTableRow()
            Me.__BuildControl__control34(row.Cells)
            Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 2469, 239, False})
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control32(ByVal __ctrl As HtmlTableRowCollection)
            Dim row As HtmlTableRow = Me.__BuildControl__control33()
            __ctrl.Add(row)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTableSubAdminList() As HtmlTable
            Dim table As New HtmlTable()
            Me.TableSubAdminList = table
            table.CellPadding = 0
            table.CellSpacing = 0
            table.Border = 0
            table.ID = "TableSubAdminList"
            table.EnableViewState = False
            CType(table, IAttributeAccessor).SetAttribute("class", "Table")
            Me.__BuildControl__control32(table.Rows)
            Me.__PageInspector_SetTraceData(New Object() {table, Nothing, 2325, 405, False})
            Return table
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2730, 10, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "Centered Top")
            Dim firstSpace As LiteralControl = Me.__BuildControl__control30()
            Dim displayLabel As SolneZa.SDK.Web.UI.Label
            Dim secondSpace As LiteralControl
            Dim table As HtmlTable
            Dim lastSpace As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(firstSpace)
            displayLabel = Me.__BuildControlLabelSubAdminCountDisplay()
            parser.AddParsedSubObject(displayLabel)
            secondSpace = Me.__BuildControl__control31()
            parser.AddParsedSubObject(secondSpace)
            table = Me.__BuildControlTableSubAdminList()
            parser.AddParsedSubObject(table)
            lastSpace = Me.__BuildControl__control38()
            parser.AddParsedSubObject(lastSpace)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 2150, 595, False})
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control25(ByVal __ctrl As HtmlTableCellCollection)
            Dim first As HtmlTableCell = Me.__BuildControl__control26()
            __ctrl.Add(first)
            Dim second As HtmlTableCell = Me.__BuildControl__control29()
            __ctrl.Add(second)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTRSubAdminCount() As HtmlTableRow
            Dim row As New HtmlTableRow()
            Me.TRSubAdminCount = row
            row.ID = "TRSubAdminCount"
            Me.__BuildControl__control25(row.Cells)
            Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 1888, 868, False})
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_usersummary_ascx)
            Dim proxy As RadAjaxManagerProxy = Me.__BuildControlRadAjaxManager1()
            Dim userRow As HtmlTableRow
            Dim subAdminRow As HtmlTableRow
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(proxy)
            userRow = Me.__BuildControlTRUserCount()
            parser.AddParsedSubObject(userRow)
            subAdminRow = Me.__BuildControlTRSubAdminCount()
            parser.AddParsedSubObject(subAdminRow)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control1))
        End Sub

        Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/UserSummary.ascx", 989, 2, True})
            __w.Write(vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/UserSummary.ascx", 991, 19, False})
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(1).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/UserSummary.ascx", 1882, 6, True})
            __w.Write(vbCrLf & "    ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(2).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/UserSummary.ascx", 2756, 2, True})
            __w.Write(vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/UserSummary.ascx", 2758, 19, False})
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
