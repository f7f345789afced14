Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.Web.UI

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_gameguide_ascx
    Inherits Global.Web.GameHosting.GameGuide

    Private Shared __initialized As Boolean
    Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/GameGuide.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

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

    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "<div>" & vbCrLf & "    <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""2"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 289, 248, True})
        Return ctrl
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
        Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        End If
        Return Nothing
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelStepInfo() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As New SolneZa.SDK.Web.UI.Label()
        LabelStepInfo = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelStepInfo"
        ctrl.HtmlEncode = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 537, 90, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf & "    <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 627, 380, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolder1() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolder1 = ctrl
        ctrl.ID = "PlaceHolder1"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1007, 88, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1095, 6, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As LiteralControl
        Dim ctrl As New LiteralControl("       " & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1174, 75, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelServer() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As New SolneZa.SDK.Web.UI.Label()
        LabelServer = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelServer"
        ctrl.Text = "Server:"
        ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1249, 123, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1372, 74, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlServers1() As interface_base_usercontrols_objectselection_servers_ascx
        Dim ctrl As New interface_base_usercontrols_objectselection_servers_ascx()
        Servers1 = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "Servers1"
        CType(ctrl, IAttributeAccessor).SetAttribute("AddEmptyItem", "true")
        CType(ctrl, IAttributeAccessor).SetAttribute("UseDefaultDataSource", "false")
        ctrl.AutoDataBind = False
        ctrl.ToolTip = "Select the server where the game files are located."
        ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1446, 196, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As LiteralControl
        Dim ctrl As New LiteralControl("  " & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1642, 104, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelGameFolder() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As New SolneZa.SDK.Web.UI.Label()
        LabelGameFolder = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelGameFolder"
        ctrl.Text = "Game Folder:"
        ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1746, 132, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1878, 74, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelGameFilesPath() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As New SolneZa.SDK.Web.UI.Label()
        LabelGameFilesPath = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelGameFilesPath"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1952, 91, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As LiteralControl
        Dim ctrl As New LiteralControl("&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2043, 6, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListGameFolder() As SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListGameFolder = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListGameFolder"
        ctrl.DataValueField = "FullName"
        ctrl.DataTextField = "Name"
        ctrl.ToolTip = "Select the folder where the game files are located."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2049, 225, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2274, 40, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolder2() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolder2 = ctrl
        ctrl.ID = "PlaceHolder2"
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control5())
        parser.AddParsedSubObject(Me.__BuildControlLabelServer())
        parser.AddParsedSubObject(Me.__BuildControl__control6())
        parser.AddParsedSubObject(Me.__BuildControlServers1())
        parser.AddParsedSubObject(Me.__BuildControl__control7())
        parser.AddParsedSubObject(Me.__BuildControlLabelGameFolder())
        parser.AddParsedSubObject(Me.__BuildControl__control8())
        parser.AddParsedSubObject(Me.__BuildControlLabelGameFilesPath())
        parser.AddParsedSubObject(Me.__BuildControl__control9())
        parser.AddParsedSubObject(Me.__BuildControlDropDownListGameFolder())
        parser.AddParsedSubObject(Me.__BuildControl__control10())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1101, 1238, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2339, 6, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2418, 68, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelExecutable() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As New SolneZa.SDK.Web.UI.Label()
        LabelExecutable = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelExecutable"
        ctrl.Text = "Executable:"
        ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2486, 131, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2617, 74, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListExecutable() As SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListExecutable = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListExecutable"
        ctrl.ToolTip = "Select the game's executable."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2691, 156, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2847, 84, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCommandLine() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As New SolneZa.SDK.Web.UI.Label()
        LabelCommandLine = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCommandLine"
        ctrl.Text = "Commandline:"
        ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2931, 133, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As LiteralControl
        Dim ctrl As New LiteralControl("</td>" & vbCrLf & "            <td class=""FieldValue"">")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3064, 42, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCommandLine() As SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New SolneZa.SDK.Web.UI.TextBox()
        TextBoxCommandLine = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxCommandLine"
        ctrl.ToolTip = "Enter the game's commandline. Replace the IP, ports and other values with the variables specified above."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3106, 212, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As LiteralControl
        Dim ctrl As New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3318, 26, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolder3() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolder3 = ctrl
        ctrl.ID = "PlaceHolder3"
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control12())
        parser.AddParsedSubObject(Me.__BuildControlLabelExecutable())
        parser.AddParsedSubObject(Me.__BuildControl__control13())
        parser.AddParsedSubObject(Me.__BuildControlDropDownListExecutable())
        parser.AddParsedSubObject(Me.__BuildControl__control14())
        parser.AddParsedSubObject(Me.__BuildControlLabelCommandLine())
        parser.AddParsedSubObject(Me.__BuildControl__control15())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxCommandLine())
        parser.AddParsedSubObject(Me.__BuildControl__control16())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2345, 1024, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3369, 6, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3448, 68, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelConfigFile() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As New SolneZa.SDK.Web.UI.Label()
        LabelConfigFile = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelConfigFile"
        ctrl.Text = "Configuration File:"
        ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3516, 139, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3655, 74, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListConfigFile() As SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListConfigFile = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListConfigFile"
        ctrl.ToolTip = "Select the game's main configuration file."
        ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3729, 189, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName Top"">")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3918, 88, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelConfigFileContents() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As New SolneZa.SDK.Web.UI.Label()
        LabelConfigFileContents = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelConfigFileContents"
        ctrl.Text = "Contents:"
        ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4006, 137, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As LiteralControl
        Dim ctrl As New LiteralControl("</td>" & vbCrLf & "            <td class=""FieldValue Top"" style=""width:500px;"">")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4143, 67, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxConfigFileContents() As SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New SolneZa.SDK.Web.UI.TextBox()
        TextBoxConfigFileContents = ctrl
        ctrl.SkinID = "TextAreaLargeScript"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxConfigFileContents"
        ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
        ctrl.ToolTip = "Replace the IP, ports and other values with the variables specified above."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4210, 222, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As LiteralControl
        Dim ctrl As New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4432, 26, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolder4() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolder4 = ctrl
        ctrl.ID = "PlaceHolder4"
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control18())
        parser.AddParsedSubObject(Me.__BuildControlLabelConfigFile())
        parser.AddParsedSubObject(Me.__BuildControl__control19())
        parser.AddParsedSubObject(Me.__BuildControlDropDownListConfigFile())
        parser.AddParsedSubObject(Me.__BuildControl__control20())
        parser.AddParsedSubObject(Me.__BuildControlLabelConfigFileContents())
        parser.AddParsedSubObject(Me.__BuildControl__control21())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxConfigFileContents())
        parser.AddParsedSubObject(Me.__BuildControl__control22())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3375, 1108, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4483, 6, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4562, 68, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelGamePort() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As New SolneZa.SDK.Web.UI.Label()
        LabelGamePort = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelGamePort"
        ctrl.EnableViewState = False
        ctrl.Text = "Game Port:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4630, 128, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4758, 74, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxGamePort() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxGamePort = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxGamePort"
        ctrl.EmptyMessage = "0"
        ctrl.ToolTip = "The default game port used by the game server."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4832, 218, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5050, 102, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelQueryPort() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As New SolneZa.SDK.Web.UI.Label()
        LabelQueryPort = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelQueryPort"
        ctrl.EnableViewState = False
        ctrl.Text = "Query Port:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5152, 130, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5282, 74, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxQueryPort() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxQueryPort = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxQueryPort"
        ctrl.EmptyMessage = "0"
        ctrl.ToolTip = "The default query port used by the game server."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5356, 220, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5576, 102, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelRconPort() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As New SolneZa.SDK.Web.UI.Label()
        LabelRconPort = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelRconPort"
        ctrl.EnableViewState = False
        ctrl.Text = "RCon Port:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5678, 128, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5806, 74, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxRConPort() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxRConPort = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxRConPort"
        ctrl.EmptyMessage = "0"
        ctrl.ToolTip = "The default rcon port used by the game server."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5880, 218, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6098, 102, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelQueryProtocol() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As New SolneZa.SDK.Web.UI.Label()
        LabelQueryProtocol = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelQueryProtocol"
        ctrl.EnableViewState = False
        ctrl.Text = "Query Protocol:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6200, 138, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6338, 74, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListQueryProtocol() As SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListQueryProtocol = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListQueryProtocol"
        ctrl.ToolTip = "Select the type of query used to get the status of the game server. If there is no compatible query try using 'Config file parser'. This will attempt to read server rules directly from the game's config files."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6412, 335, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6747, 40, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolder5() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolder5 = ctrl
        ctrl.ID = "PlaceHolder5"
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control24())
        parser.AddParsedSubObject(Me.__BuildControlLabelGamePort())
        parser.AddParsedSubObject(Me.__BuildControl__control25())
        parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxGamePort())
        parser.AddParsedSubObject(Me.__BuildControl__control26())
        parser.AddParsedSubObject(Me.__BuildControlLabelQueryPort())
        parser.AddParsedSubObject(Me.__BuildControl__control27())
        parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxQueryPort())
        parser.AddParsedSubObject(Me.__BuildControl__control28())
        parser.AddParsedSubObject(Me.__BuildControlLabelRconPort())
        parser.AddParsedSubObject(Me.__BuildControl__control29())
        parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxRConPort())
        parser.AddParsedSubObject(Me.__BuildControl__control30())
        parser.AddParsedSubObject(Me.__BuildControlLabelQueryProtocol())
        parser.AddParsedSubObject(Me.__BuildControl__control31())
        parser.AddParsedSubObject(Me.__BuildControlDropDownListQueryProtocol())
        parser.AddParsedSubObject(Me.__BuildControl__control32())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4489, 2323, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""2"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6812, 171, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                    <p>")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7059, 25, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlMessage1() As SolneZa.SDK.Web.UI.Message
        Dim ctrl As New SolneZa.SDK.Web.UI.Message()
        Message1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "Message1"
        ctrl.UseToolTip = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7084, 89, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As LiteralControl
        Dim ctrl As New LiteralControl("</p>" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7173, 26, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButtonBack() As SolneZa.SDK.Web.UI.Button
        Dim ctrl As New SolneZa.SDK.Web.UI.Button()
        ButtonBack = ctrl
        ctrl.SkinID = "NormalButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "ButtonBack"
        ctrl.Text = "Back"
        ctrl.Visible = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7199, 102, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7301, 22, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButtonNext() As SolneZa.SDK.Web.UI.Button
        Dim ctrl As New SolneZa.SDK.Web.UI.Button()
        ButtonNext = ctrl
        ctrl.SkinID = "NormalButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "ButtonNext"
        ctrl.Text = "Next"
        ctrl.DefaultButton = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7323, 107, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7430, 22, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButtonFinish() As SolneZa.SDK.Web.UI.Button
        Dim ctrl As New SolneZa.SDK.Web.UI.Button()
        ButtonFinish = ctrl
        ctrl.SkinID = "SaveButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "ButtonFinish"
        ctrl.Text = "Finish"
        ctrl.Visible = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7452, 104, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                    <p>")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7556, 25, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkAdvanced() As SolneZa.SDK.Web.UI.HyperLink
        Dim ctrl As New SolneZa.SDK.Web.UI.HyperLink()
        HyperLinkAdvanced = ctrl
        ctrl.SkinID = "HyperLinkCommand"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "HyperLinkAdvanced"
        ctrl.Text = "[ Go to Advanced Configuration ]"
        ctrl.NavigateUrl = "~/Interface/GameHosting/CreateGame.aspx"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7581, 203, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As LiteralControl
        Dim ctrl As New LiteralControl("</p>" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7784, 22, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelButtons() As SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New SolneZa.SDK.Web.UI.Panel()
        PanelButtons = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelButtons"
        ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control34())
        parser.AddParsedSubObject(Me.__BuildControlMessage1())
        parser.AddParsedSubObject(Me.__BuildControl__control35())
        parser.AddParsedSubObject(Me.__BuildControlButtonBack())
        parser.AddParsedSubObject(Me.__BuildControl__control36())
        parser.AddParsedSubObject(Me.__BuildControlButtonNext())
        parser.AddParsedSubObject(Me.__BuildControl__control37())
        parser.AddParsedSubObject(Me.__BuildControlButtonFinish())
        parser.AddParsedSubObject(Me.__BuildControl__control38())
        parser.AddParsedSubObject(Me.__BuildControlHyperLinkAdvanced())
        parser.AddParsedSubObject(Me.__BuildControl__control39())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6983, 842, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "</div>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7825, 58, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelConfiguration() As SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New SolneZa.SDK.Web.UI.Panel()
        PanelConfiguration = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelConfiguration"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control2())
        parser.AddParsedSubObject(Me.__BuildControlLabelStepInfo())
        parser.AddParsedSubObject(Me.__BuildControl__control3())
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolder1())
        parser.AddParsedSubObject(Me.__BuildControl__control4())
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolder2())
        parser.AddParsedSubObject(Me.__BuildControl__control11())
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolder3())
        parser.AddParsedSubObject(Me.__BuildControl__control17())
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolder4())
        parser.AddParsedSubObject(Me.__BuildControl__control23())
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolder5())
        parser.AddParsedSubObject(Me.__BuildControl__control33())
        parser.AddParsedSubObject(Me.__BuildControlPanelButtons())
        parser.AddParsedSubObject(Me.__BuildControl__control40())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 232, 7670, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_gameguide_ascx)
        Dim panel As SolneZa.SDK.Web.UI.Panel = Me.__BuildControlPanelConfiguration()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(panel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
