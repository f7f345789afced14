Option Strict On
Option Explicit On


Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelReinstallUserTemplate() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim control As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelReinstallUserTemplate = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.EnableViewState = False
        control.ID = "LabelReinstallUserTemplate"
        control.Text = "Reinstall User Template:"
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 228551
        traceData(3) = 155
        traceData(4) = False
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1376() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim control As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 228706
        traceData(3) = 122
        traceData(4) = True
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListReinstallUserTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim result As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim control As New Global.SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListReinstallUserTemplate = control
        control.SkinID = "DropDownList"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "DropDownListReinstallUserTemplate"
        control.DataTextField = "Name"
        control.DataValueField = "UniqueKeyValue"
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 228828
        traceData(3) = 180
        traceData(4) = False
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1377() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim control As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 229008
        traceData(3) = 182
        traceData(4) = True
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelReinstallAdminTemplate() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim control As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelReinstallAdminTemplate = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.EnableViewState = False
        control.ID = "LabelReinstallAdminTemplate"
        control.Text = "Reinstall Admin Template:"
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 229190
        traceData(3) = 157
        traceData(4) = False
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1378() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim control As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 229347
        traceData(3) = 122
        traceData(4) = True
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListReinstallAdminTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim result As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim control As New Global.SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListReinstallAdminTemplate = control
        control.SkinID = "DropDownList"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "DropDownListReinstallAdminTemplate"
        control.DataTextField = "Name"
        control.DataValueField = "UniqueKeyValue"
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 229469
        traceData(3) = 181
        traceData(4) = False
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1379() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim control As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "            ")
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 229650
        traceData(3) = 283
        traceData(4) = True
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPageViewMailTemplates() As Global.Telerik.Web.UI.RadPageView
        Dim result As Global.Telerik.Web.UI.RadPageView
        Dim control As New Global.Telerik.Web.UI.RadPageView()
        Me.PageViewMailTemplates = control
        control.SkinID = "RadPageView"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "PageViewMailTemplates"
        Dim literal1371 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1371()
        Dim labelReinstallUser As Global.SolneZa.SDK.Web.UI.Label
        Dim literal1376 As Global.System.Web.UI.LiteralControl
        Dim dropDownReinstallUser As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim literal1377 As Global.System.Web.UI.LiteralControl
        Dim labelReinstallAdmin As Global.SolneZa.SDK.Web.UI.Label
        Dim literal1378 As Global.System.Web.UI.LiteralControl
        Dim dropDownReinstallAdmin As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim literal1379 As Global.System.Web.UI.LiteralControl
        Dim labelInstallUser As Global.SolneZa.SDK.Web.UI.Label
        Dim literal1372 As Global.System.Web.UI.LiteralControl
        Dim dropDownInstallUser As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim literal1373 As Global.System.Web.UI.LiteralControl
        Dim labelInstallAdmin As Global.SolneZa.SDK.Web.UI.Label
        Dim literal1374 As Global.System.Web.UI.LiteralControl
        Dim dropDownInstallAdmin As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim literal1375 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = control
        parser.AddParsedSubObject(literal1371)
        labelInstallUser = Me.__BuildControlLabelInstallUserTemplate()
        parser.AddParsedSubObject(labelInstallUser)
        literal1372 = Me.__BuildControl__control1372()
        parser.AddParsedSubObject(literal1372)
        dropDownInstallUser = Me.__BuildControlDropDownListInstallUserTemplate()
        parser.AddParsedSubObject(dropDownInstallUser)
        literal1373 = Me.__BuildControl__control1373()
        parser.AddParsedSubObject(literal1373)
        labelInstallAdmin = Me.__BuildControlLabelInstallAdminTemplate()
        parser.AddParsedSubObject(labelInstallAdmin)
        literal1374 = Me.__BuildControl__control1374()
        parser.AddParsedSubObject(literal1374)
        dropDownInstallAdmin = Me.__BuildControlDropDownListInstallAdminTemplate()
        parser.AddParsedSubObject(dropDownInstallAdmin)
        literal1375 = Me.__BuildControl__control1375()
        parser.AddParsedSubObject(literal1375)
        labelReinstallUser = Me.__BuildControlLabelReinstallUserTemplate()
        parser.AddParsedSubObject(labelReinstallUser)
        literal1376 = Me.__BuildControl__control1376()
        parser.AddParsedSubObject(literal1376)
        dropDownReinstallUser = Me.__BuildControlDropDownListReinstallUserTemplate()
        parser.AddParsedSubObject(dropDownReinstallUser)
        literal1377 = Me.__BuildControl__control1377()
        parser.AddParsedSubObject(literal1377)
        labelReinstallAdmin = Me.__BuildControlLabelReinstallAdminTemplate()
        parser.AddParsedSubObject(labelReinstallAdmin)
        literal1378 = Me.__BuildControl__control1378()
        parser.AddParsedSubObject(literal1378)
        dropDownReinstallAdmin = Me.__BuildControlDropDownListReinstallAdminTemplate()
        parser.AddParsedSubObject(dropDownReinstallAdmin)
        literal1379 = Me.__BuildControl__control1379()
        parser.AddParsedSubObject(literal1379)
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 226823
        traceData(3) = 3132
        traceData(4) = False
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1380() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim control As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 229955
        traceData(3) = 14
        traceData(4) = True
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1381() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim control As New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 230052
        traceData(3) = 18
        traceData(4) = True
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1382() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim control As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 230126
        traceData(3) = 463
        traceData(4) = True
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxEnableFastDownload() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim control As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxEnableFastDownload = control
        control.SkinID = "CheckBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "CheckBoxEnableFastDownload"
        control.Text = "Enable fast downloads"
        control.ToolTip = "Enable or disable fast downloads for this game."
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 230589
        traceData(3) = 175
        traceData(4) = False
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1383() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim control As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 230764
        traceData(3) = 270
        traceData(4) = True
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxFastDownloadRequiresHttps() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim control As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxFastDownloadRequiresHttps = control
        control.SkinID = "CheckBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "CheckBoxFastDownloadRequiresHttps"
        control.Text = "Requires HTTPS"
        control.ToolTip = "Check if this game requires HTTPS for fast downloads."
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 231034
        traceData(3) = 181
        traceData(4) = False
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1384() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim control As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 231215
        traceData(3) = 182
        traceData(4) = True
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelFastDownloadRoot() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim control As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelFastDownloadRoot = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelFastDownloadRoot"
        control.EnableViewState = False
        control.Text = "Relative Root Directory:"
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 231397
        traceData(3) = 150
        traceData(4) = False
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1385() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim control As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 231547
        traceData(3) = 122
        traceData(4) = True
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxFastDownloadRoot() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim control As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxFastDownloadRoot = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxFastDownloadRoot"
        control.MaxLength = 255
        control.ToolTip = "The relative path to the root directory used for fast downloads. If you don't know what value to enter leave blank."
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 231669
        traceData(3) = 244
        traceData(4) = False
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1386() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim control As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 231913
        traceData(3) = 182
        traceData(4) = True
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelFastDownloadUrl() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim control As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelFastDownloadUrl = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelFastDownloadUrl"
        control.EnableViewState = False
        control.Text = "Fast Download URL:"
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 232095
        traceData(3) = 143
        traceData(4) = False
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1387() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim control As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 232238
        traceData(3) = 122
        traceData(4) = True
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxFastDownloadUrl() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim control As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxFastDownloadUrl = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxFastDownloadUrl"
        control.Text = "$[FastDownloadBaseUrl]/"
        control.MaxLength = 255
        control.ToolTip = "The expression used to generate the download URL. Use the $[FastDownloadBaseUrl] variable. For example: $[FastDownloadBaseUrl]/cstrike"
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 232360
        traceData(3) = 293
        traceData(4) = False
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1388() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim control As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 232653
        traceData(3) = 182
        traceData(4) = True
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelFastDownloadFiles() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim control As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelFastDownloadFiles = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelFastDownloadFiles"
        control.EnableViewState = False
        control.Text = "Files to Sync:"
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 232835
        traceData(3) = 141
        traceData(4) = False
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1389() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim control As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 232976
        traceData(3) = 122
        traceData(4) = True
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxFastDownloadFiles() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim control As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxFastDownloadFiles = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxFastDownloadFiles"
        control.ToolTip = "Enter the files that will be available for fast download. Wildcards are supported. If a relative path is specified it must be relative to the fast downloads root directory. You can specify more than one file or extension by separating with ';'. Use '-r' with relative paths to also match files in subfolders. For example cstrike/maps/* -r;*.txt"
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 233098
        traceData(3) = 458
        traceData(4) = False
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1390() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim control As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 233556
        traceData(3) = 182
        traceData(4) = True
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelFastDownloadExcludeFiles() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim control As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelFastDownloadExcludeFiles = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelFastDownloadExcludeFiles"
        control.EnableViewState = False
        control.Text = "Exclude Files:"
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 233738
        traceData(3) = 148
        traceData(4) = False
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1391() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim control As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 233886
        traceData(3) = 122
        traceData(4) = True
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxFastDownloadExcludeFiles() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim control As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxFastDownloadExcludeFiles = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxFastDownloadExcludeFiles"
        control.ToolTip = "Enter the files that will not be available for fast download separated by ';'. For example you can enter name of maps that are included by default."
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 234008
        traceData(3) = 268
        traceData(4) = False
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1392() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim control As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim page As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 234276
        traceData(3) = 270
        traceData(4) = True
        page.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function
End Class
End Namespace
