Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_permissionsbuilder_aspx
        Inherits Global.Web.Base.PermissionsBuilder
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.SessionState.IReadOnlySessionState

        Private Shared __initialized As Boolean

        Private Shared __fileDependencies As Object

        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/PermissionsBuilder.aspx"
            If Not __initialized Then
                Dim dependencies(3) As String
                dependencies(0) = "~/Interface/Base/PermissionsBuilder.aspx"
                dependencies(1) = "~/App_Themes_Code/Default/Main.master"
                dependencies(2) = "~/Interface/Base/UserControls/SessionInformation.ascx"
                dependencies(3) = "~/Interface/Base/UserControls/PermissionInfo.ascx"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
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

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "    ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 386, 6, True})
            Return ctrl
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
            Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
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

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "        <div></div>" & vbCrLf & "        <div style=""display: block; margin-left: 15px;"">" & vbCrLf & "            <table>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td valign=""top"">" & vbCrLf & "                        Permission Source:" & vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 485, 284, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxSource() As SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As SolneZa.SDK.Web.UI.TextBox = New SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxSource = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBoxSource"
            ctrl.TextMode = TextBoxMode.MultiLine
            ctrl.Columns = 100
            ctrl.Height = New Unit(100.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 769, 154, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 923, 79, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxUpdatedSource() As SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As SolneZa.SDK.Web.UI.TextBox = New SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxUpdatedSource = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBoxUpdatedSource"
            ctrl.TextMode = TextBoxMode.MultiLine
            ctrl.Columns = 100
            ctrl.Height = New Unit(100.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1002, 161, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td colspan=""3"" align=""center"">" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1163, 151, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlButtonParse() As SolneZa.SDK.Web.UI.Button
            Dim ctrl As SolneZa.SDK.Web.UI.Button = New SolneZa.SDK.Web.UI.Button()
            Me.ButtonParse = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ButtonParse"
            ctrl.Text = "Parse"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1314, 66, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1380, 26, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlButtonGetSource() As SolneZa.SDK.Web.UI.Button
            Dim ctrl As SolneZa.SDK.Web.UI.Button = New SolneZa.SDK.Web.UI.Button()
            Me.ButtonGetSource = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ButtonGetSource"
            ctrl.Text = "Get Source"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1406, 75, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td colspan=""3"" align=""center"">" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1481, 151, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                <table border=""0"">" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td colspan=""2"">")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1727, 152, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As SolneZa.SDK.Web.UI.Button
            Dim ctrl As SolneZa.SDK.Web.UI.Button = New SolneZa.SDK.Web.UI.Button()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ButtonAddGroup"
            ctrl.Text = "Add Group"
            RemoveHandler ctrl.Click, AddressOf Me.ButtonAddGroup_Click
            AddHandler ctrl.Click, AddressOf Me.ButtonAddGroup_Click
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1879, 104, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1983, 78, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As Control)
            Dim literalStart As LiteralControl = Me.__BuildControl__control9()
            Dim button As SolneZa.SDK.Web.UI.Button
            Dim literalEnd As LiteralControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literalStart)
            button = Me.__BuildControl__control10()
            parser.AddParsedSubObject(button)
            literalEnd = Me.__BuildControl__control11()
            parser.AddParsedSubObject(literalEnd)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                <tr>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2122, 122, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2358, 50, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As interface_base_usercontrols_permissioninfo_ascx
            Dim ctrl As interface_base_usercontrols_permissioninfo_ascx = New interface_base_usercontrols_permissioninfo_ascx()
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "PermissionInfo1"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2408, 58, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2466, 46, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As Control)
            Dim literalStart As LiteralControl = Me.__BuildControl__control16()
            Dim permissionInfo As interface_base_usercontrols_permissioninfo_ascx
            Dim literalEnd As LiteralControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literalStart)
            permissionInfo = Me.__BuildControl__control17()
            parser.AddParsedSubObject(permissionInfo)
            literalEnd = Me.__BuildControl__control18()
            parser.AddParsedSubObject(literalEnd)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As Repeater
            Dim ctrl As Repeater = New Repeater()
            ctrl.TemplateControl = Me
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control15))
            ctrl.ID = "RepeaterPermissions"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2244, 340, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2584, 127, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As SolneZa.SDK.Web.UI.Button
            Dim ctrl As SolneZa.SDK.Web.UI.Button = New SolneZa.SDK.Web.UI.Button()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ButtonAddPermission"
            ctrl.CommandName = "AddPermission"
            ctrl.Text = "Add Permission"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2711, 111, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                        ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2822, 42, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As SolneZa.SDK.Web.UI.Button
            Dim ctrl As SolneZa.SDK.Web.UI.Button = New SolneZa.SDK.Web.UI.Button()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ButtonDeleteGroup"
            ctrl.CommandName = "DeleteGroup"
            ctrl.Text = "Delete Group"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2864, 105, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2969, 112, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As Control)
            Dim literalRowStart As LiteralControl = Me.__BuildControl__control13()
            Dim repeaterPermissions As Repeater
            Dim literalCell As LiteralControl
            Dim buttonAddPermission As SolneZa.SDK.Web.UI.Button
            Dim literalSpace As LiteralControl
            Dim buttonDeleteGroup As SolneZa.SDK.Web.UI.Button
            Dim literalRowEnd As LiteralControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literalRowStart)
            repeaterPermissions = Me.__BuildControl__control14()
            parser.AddParsedSubObject(repeaterPermissions)
            literalCell = Me.__BuildControl__control19()
            parser.AddParsedSubObject(literalCell)
            buttonAddPermission = Me.__BuildControl__control20()
            parser.AddParsedSubObject(buttonAddPermission)
            literalSpace = Me.__BuildControl__control21()
            parser.AddParsedSubObject(literalSpace)
            buttonDeleteGroup = Me.__BuildControl__control22()
            parser.AddParsedSubObject(buttonDeleteGroup)
            literalRowEnd = Me.__BuildControl__control23()
            parser.AddParsedSubObject(literalRowEnd)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                <tr>" & vbCrLf & "                                    <td style=""background-color:Yellow"">" & vbCrLf & "                                        ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3151, 154, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3419, 50, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As interface_base_usercontrols_permissioninfo_ascx
            Dim ctrl As interface_base_usercontrols_permissioninfo_ascx = New interface_base_usercontrols_permissioninfo_ascx()
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "PermissionInfo1"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3469, 58, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3527, 46, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control27(ByVal __ctrl As Control)
            Dim literalStart As LiteralControl = Me.__BuildControl__control28()
            Dim permissionInfo As interface_base_usercontrols_permissioninfo_ascx
            Dim literalEnd As LiteralControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literalStart)
            permissionInfo = Me.__BuildControl__control29()
            parser.AddParsedSubObject(permissionInfo)
            literalEnd = Me.__BuildControl__control30()
            parser.AddParsedSubObject(literalEnd)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As Repeater
            Dim ctrl As Repeater = New Repeater()
            ctrl.TemplateControl = Me
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control27))
            ctrl.ID = "RepeaterPermissions"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3305, 340, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3645, 127, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As SolneZa.SDK.Web.UI.Button
            Dim ctrl As SolneZa.SDK.Web.UI.Button = New SolneZa.SDK.Web.UI.Button()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ButtonAddPermission"
            ctrl.CommandName = "AddPermission"
            ctrl.Text = "Add Permission"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3772, 111, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                        ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3883, 42, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As SolneZa.SDK.Web.UI.Button
            Dim ctrl As SolneZa.SDK.Web.UI.Button = New SolneZa.SDK.Web.UI.Button()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ButtonDeleteGroup"
            ctrl.CommandName = "DeleteGroup"
            ctrl.Text = "Delete Group"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3925, 105, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4030, 112, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(ByVal __ctrl As Control)
            Dim literalRowStart As LiteralControl = Me.__BuildControl__control25()
            Dim repeaterPermissions As Repeater
            Dim literalCell As LiteralControl
            Dim buttonAddPermission As SolneZa.SDK.Web.UI.Button
            Dim literalSpace As LiteralControl
            Dim buttonDeleteGroup As SolneZa.SDK.Web.UI.Button
            Dim literalRowEnd As LiteralControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literalRowStart)
            repeaterPermissions = Me.__BuildControl__control26()
            parser.AddParsedSubObject(repeaterPermissions)
            literalCell = Me.__BuildControl__control31()
            parser.AddParsedSubObject(literalCell)
            buttonAddPermission = Me.__BuildControl__control32()
            parser.AddParsedSubObject(buttonAddPermission)
            literalSpace = Me.__BuildControl__control33()
            parser.AddParsedSubObject(literalSpace)
            buttonDeleteGroup = Me.__BuildControl__control34()
            parser.AddParsedSubObject(buttonDeleteGroup)
            literalRowEnd = Me.__BuildControl__control35()
            parser.AddParsedSubObject(literalRowEnd)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                </table>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4214, 72, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control36(ByVal __ctrl As Control)
            Dim literalFooter As LiteralControl = Me.__BuildControl__control37()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literalFooter)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRepeaterGroups() As Repeater
            Dim ctrl As Repeater = New Repeater()
            Me.RepeaterGroups = ctrl
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control8))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control12))
            ctrl.AlternatingItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control24))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control36))
            ctrl.ID = "RepeaterGroups"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1632, 2712, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        </div>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4344, 94, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
            Dim ctrl As SolneZa.SDK.Web.UI.Panel = New SolneZa.SDK.Web.UI.Panel()
            Me.PanelContainer = ctrl
            ctrl.TemplateControl = Me
            ctrl.SkinID = "Panel"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PanelContainer"
            ctrl.IsHeaderContainer = True
            Dim literalStart As LiteralControl = Me.__BuildControl__control3()
            Dim repeaterGroupsControl As Repeater
            Dim literalEnd As LiteralControl
            Dim textBoxSourceControl As SolneZa.SDK.Web.UI.TextBox
            Dim literalSourceCell As LiteralControl
            Dim textBoxUpdatedSourceControl As SolneZa.SDK.Web.UI.TextBox
            Dim literalButtonsRow As LiteralControl
            Dim buttonParseControl As SolneZa.SDK.Web.UI.Button
            Dim literalButtonSpace As LiteralControl
            Dim buttonGetSourceControl As SolneZa.SDK.Web.UI.Button
            Dim literalGroupsRow As LiteralControl
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literalStart)
            textBoxSourceControl = Me.__BuildControlTextBoxSource()
            parser.AddParsedSubObject(textBoxSourceControl)
            literalSourceCell = Me.__BuildControl__control4()
            parser.AddParsedSubObject(literalSourceCell)
            textBoxUpdatedSourceControl = Me.__BuildControlTextBoxUpdatedSource()
            parser.AddParsedSubObject(textBoxUpdatedSourceControl)
            literalButtonsRow = Me.__BuildControl__control5()
            parser.AddParsedSubObject(literalButtonsRow)
            buttonParseControl = Me.__BuildControlButtonParse()
            parser.AddParsedSubObject(buttonParseControl)
            literalButtonSpace = Me.__BuildControl__control6()
            parser.AddParsedSubObject(literalButtonSpace)
            buttonGetSourceControl = Me.__BuildControlButtonGetSource()
            parser.AddParsedSubObject(buttonGetSourceControl)
            literalGroupsRow = Me.__BuildControl__control7()
            parser.AddParsedSubObject(literalGroupsRow)
            repeaterGroupsControl = Me.__BuildControlRepeaterGroups()
            parser.AddParsedSubObject(repeaterGroupsControl)
            literalEnd = Me.__BuildControl__control38()
            parser.AddParsedSubObject(literalEnd)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 392, 4065, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf)
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4457, 2, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim literalStart As LiteralControl = Me.__BuildControl__control2()
            Dim panel As SolneZa.SDK.Web.UI.Panel
            Dim literalEnd As LiteralControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literalStart)
            panel = Me.__BuildControlPanelContainer()
            parser.AddParsedSubObject(panel)
            literalEnd = Me.__BuildControl__control39()
            parser.AddParsedSubObject(literalEnd)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_base_permissionsbuilder_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/App_Themes_Code/Default/Main.master"
            __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
            __ctrl.MaintainScrollPositionOnPostBack = True
            Me.InitializeCulture()
            Me.AddContentTemplate("ContentPlaceHolderMain", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1835430655
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
