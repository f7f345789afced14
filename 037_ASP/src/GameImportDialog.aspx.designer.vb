Imports System.Web.Profile
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports Telerik.Web.UI

Namespace ASP

    Public Class interface_gamehosting_gameimportdialog_aspx
        Inherits Global.Web.GameHosting.GameImportDialog
        Implements IRequiresSessionState, IReadOnlySessionState

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/GameImportDialog.aspx"
        End Sub

        Protected ReadOnly Property Profile() As DefaultProfile
            Get
                Return CType(Me.Context.Profile, DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Protected Shadows ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
        End Sub

        Private Sub BuildControlTree(ByVal page As interface_gamehosting_gameimportdialog_aspx)
            page.Title = ""
            page.MasterPageFile = "~/App_Themes_Code/Default/Dialog.master"
            page.PageId = 35
            page.IsDialog = True
            page.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
            page.MaintainScrollPositionOnPostBack = True
            Me.InitializeCulture()
            Me.AddContentTemplate("ContentPlaceHolderMain", New CompiledTemplateBuilder(AddressOf BuildContent1))
            Dim parser As IParserAccessor = page
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        Private Sub BuildContent1(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(NewTemplateLiteral(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildRadAjaxManager1())
            parser.AddParsedSubObject(NewTemplateLiteral(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildPanelImport())
            parser.AddParsedSubObject(NewTemplateLiteral(vbCrLf))
        End Sub

        Private Function NewTemplateLiteral(ByVal text As String) As LiteralControl
            Dim literal As New LiteralControl(text)
            literal.TemplateControl = Me
            Return literal
        End Function

        Private Function BuildRadAjaxManager1() As RadAjaxManagerProxy
            Dim proxy As New RadAjaxManagerProxy()
            RadAjaxManager1 = proxy
            proxy.TemplateControl = Me
            proxy.ID = "RadAjaxManager1"
            For Each controlId As String In New String() {"RadioButtonImportV1", "RadioButtonImportV2", "RadioButtonNewGame", "RadioButtonUpdateGame", "ButtonImport"}
                Dim setting As New AjaxSetting()
                setting.AjaxControlID = controlId
                Dim updated As New AjaxUpdatedControl()
                updated.ControlID = "PanelImport"
                setting.UpdatedControls.Add(updated)
                proxy.AjaxSettings.Add(setting)
            Next
            Return proxy
        End Function

        Private Function BuildLabel(ByVal id As String, ByVal text As String) As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me)
            label.ID = id
            label.EnableViewState = False
            label.Text = text
            Return label
        End Function

        Private Function BuildRadioButton(ByVal id As String, ByVal text As String, ByVal groupName As String, ByVal checked As Boolean, ByVal toolTip As String) As Global.SolneZa.SDK.Web.UI.RadioButton
            Dim radio As New Global.SolneZa.SDK.Web.UI.RadioButton()
            radio.SkinID = "RadioButton"
            radio.ApplyStyleSheetSkin(Me)
            radio.ID = id
            radio.Text = text
            radio.GroupName = groupName
            If checked Then
                radio.Checked = True
            End If
            radio.AutoPostBack = True
            radio.ToolTip = toolTip
            Return radio
        End Function

        Private Shared Function BuildCell(ByVal cssClass As String, ByVal ParamArray children As Object()) As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            Dim accessor As IAttributeAccessor = cell
            accessor.SetAttribute("class", cssClass)
            Dim parser As IParserAccessor = cell
            For Each child As Object In children
                parser.AddParsedSubObject(child)
            Next
            Return cell
        End Function

        Private Function BuildTRGameId() As HtmlTableRow
            Dim row As New HtmlTableRow()
            TRGameId = row
            row.ID = "TRGameId"
            row.Visible = False

            LabelGameId = BuildLabel("LabelGameId", "Update Game:")
            row.Cells.Add(BuildCell("FieldName", LabelGameId))

            Dim dropDown As New Global.SolneZa.SDK.Web.UI.DropDownList()
            DropDownListUpdateGame = dropDown
            dropDown.SkinID = "DropDownList"
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "DropDownListUpdateGame"
            dropDown.DataTextField = "NameWithOperatingSystem"
            dropDown.DataValueField = "GameId"
            row.Cells.Add(BuildCell("FieldValue", dropDown))

            Return row
        End Function

        Private Function BuildTRv2Features() As HtmlTableRow
            Dim row As New HtmlTableRow()
            TRv2Features = row
            row.ID = "TRv2Features"

            LabelImportFeatures = BuildLabel("LabelImportFeatures", "Features:")
            row.Cells.Add(BuildCell("FieldName Top", _
                New LiteralControl(vbCrLf & "                    "), _
                LabelImportFeatures, _
                New LiteralControl(vbCrLf & "                ")))

            Dim placeHolder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
            PlaceHolderImportFeatures = placeHolder
            placeHolder.ID = "PlaceHolderImportFeatures"
            placeHolder.FlagColumns = 3
            row.Cells.Add(BuildCell("FieldValue", _
                New LiteralControl(vbCrLf & "                    "), _
                placeHolder, _
                New LiteralControl(vbCrLf & "                ")))

            Return row
        End Function

        Private Function BuildTRv1Features() As HtmlTableRow
            Dim row As New HtmlTableRow()
            TRv1Features = row
            row.ID = "TRv1Features"
            row.Visible = False
            row.Cells.Add(BuildCell("FieldName", New LiteralControl("                    " & vbCrLf & "                ")))
            row.Cells.Add(BuildCell("FieldValue", New LiteralControl(vbCrLf & "                ")))
            Return row
        End Function

        Private Function BuildPanelImport() As Global.SolneZa.SDK.Web.UI.Panel
            Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
            PanelImport = panel
            panel.TemplateControl = Me
            panel.SkinID = "Panel"
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "PanelImport"

            Dim parser As IParserAccessor = panel

            parser.AddParsedSubObject(New LiteralControl(vbCrLf & _
                "        <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & _
                "            <tr>" & vbCrLf & _
                "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & _
                "                </td>" & vbCrLf & _
                "            </tr>" & vbCrLf & _
                "            <tr>" & vbCrLf & _
                "                <td class=""FieldName"">" & vbCrLf & _
                "                    "))

            LabelImportVersion = BuildLabel("LabelImportVersion", "Version:")
            parser.AddParsedSubObject(LabelImportVersion)

            parser.AddParsedSubObject(New LiteralControl(vbCrLf & _
                "                </td>" & vbCrLf & _
                "                <td class=""FieldValue"">" & vbCrLf & _
                "                    "))

            RadioButtonImportV2 = BuildRadioButton("RadioButtonImportV2", "SolneZa v2 Configuration", "SaveVersion", True, "Import a SolneZa v2 configuration.")
            parser.AddParsedSubObject(RadioButtonImportV2)

            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))

            RadioButtonImportV1 = BuildRadioButton("RadioButtonImportV1", "SolneZa v1 Configuration", "SaveVersion", False, "Import a SolneZa v1 configuration.")
            parser.AddParsedSubObject(RadioButtonImportV1)

            parser.AddParsedSubObject(New LiteralControl(vbCrLf & _
                "                </td>" & vbCrLf & _
                "            </tr>" & vbCrLf & _
                "            <tr>" & vbCrLf & _
                "                <td class=""FieldName"">" & vbCrLf & _
                "                </td>" & vbCrLf & _
                "                <td class=""FieldValue"">" & vbCrLf & _
                "                    "))

            RadioButtonNewGame = BuildRadioButton("RadioButtonNewGame", "Save as new game", "SaveType", True, "A new game is created.")
            parser.AddParsedSubObject(RadioButtonNewGame)

            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))

            RadioButtonUpdateGame = BuildRadioButton("RadioButtonUpdateGame", "Overwrite existing game", "SaveType", False, "The game's selected features are deleted and the new features is imported.")
            parser.AddParsedSubObject(RadioButtonUpdateGame)

            parser.AddParsedSubObject(New LiteralControl(vbCrLf & _
                "                </td>" & vbCrLf & _
                "            </tr>" & vbCrLf & _
                "            "))

            parser.AddParsedSubObject(BuildTRGameId())

            parser.AddParsedSubObject(New LiteralControl(vbCrLf & _
                "            <tr>" & vbCrLf & _
                "                <td class=""FieldName"">" & vbCrLf & _
                "                    "))

            LabelGameConfiguration = BuildLabel("LabelGameConfiguration", "File:")
            parser.AddParsedSubObject(LabelGameConfiguration)

            parser.AddParsedSubObject(New LiteralControl(vbCrLf & _
                "                </td>" & vbCrLf & _
                "                <td class=""FieldValue"">" & vbCrLf & _
                "                    "))

            Dim fileUpload As New System.Web.UI.WebControls.FileUpload()
            FileUploadGameConfiguration = fileUpload
            fileUpload.ApplyStyleSheetSkin(Me)
            fileUpload.ID = "FileUploadGameConfiguration"
            parser.AddParsedSubObject(fileUpload)

            parser.AddParsedSubObject(New LiteralControl(vbCrLf & _
                "                </td>" & vbCrLf & _
                "            </tr>" & vbCrLf & _
                "            "))

            parser.AddParsedSubObject(BuildTRv2Features())

            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))

            parser.AddParsedSubObject(BuildTRv1Features())

            parser.AddParsedSubObject(New LiteralControl(vbCrLf & _
                "            <tr>" & vbCrLf & _
                "                <td class=""SolneZa_VerticalSpacer"" colspan=""2""></td>" & vbCrLf & _
                "            </tr>" & vbCrLf & _
                "            <tr>" & vbCrLf & _
                "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"" align=""center"">"))

            Dim button As New Global.SolneZa.SDK.Web.UI.Button()
            ButtonImport = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "ButtonImport"
            button.Text = "Import"
            parser.AddParsedSubObject(button)

            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & _
                "            </tr>" & vbCrLf & _
                "            <tr>" & vbCrLf & _
                "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"" align=""center"">"))

            Dim message As New Global.SolneZa.SDK.Web.UI.Message()
            Message1 = message
            message.ApplyStyleSheetSkin(Me)
            message.ID = "Message1"
            parser.AddParsedSubObject(message)

            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & _
                "            </tr>" & vbCrLf & _
                "        </table>" & vbCrLf & _
                "    "))

            Return panel
        End Function
    End Class
End Namespace
