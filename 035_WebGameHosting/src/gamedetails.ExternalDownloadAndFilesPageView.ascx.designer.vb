Option Strict On
Option Explicit On


Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <DebuggerNonUserCode>
    Private Function __BuildControlTextBoxExternalDownloadSaveName() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxExternalDownloadSaveName = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxExternalDownloadSaveName"
        ctrl.ToolTip = "The name that will be given to the downloaded file."
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 110736
        traceData(3) = 172
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control731() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 110908
        traceData(3) = 162
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLabelExternalDownloadExtractOption() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelExternalDownloadExtractOption = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelExternalDownloadExtractOption"
        ctrl.EnableViewState = False
        ctrl.Text = "Extract File:"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 111070
        traceData(3) = 152
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control732() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 111222
        traceData(3) = 110
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlDropDownListExternalDownloadExtractOption() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim result As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListExternalDownloadExtractOption = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListExternalDownloadExtractOption"
        ctrl.EnumAssembly = "SolneZa.GameHosting.SDK"
        ctrl.EnumType = "SolneZa.GameHosting.SDK.Resources.Objects.ExternalDownloadExtractOptions"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 111332
        traceData(3) = 288
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control733() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 111620
        traceData(3) = 162
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLabelExternalDownloadScriptEngine() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelExternalDownloadScriptEngine = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelExternalDownloadScriptEngine"
        ctrl.EnableViewState = False
        ctrl.Text = "Script Engine:"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 111782
        traceData(3) = 152
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control734() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 111934
        traceData(3) = 110
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlDropDownListExternalDownloadScriptEngine() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim result As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListExternalDownloadScriptEngine = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListExternalDownloadScriptEngine"
        ctrl.DataTextField = "Name"
        ctrl.DataValueField = "ScriptEngineId"
        ctrl.ToolTip = "The type of script that you want to create."
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 112044
        traceData(3) = 271
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control735() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName Top"">" & vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 112315
        traceData(3) = 166
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLabelExternalDownloadScript() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelExternalDownloadScript = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelExternalDownloadScript"
        ctrl.EnableViewState = False
        ctrl.Text = "Post Download Script:"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 112481
        traceData(3) = 153
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control736() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue Top"">" & vbCrLf & "                            <div class=""TextAreaLargeWrapper"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 112634
        traceData(3) = 182
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlTextBoxExternalDownloadScript() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxExternalDownloadScript = ctrl
        ctrl.SkinID = "TextAreaLargeScript"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxExternalDownloadScript"
        ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.MultiLine
        ctrl.ToolTip = "Available variables: FilesFolderName, FilesFolderFullName, GameFilesPath, DownloadedFile, DownloadedFileWithoutExtension. <b><a href='http://help.example/Custom_Scripts' target='_blank' class='HyperLink'>Read this article for more information.</a></b>"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 112816
        traceData(3) = 407
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control737() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName Top"">" & vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 113223
        traceData(3) = 202
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLabelExternalDownloadLicense() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelExternalDownloadLicense = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelExternalDownloadLicense"
        ctrl.EnableViewState = False
        ctrl.Text = "License Agreement:"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 113425
        traceData(3) = 151
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control738() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue Top"">" & vbCrLf & "                            <div class=""TextAreaLargeWrapper"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 113576
        traceData(3) = 182
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlTextBoxExternalDownloadLicense() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxExternalDownloadLicense = ctrl
        ctrl.SkinID = "TextAreaLargeScript"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxExternalDownloadLicense"
        ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.MultiLine
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 113758
        traceData(3) = 142
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control739() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 113900
        traceData(3) = 96
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlPlaceHolderExternalDownload() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim result As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderExternalDownload = ctrl
        ctrl.ID = "PlaceHolderExternalDownload"
        ctrl.Visible = False
        Dim literal727 As Global.System.Web.UI.LiteralControl = __BuildControl__control727()
        Dim labelExtractOption As Global.SolneZa.SDK.Web.UI.Label
        Dim literal732 As Global.System.Web.UI.LiteralControl
        Dim dropDownExtractOption As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim literal733 As Global.System.Web.UI.LiteralControl
        Dim labelScriptEngine As Global.SolneZa.SDK.Web.UI.Label
        Dim literal734 As Global.System.Web.UI.LiteralControl
        Dim dropDownScriptEngine As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim literal735 As Global.System.Web.UI.LiteralControl
        Dim labelScript As Global.SolneZa.SDK.Web.UI.Label
        Dim literal736 As Global.System.Web.UI.LiteralControl
        Dim labelUrl As Global.SolneZa.SDK.Web.UI.Label
        Dim textBoxScript As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literal737 As Global.System.Web.UI.LiteralControl
        Dim labelLicense As Global.SolneZa.SDK.Web.UI.Label
        Dim literal738 As Global.System.Web.UI.LiteralControl
        Dim textBoxLicense As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literal739, literal728 As Global.System.Web.UI.LiteralControl
        Dim textBoxUrl As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literal729 As Global.System.Web.UI.LiteralControl
        Dim labelSaveName As Global.SolneZa.SDK.Web.UI.Label
        Dim literal730 As Global.System.Web.UI.LiteralControl
        Dim textBoxSaveName As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literal731 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal727)
        labelUrl = __BuildControlLabelExternalDownloadUrl()
        parser.AddParsedSubObject(labelUrl)
        literal728 = __BuildControl__control728()
        parser.AddParsedSubObject(literal728)
        textBoxUrl = __BuildControlTextBoxExternalDownloadUrl()
        parser.AddParsedSubObject(textBoxUrl)
        literal729 = __BuildControl__control729()
        parser.AddParsedSubObject(literal729)
        labelSaveName = __BuildControlLabelExternalDownloadSaveName()
        parser.AddParsedSubObject(labelSaveName)
        literal730 = __BuildControl__control730()
        parser.AddParsedSubObject(literal730)
        textBoxSaveName = __BuildControlTextBoxExternalDownloadSaveName()
        parser.AddParsedSubObject(textBoxSaveName)
        literal731 = __BuildControl__control731()
        parser.AddParsedSubObject(literal731)
        labelExtractOption = __BuildControlLabelExternalDownloadExtractOption()
        parser.AddParsedSubObject(labelExtractOption)
        literal732 = __BuildControl__control732()
        parser.AddParsedSubObject(literal732)
        dropDownExtractOption = __BuildControlDropDownListExternalDownloadExtractOption()
        parser.AddParsedSubObject(dropDownExtractOption)
        literal733 = __BuildControl__control733()
        parser.AddParsedSubObject(literal733)
        labelScriptEngine = __BuildControlLabelExternalDownloadScriptEngine()
        parser.AddParsedSubObject(labelScriptEngine)
        literal734 = __BuildControl__control734()
        parser.AddParsedSubObject(literal734)
        dropDownScriptEngine = __BuildControlDropDownListExternalDownloadScriptEngine()
        parser.AddParsedSubObject(dropDownScriptEngine)
        literal735 = __BuildControl__control735()
        parser.AddParsedSubObject(literal735)
        labelScript = __BuildControlLabelExternalDownloadScript()
        parser.AddParsedSubObject(labelScript)
        literal736 = __BuildControl__control736()
        parser.AddParsedSubObject(literal736)
        textBoxScript = __BuildControlTextBoxExternalDownloadScript()
        parser.AddParsedSubObject(textBoxScript)
        literal737 = __BuildControl__control737()
        parser.AddParsedSubObject(literal737)
        labelLicense = __BuildControlLabelExternalDownloadLicense()
        parser.AddParsedSubObject(labelLicense)
        literal738 = __BuildControl__control738()
        parser.AddParsedSubObject(literal738)
        textBoxLicense = __BuildControlTextBoxExternalDownloadLicense()
        parser.AddParsedSubObject(textBoxLicense)
        literal739 = __BuildControl__control739()
        parser.AddParsedSubObject(literal739)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 109710
        traceData(3) = 4311
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control740() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 114021
        traceData(3) = 201
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlPanelFilesAndDirectories() As Global.SolneZa.SDK.Web.UI.Panel
        Dim result As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelFilesAndDirectories = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelFilesAndDirectories"
        Dim literal678 As Global.System.Web.UI.LiteralControl = __BuildControl__control678()
        Dim textBoxSubAdminFiles As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literal704 As Global.System.Web.UI.LiteralControl
        Dim labelResellerFiles As Global.SolneZa.SDK.Web.UI.Label
        Dim literal705 As Global.System.Web.UI.LiteralControl
        Dim textBoxResellerFiles As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literal706 As Global.System.Web.UI.LiteralControl
        Dim labelUserFiles As Global.SolneZa.SDK.Web.UI.Label
        Dim literal707 As Global.System.Web.UI.LiteralControl
        Dim textBoxUserFiles As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literal708 As Global.System.Web.UI.LiteralControl
        Dim rowRelativeExecutable, rowFilesFolderName As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim literal716 As Global.System.Web.UI.LiteralControl
        Dim placeHolderFileIntegrity As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim literal724 As Global.System.Web.UI.LiteralControl
        Dim checkBoxSkipExeError As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim literal725 As Global.System.Web.UI.LiteralControl
        Dim checkBoxEnableExternalDownload As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim literal726 As Global.System.Web.UI.LiteralControl
        Dim placeHolderExternal As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim literal740, literal686 As Global.System.Web.UI.LiteralControl
        Dim rowDockerImage As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim literal694 As Global.System.Web.UI.LiteralControl
        Dim rowRelativeWorkingDir As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim literal702 As Global.System.Web.UI.LiteralControl
        Dim labelSubAdminFiles As Global.SolneZa.SDK.Web.UI.Label
        Dim literal703 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal678)
        rowRelativeExecutable = __BuildControlTRRelativeExecutable()
        parser.AddParsedSubObject(rowRelativeExecutable)
        literal686 = __BuildControl__control686()
        parser.AddParsedSubObject(literal686)
        rowDockerImage = __BuildControlTRDockerImage()
        parser.AddParsedSubObject(rowDockerImage)
        literal694 = __BuildControl__control694()
        parser.AddParsedSubObject(literal694)
        rowRelativeWorkingDir = __BuildControlTRRelativeWorkingDir()
        parser.AddParsedSubObject(rowRelativeWorkingDir)
        literal702 = __BuildControl__control702()
        parser.AddParsedSubObject(literal702)
        labelSubAdminFiles = __BuildControlLabelRelativeSubAdminFiles()
        parser.AddParsedSubObject(labelSubAdminFiles)
        literal703 = __BuildControl__control703()
        parser.AddParsedSubObject(literal703)
        textBoxSubAdminFiles = __BuildControlTextBoxRelativeSubAdminFiles()
        parser.AddParsedSubObject(textBoxSubAdminFiles)
        literal704 = __BuildControl__control704()
        parser.AddParsedSubObject(literal704)
        labelResellerFiles = __BuildControlLabelRelativeResellerFiles()
        parser.AddParsedSubObject(labelResellerFiles)
        literal705 = __BuildControl__control705()
        parser.AddParsedSubObject(literal705)
        textBoxResellerFiles = __BuildControlTextBoxRelativeResellerFiles()
        parser.AddParsedSubObject(textBoxResellerFiles)
        literal706 = __BuildControl__control706()
        parser.AddParsedSubObject(literal706)
        labelUserFiles = __BuildControlLabelRelativeUserFiles()
        parser.AddParsedSubObject(labelUserFiles)
        literal707 = __BuildControl__control707()
        parser.AddParsedSubObject(literal707)
        textBoxUserFiles = __BuildControlTextBoxRelativeUserFiles()
        parser.AddParsedSubObject(textBoxUserFiles)
        literal708 = __BuildControl__control708()
        parser.AddParsedSubObject(literal708)
        rowFilesFolderName = __BuildControlTRFilesFolderName()
        parser.AddParsedSubObject(rowFilesFolderName)
        literal716 = __BuildControl__control716()
        parser.AddParsedSubObject(literal716)
        placeHolderFileIntegrity = __BuildControlPlaceHolderFileIntegrityOptions()
        parser.AddParsedSubObject(placeHolderFileIntegrity)
        literal724 = __BuildControl__control724()
        parser.AddParsedSubObject(literal724)
        checkBoxSkipExeError = __BuildControlCheckBoxSkipExeError()
        parser.AddParsedSubObject(checkBoxSkipExeError)
        literal725 = __BuildControl__control725()
        parser.AddParsedSubObject(literal725)
        checkBoxEnableExternalDownload = __BuildControlCheckBoxEnableExternalDownload()
        parser.AddParsedSubObject(checkBoxEnableExternalDownload)
        literal726 = __BuildControl__control726()
        parser.AddParsedSubObject(literal726)
        placeHolderExternal = __BuildControlPlaceHolderExternalDownload()
        parser.AddParsedSubObject(placeHolderExternal)
        literal740 = __BuildControl__control740()
        parser.AddParsedSubObject(literal740)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 100363
        traceData(3) = 13878
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control741() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                " & vbCrLf & "            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 114241
        traceData(3) = 32
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlPageViewFilesAndDirectories() As Global.Telerik.Web.UI.RadPageView
        Dim result As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
        PageViewFilesAndDirectories = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageViewFilesAndDirectories"
        Dim literal677 As Global.System.Web.UI.LiteralControl = __BuildControl__control677()
        Dim panel As Global.SolneZa.SDK.Web.UI.Panel
        Dim literal741 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal677)
        panel = __BuildControlPanelFilesAndDirectories()
        parser.AddParsedSubObject(panel)
        literal741 = __BuildControl__control741()
        parser.AddParsedSubObject(literal741)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 100255
        traceData(3) = 14040
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control742() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 114295
        traceData(3) = 14
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control743() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 114389
        traceData(3) = 423
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlCheckBoxOnlyUsePrimaryIP() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxOnlyUsePrimaryIP = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxOnlyUsePrimaryIP"
        ctrl.Text = "Only use the server's primary IP"
        ctrl.ToolTip = "Enable if the game server should only use the server's primary IP. Some game servers only work correctly with the primary IP."
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 114812
        traceData(3) = 262
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control744() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 115074
        traceData(3) = 242
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function
End Class
End Namespace
