Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_usercontrols_gamemapdetails_ascx
        Inherits Global.Web.GameHosting.GameMapDetails

        Private Shared __initialized As Boolean

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/GameMapDetails.ascx"
            If Not __initialized Then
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
        Private Function __BuildControlRadAjaxManager1() As Telerik.Web.UI.RadAjaxManagerProxy
            Dim proxy As New Telerik.Web.UI.RadAjaxManagerProxy()
            RadAjaxManager1 = proxy
            proxy.ID = "RadAjaxManager1"
            Return proxy
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTabMapInfo() As Telerik.Web.UI.RadTab
            Dim tab As New Telerik.Web.UI.RadTab()
            TabMapInfo = tab
            tab.ApplyStyleSheetSkin(Me.Page)
            tab.Text = "General Information"
            tab.PageViewID = "PageViewMapInformation"
            CType(tab, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabMapInfo")
            tab.Visible = False
            Return tab
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal tabs As Telerik.Web.UI.RadTabCollection)
            Dim tab As Telerik.Web.UI.RadTab = __BuildControlTabMapInfo()
            tabs.Add(tab)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadTabStripMapDetails() As Telerik.Web.UI.RadTabStrip
            Dim tabStrip As New Telerik.Web.UI.RadTabStrip()
            RadTabStripMapDetails = tabStrip
            tabStrip.SkinID = "RadTabStrip"
            tabStrip.ApplyStyleSheetSkin(Me.Page)
            tabStrip.ID = "RadTabStripMapDetails"
            tabStrip.MultiPageID = "RadMultiPageMapDetails"
            tabStrip.SelectedIndex = 0
            tabStrip.ValidationGroup = "Map"
            __BuildControl__control4(tabStrip.Tabs)
            Return tabStrip
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
            Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
            TabToolBar1 = toolBar
            toolBar.InitializeAsUserControl(Me.Page)
            toolBar.ID = "TabToolBar1"
            Return toolBar
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "        <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelMapPackName() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelMapPackName = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelMapPackName"
            label.Text = "Name:"
            label.EnableViewState = False
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxMapPackName() As SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
            TextBoxMapPackName = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxMapPackName"
            textBox.MaxLength = 100
            textBox.DefaultFocus = True
            textBox.ToolTip = "Specify the name shown to the user."
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                    <div class=""Validator"">")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidatorMapPackName() As SolneZa.SDK.Web.UI.RequiredFieldValidator
            Dim validator As New SolneZa.SDK.Web.UI.RequiredFieldValidator()
            RequiredFieldValidatorMapPackName = validator
            validator.ApplyStyleSheetSkin(Me.Page)
            validator.ID = "RequiredFieldValidatorMapPackName"
            validator.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
            validator.ControlToValidate = "TextBoxMapPackName"
            validator.ValidationGroup = "Map"
            validator.ErrorMessage = "The map pack's name is required."
            validator.SetFocusOnError = True
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl("</div>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"" valign=""top"">" & vbCrLf & "                    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelComments() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelComments = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelComments"
            label.EnableViewState = False
            label.Text = "Comments:"
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxComments() As SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
            TextBoxComments = textBox
            textBox.SkinID = "TextAreaWrap"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxComments"
            textBox.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            textBox.ToolTip = "Comments for this map pack."
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelMapPackType() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelMapPackType = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelMapPackType"
            label.Text = "Type:"
            label.EnableViewState = False
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListType() As SolneZa.SDK.Web.UI.DropDownList
            Dim dropDown As New SolneZa.SDK.Web.UI.DropDownList()
            DropDownListType = dropDown
            dropDown.SkinID = "DropDownList"
            dropDown.ApplyStyleSheetSkin(Me.Page)
            dropDown.ID = "DropDownListType"
            dropDown.EnumAssembly = "SolneZa.GameHosting.SDK"
            dropDown.EnumType = "SolneZa.GameHosting.SDK.Resources.Objects.MapPackType"
            dropDown.AutoPostBack = True
            Return dropDown
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelCompressedFile() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelCompressedFile = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelCompressedFile"
            label.Text = "File:"
            label.EnableViewState = False
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim leading As System.Web.UI.LiteralControl = __BuildControl__control19()
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(leading)
            parser.AddParsedSubObject(__BuildControlLabelCompressedFile())
            parser.AddParsedSubObject(__BuildControl__control20())
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxCompressedFile() As SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
            TextBoxCompressedFile = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxCompressedFile"
            textBox.MaxLength = 255
            textBox.DefaultFocus = True
            textBox.ToolTip = "Specify name of the compressed file that contains the maps. The file should be placed in GameFiles\GameFolder\TCA.Maps\."
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leading As System.Web.UI.LiteralControl = __BuildControl__control22()
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(leading)
            parser.AddParsedSubObject(__BuildControlTextBoxCompressedFile())
            parser.AddParsedSubObject(__BuildControl__control23())
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal cells As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control18()
            cells.Add(nameCell)
            Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control21()
            cells.Add(valueCell)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTRCompressedFile() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim row As New System.Web.UI.HtmlControls.HtmlTableRow()
            TRCompressedFile = row
            row.ID = "TRCompressedFile"
            __BuildControl__control17(row.Cells)
            Return row
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelFileExtensions() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelFileExtensions = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelFileExtensions"
            label.Text = "File Extensions:"
            label.EnableViewState = False
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim leading As System.Web.UI.LiteralControl = __BuildControl__control27()
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(leading)
            parser.AddParsedSubObject(__BuildControlLabelFileExtensions())
            parser.AddParsedSubObject(__BuildControl__control28())
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxFileExtensions() As SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
            TextBoxFileExtensions = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxFileExtensions"
            textBox.MaxLength = 255
            textBox.DefaultFocus = True
            textBox.ToolTip = "Specify the extensions of the map files. The files should be placed in GameFiles\GameFolder\TCA.Maps\. You can specify more than one extension by separating with ';'. For example: *.pk3;*.bsp"
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leading As System.Web.UI.LiteralControl = __BuildControl__control30()
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(leading)
            parser.AddParsedSubObject(__BuildControlTextBoxFileExtensions())
            parser.AddParsedSubObject(__BuildControl__control31())
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control25(ByVal cells As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control26()
            cells.Add(nameCell)
            Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control29()
            cells.Add(valueCell)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTRFileExtensions() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim row As New System.Web.UI.HtmlControls.HtmlTableRow()
            TRFileExtensions = row
            row.ID = "TRFileExtensions"
            __BuildControl__control25(row.Cells)
            Return row
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelExtractPath() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelExtractPath = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelExtractPath"
            label.Text = "Extract Path:"
            label.EnableViewState = False
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim leading As System.Web.UI.LiteralControl = __BuildControl__control35()
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(leading)
            parser.AddParsedSubObject(__BuildControlLabelExtractPath())
            parser.AddParsedSubObject(__BuildControl__control36())
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxExtractPath() As SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
            TextBoxExtractPath = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxExtractPath"
            textBox.MaxLength = 255
            textBox.DefaultFocus = True
            textBox.ToolTip = "Specify the path relative to the game server's root directory where the file will be extracted. Set blank to extract to the game server's root directory."
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leading As System.Web.UI.LiteralControl = __BuildControl__control38()
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(leading)
            parser.AddParsedSubObject(__BuildControlTextBoxExtractPath())
            parser.AddParsedSubObject(__BuildControl__control39())
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control33(ByVal cells As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control34()
            cells.Add(nameCell)
            Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control37()
            cells.Add(valueCell)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTRExtractPath() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim row As New System.Web.UI.HtmlControls.HtmlTableRow()
            TRExtractPath = row
            row.ID = "TRExtractPath"
            __BuildControl__control33(row.Cells)
            Return row
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelCopyPath() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelCopyPath = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelCopyPath"
            label.Text = "Copy Path:"
            label.EnableViewState = False
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim leading As System.Web.UI.LiteralControl = __BuildControl__control43()
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(leading)
            parser.AddParsedSubObject(__BuildControlLabelCopyPath())
            parser.AddParsedSubObject(__BuildControl__control44())
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxCopyPath() As SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
            TextBoxCopyPath = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxCopyPath"
            textBox.MaxLength = 255
            textBox.DefaultFocus = True
            textBox.ToolTip = "Specify the path relative to the game server's root directory where the files will be copied."
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leading As System.Web.UI.LiteralControl = __BuildControl__control46()
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(leading)
            parser.AddParsedSubObject(__BuildControlTextBoxCopyPath())
            parser.AddParsedSubObject(__BuildControl__control47())
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control41(ByVal cells As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control42()
            cells.Add(nameCell)
            Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control45()
            cells.Add(valueCell)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTRCopyPath() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim row As New System.Web.UI.HtmlControls.HtmlTableRow()
            TRCopyPath = row
            row.ID = "TRCopyPath"
            __BuildControl__control41(row.Cells)
            Return row
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxExtractFiles() As SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As New SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxExtractFiles = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.Checked = True
            checkBox.ID = "CheckBoxExtractFiles"
            checkBox.Text = "Extract files"
            checkBox.ToolTip = "Specify if the files with supported compression formats will be extracted."
            Return checkBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "                ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leading As System.Web.UI.LiteralControl = __BuildControl__control52()
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(leading)
            parser.AddParsedSubObject(__BuildControlCheckBoxExtractFiles())
            parser.AddParsedSubObject(__BuildControl__control53())
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control49(ByVal cells As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control50()
            cells.Add(nameCell)
            Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control51()
            cells.Add(valueCell)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTRExtractFiles() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim row As New System.Web.UI.HtmlControls.HtmlTableRow()
            TRExtractFiles = row
            row.ID = "TRExtractFiles"
            __BuildControl__control49(row.Cells)
            Return row
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRecordInformation1() As interface_base_usercontrols_recordinformation_ascx
            Dim recordInformation As New interface_base_usercontrols_recordinformation_ascx()
            RecordInformation1 = recordInformation
            recordInformation.InitializeAsUserControl(Me.Page)
            recordInformation.ID = "RecordInformation1"
            Return recordInformation
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control55() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelInfoContainer() As SolneZa.SDK.Web.UI.Panel
            Dim panel As New SolneZa.SDK.Web.UI.Panel()
            PanelInfoContainer = panel
            panel.ApplyStyleSheetSkin(Me.Page)
            panel.ID = "PanelInfoContainer"
            Dim leading As System.Web.UI.LiteralControl = __BuildControl__control9()
            Dim parser As System.Web.UI.IParserAccessor = panel
            parser.AddParsedSubObject(leading)
            parser.AddParsedSubObject(__BuildControlLabelMapPackName())
            parser.AddParsedSubObject(__BuildControl__control10())
            parser.AddParsedSubObject(__BuildControlTextBoxMapPackName())
            parser.AddParsedSubObject(__BuildControl__control11())
            parser.AddParsedSubObject(__BuildControlRequiredFieldValidatorMapPackName())
            parser.AddParsedSubObject(__BuildControl__control12())
            parser.AddParsedSubObject(__BuildControlLabelComments())
            parser.AddParsedSubObject(__BuildControl__control13())
            parser.AddParsedSubObject(__BuildControlTextBoxComments())
            parser.AddParsedSubObject(__BuildControl__control14())
            parser.AddParsedSubObject(__BuildControlLabelMapPackType())
            parser.AddParsedSubObject(__BuildControl__control15())
            parser.AddParsedSubObject(__BuildControlDropDownListType())
            parser.AddParsedSubObject(__BuildControl__control16())
            parser.AddParsedSubObject(__BuildControlTRCompressedFile())
            parser.AddParsedSubObject(__BuildControl__control24())
            parser.AddParsedSubObject(__BuildControlTRFileExtensions())
            parser.AddParsedSubObject(__BuildControl__control32())
            parser.AddParsedSubObject(__BuildControlTRExtractPath())
            parser.AddParsedSubObject(__BuildControl__control40())
            parser.AddParsedSubObject(__BuildControlTRCopyPath())
            parser.AddParsedSubObject(__BuildControl__control48())
            parser.AddParsedSubObject(__BuildControlTRExtractFiles())
            parser.AddParsedSubObject(__BuildControl__control54())
            parser.AddParsedSubObject(__BuildControlRecordInformation1())
            parser.AddParsedSubObject(__BuildControl__control55())
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control56() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "    ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPageViewMapInformation() As Telerik.Web.UI.RadPageView
            Dim pageView As New Telerik.Web.UI.RadPageView()
            PageViewMapInformation = pageView
            pageView.SkinID = "RadPageView"
            pageView.ApplyStyleSheetSkin(Me.Page)
            pageView.ID = "PageViewMapInformation"
            Dim leading As System.Web.UI.LiteralControl = __BuildControl__control8()
            Dim parser As System.Web.UI.IParserAccessor = pageView
            parser.AddParsedSubObject(leading)
            parser.AddParsedSubObject(__BuildControlPanelInfoContainer())
            parser.AddParsedSubObject(__BuildControl__control56())
            Return pageView
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadMultiPageMapDetails() As Telerik.Web.UI.RadMultiPage
            Dim multiPage As New Telerik.Web.UI.RadMultiPage()
            RadMultiPageMapDetails = multiPage
            multiPage.SkinID = "RadMultiPage"
            multiPage.ApplyStyleSheetSkin(Me.Page)
            multiPage.ID = "RadMultiPageMapDetails"
            multiPage.SelectedIndex = 0
            Dim leading As System.Web.UI.LiteralControl = __BuildControl__control7()
            Dim parser As System.Web.UI.IParserAccessor = multiPage
            parser.AddParsedSubObject(leading)
            parser.AddParsedSubObject(__BuildControlPageViewMapInformation())
            parser.AddParsedSubObject(__BuildControl__control57())
            Return multiPage
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
            Dim panel As New SolneZa.SDK.Web.UI.Panel()
            PanelContainer = panel
            panel.SkinID = "Panel"
            panel.ApplyStyleSheetSkin(Me.Page)
            panel.ID = "PanelContainer"
            panel.IsHeaderContainer = True
            Dim leading As System.Web.UI.LiteralControl = __BuildControl__control3()
            Dim parser As System.Web.UI.IParserAccessor = panel
            parser.AddParsedSubObject(leading)
            parser.AddParsedSubObject(__BuildControlRadTabStripMapDetails())
            parser.AddParsedSubObject(__BuildControl__control5())
            parser.AddParsedSubObject(__BuildControlTabToolBar1())
            parser.AddParsedSubObject(__BuildControl__control6())
            parser.AddParsedSubObject(__BuildControlRadMultiPageMapDetails())
            parser.AddParsedSubObject(__BuildControl__control58())
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal target As interface_gamehosting_usercontrols_gamemapdetails_ascx)
            Dim proxy As Telerik.Web.UI.RadAjaxManagerProxy = __BuildControlRadAjaxManager1()
            Dim parser As System.Web.UI.IParserAccessor = target
            parser.AddParsedSubObject(proxy)
            parser.AddParsedSubObject(__BuildControl__control2())
            parser.AddParsedSubObject(__BuildControlPanelContainer())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
