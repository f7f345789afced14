Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_serviceactions_ascx
    Inherits Global.Web.GameHosting.ServiceActions

    '''<summary>
    '''__BuildControl__control19 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control19() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 4611, 122, True)
        Return __ctrl
    End Function

    '''<summary>
    '''DropDownListServiceStartup control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlDropDownListServiceStartup() As Global.SolneZa.SDK.Web.UI.DropDownList

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList
        __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList
        Me.DropDownListServiceStartup = __ctrl

        '
        '__ctrl
        '
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListServiceStartup"
        __ctrl.EnumAssembly = "SolneZa.SDK"
        __ctrl.EnumType = "SolneZa.SDK.Resources.Objects.ServiceStartup"

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 4733, 274, False)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control20 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control20() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5007, 182, True)
        Return __ctrl
    End Function

    '''<summary>
    '''LabelPriority control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelPriority() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelPriority = __ctrl

        '
        '__ctrl
        '
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelPriority"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Priority:"

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5189, 127, False)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control21 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control21() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5316, 122, True)
        Return __ctrl
    End Function

    '''<summary>
    '''DropDownListServicePriority control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlDropDownListServicePriority() As Global.SolneZa.SDK.Web.UI.DropDownList

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList
        __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList
        Me.DropDownListServicePriority = __ctrl

        '
        '__ctrl
        '
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListServicePriority"
        __ctrl.EnumAssembly = "SolneZa.SDK"
        __ctrl.EnumType = "SolneZa.SDK.Resources.Objects.ProcessPriorityClass"

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5438, 281, False)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control22 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control22() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5719, 92, True)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control25 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control25() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5898, 34, True)
        Return __ctrl
    End Function

    '''<summary>
    '''LabelAffinity control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelAffinity() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelAffinity = __ctrl

        '
        '__ctrl
        '
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelAffinity"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Affinity:"

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5932, 127, False)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control26 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control26() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6059, 30, True)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control24 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control24() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control25()
        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlLabelAffinity()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control26()
        __parser.AddParsedSubObject(__ctrl3)

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5876, 218, False)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control28 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control28() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6147, 34, True)
        Return __ctrl
    End Function

    '''<summary>
    '''ServiceAffinity control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlServiceAffinity() As Global.ASP.interface_base_usercontrols_objectselection_serviceaffinity_ascx

        Dim __ctrl As Global.ASP.interface_base_usercontrols_objectselection_serviceaffinity_ascx
        __ctrl = New Global.ASP.interface_base_usercontrols_objectselection_serviceaffinity_ascx
        Me.ServiceAffinity = __ctrl

        '
        '__ctrl
        '
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "ServiceAffinity"

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6181, 59, False)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control29 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control29() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6240, 30, True)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control27 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control27() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control28()
        Dim __ctrl2 As Global.ASP.interface_base_usercontrols_objectselection_serviceaffinity_ascx
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlServiceAffinity()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control29()
        __parser.AddParsedSubObject(__ctrl3)

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6124, 151, False)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control23 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control23(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control24()
        __ctrl.Add(__ctrl1)
        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control27()
        __ctrl.Add(__ctrl2)

    End Sub

    '''<summary>
    '''TRAffinity control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTRAffinity() As Global.System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow
        Me.TRAffinity = __ctrl

        '
        '__ctrl
        '
        __ctrl.ID = "TRAffinity"
        Me.__BuildControl__control23(__ctrl.Cells)

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5811, 495, False)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control30 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control30() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""Centered"" colspan=""2"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6306, 300, True)
        Return __ctrl
    End Function

    '''<summary>
    '''ButtonChangeAdvancedSettings control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlButtonChangeAdvancedSettings() As Global.SolneZa.SDK.Web.UI.Button

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Button
        __ctrl = New Global.SolneZa.SDK.Web.UI.Button
        Me.ButtonChangeAdvancedSettings = __ctrl

        '
        '__ctrl
        '
        __ctrl.SkinID = "OKButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ButtonChangeAdvancedSettings"
        __ctrl.Text = "Change"
        __ctrl.ConfirmMessage = "Are you sure you want save these settings?"

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6606, 163, False)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control31 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control31() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6769, 114, True)
        Return __ctrl
    End Function

    '''<summary>
    '''PanelAdvancedSettings control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlPanelAdvancedSettings() As Global.SolneZa.SDK.Web.UI.Panel

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Panel
        __ctrl = New Global.SolneZa.SDK.Web.UI.Panel
        Me.PanelAdvancedSettings = __ctrl

        '
        '__ctrl
        '
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PanelAdvancedSettings"
        __ctrl.Visible = False
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control18()
        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        Dim __ctrl4 As Global.SolneZa.SDK.Web.UI.Button
        Dim __ctrl5 As Global.System.Web.UI.LiteralControl
        Dim __ctrl6 As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl7 As Global.System.Web.UI.LiteralControl
        Dim __ctrl8 As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl9 As Global.System.Web.UI.LiteralControl
        Dim __ctrl10 As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl11 As Global.System.Web.UI.LiteralControl
        Dim __ctrl12 As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl13 As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl6 = Me.__BuildControlLabelStartup()
        __parser.AddParsedSubObject(__ctrl6)
        __ctrl7 = Me.__BuildControl__control19()
        __parser.AddParsedSubObject(__ctrl7)
        __ctrl8 = Me.__BuildControlDropDownListServiceStartup()
        __parser.AddParsedSubObject(__ctrl8)
        __ctrl9 = Me.__BuildControl__control20()
        __parser.AddParsedSubObject(__ctrl9)
        __ctrl10 = Me.__BuildControlLabelPriority()
        __parser.AddParsedSubObject(__ctrl10)
        __ctrl11 = Me.__BuildControl__control21()
        __parser.AddParsedSubObject(__ctrl11)
        __ctrl12 = Me.__BuildControlDropDownListServicePriority()
        __parser.AddParsedSubObject(__ctrl12)
        __ctrl13 = Me.__BuildControl__control22()
        __parser.AddParsedSubObject(__ctrl13)
        __ctrl2 = Me.__BuildControlTRAffinity()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control30()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = Me.__BuildControlButtonChangeAdvancedSettings()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControl__control31()
        __parser.AddParsedSubObject(__ctrl5)

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 4049, 2853, False)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control32 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control32() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6902, 149, True)
        Return __ctrl
    End Function

    '''<summary>
    '''PlaceHolderAdvancedSettings control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlPlaceHolderAdvancedSettings() As Global.SolneZa.SDK.Web.UI.PlaceHolder

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.PlaceHolder
        __ctrl = New Global.SolneZa.SDK.Web.UI.PlaceHolder
        Me.PlaceHolderAdvancedSettings = __ctrl

        '
        '__ctrl
        '
        __ctrl.ID = "PlaceHolderAdvancedSettings"
        __ctrl.RequiredPermissions = "({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,-1,8})({d3b2aa93-7e2b-4e0d-8080-67d" &
            "14b2fa8a9,15,16,1})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,17,16,2})({d3b2aa93-7e2" &
            "b-4e0d-8080-67d14b2fa8a9,-1,64,1024})"
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control16()
        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        Dim __ctrl4 As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl5 As Global.SolneZa.SDK.Web.UI.Panel
        Dim __ctrl6 As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlLinkButtonAdvancedSettings()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control17()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = Me.__BuildControlLabelAdvancedSettings()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControlPanelAdvancedSettings()
        __parser.AddParsedSubObject(__ctrl5)
        __ctrl6 = Me.__BuildControl__control32()
        __parser.AddParsedSubObject(__ctrl6)

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 3258, 3818, False)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control33 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control33() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldValue Top"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 7613, 73, True)
        Return __ctrl
    End Function

    '''<summary>
    '''LinkButtonChangeSlots control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLinkButtonChangeSlots() As Global.SolneZa.SDK.Web.UI.LinkButton

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton
        __ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton
        Me.LinkButtonChangeSlots = __ctrl

        '
        '__ctrl
        '
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonChangeSlots"
        __ctrl.EnableViewState = False
        __ctrl.Text = "[ Change Slots ]"

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 7686, 157, False)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control34 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control34() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue Top"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 7843, 78, True)
        Return __ctrl
    End Function

    '''<summary>
    '''LabelChangeSlotsHint control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelChangeSlotsHint() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelChangeSlotsHint = __ctrl

        '
        '__ctrl
        '
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelChangeSlotsHint"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Change the slots assigned to this service."

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 7921, 167, False)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control35 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control35() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 8177, 375, True)
        Return __ctrl
    End Function

    '''<summary>
    '''LabelSlots control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelSlots() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelSlots = __ctrl

        '
        '__ctrl
        '
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelSlots"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Slots:"

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 8552, 121, False)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control36 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control36() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue NoWrap"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 8673, 129, True)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control37 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control37(ByVal __ctrl As Global.Telerik.Web.UI.InputClientEvents)

        __ctrl.OnValueChanged = "slotsChanged"

    End Sub

    '''<summary>
    '''NumericTextBoxSlots control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlNumericTextBoxSlots() As Global.SolneZa.SDK.Web.UI.NumericTextBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox
        Me.NumericTextBoxSlots = __ctrl

        '
        '__ctrl
        '
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxSlots"
        __ctrl.ToolTip = "The number of slots allowed for this service."
        Me.__BuildControl__control37(__ctrl.ClientEvents)

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 8802, 297, False)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control38 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control38() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 9099, 34, True)
        Return __ctrl
    End Function

    '''<summary>
    '''LabelPackageSlots control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelPackageSlots() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelPackageSlots = __ctrl

        '
        '__ctrl
        '
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelPackageSlots"

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 9133, 90, False)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control39 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control39() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl("&nbsp;" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 9223, 40, True)
        Return __ctrl
    End Function

    '''<summary>
    '''LabelMaxSlotsReminder control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelMaxSlotsReminder() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelMaxSlotsReminder = __ctrl

        '
        '__ctrl
        '
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.EnableViewState = False
        __ctrl.ID = "LabelMaxSlotsReminder"
        __ctrl.CssClass = "LabelWarning"
        __ctrl.Text = ""
        __ctrl.Visible = False

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 9263, 151, False)
        Return __ctrl
    End Function

End Class
End Namespace
