Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_usercontrols_dynamicforms_formbuilder_common_itemsource_ascx
        Inherits Global.Web.Base.ItemSource

        Private Shared __initialized As Boolean

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormBuilder/Common/ItemSource.ascx"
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

        Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxManagerProxy1() As Global.Telerik.Web.UI.RadAjaxManagerProxy
            Dim ctrl As Global.Telerik.Web.UI.RadAjaxManagerProxy = New Global.Telerik.Web.UI.RadAjaxManagerProxy()
            Me.RadAjaxManagerProxy1 = ctrl
            ctrl.ID = "RadAjaxManagerProxy1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelStartIndex() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelStartIndex = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelStartIndex"
            ctrl.EnableViewState = False
            ctrl.Text = "Start Index:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)
            __ctrl.DecimalDigits = 0
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxStartIndex() As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
            Me.NumericTextBoxStartIndex = ctrl
            ctrl.SkinID = "NumericTextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "NumericTextBoxStartIndex"
            ctrl.EmptyMessage = "0"
            ctrl.MaxLength = 15
            ctrl.MaxValue = 70368744177664.0
            ctrl.MinValue = -70368744177664.0
            ctrl.Value = New Global.System.Nullable(Of Double)(0.0)
            ctrl.ToolTip = "The number used for the first selected item. For each additional item this value increased by 1."
            __BuildControl__control4(ctrl.NumberFormat)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPlaceHolderIndex() As Global.System.Web.UI.WebControls.PlaceHolder
            Dim ctrl As Global.System.Web.UI.WebControls.PlaceHolder = New Global.System.Web.UI.WebControls.PlaceHolder()
            Me.PlaceHolderIndex = ctrl
            ctrl.ID = "PlaceHolderIndex"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control2())
            parser.AddParsedSubObject(__BuildControlLabelStartIndex())
            parser.AddParsedSubObject(__BuildControl__control3())
            parser.AddParsedSubObject(__BuildControlNumericTextBoxStartIndex())
            parser.AddParsedSubObject(__BuildControl__control5())
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelSource() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelSource = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelSource"
            ctrl.Text = "Source:"
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListSource() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim ctrl As Global.SolneZa.SDK.Web.UI.DropDownList = New Global.SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListSource = ctrl
            ctrl.SkinID = "DropDownList"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "DropDownListSource"
            ctrl.EnumAssembly = "SolneZa.SDK.Web"
            ctrl.EnumType = "SolneZa.SDK.Web.Resources.DynamicForms.ItemDataSource"
            ctrl.AutoPostBack = True
            ctrl.ToolTip = "Specify how the items will be populated."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDialogLinkButtonConfigureItems() As Global.SolneZa.SDK.Web.UI.DialogLinkButton
            Dim ctrl As Global.SolneZa.SDK.Web.UI.DialogLinkButton = New Global.SolneZa.SDK.Web.UI.DialogLinkButton()
            Me.DialogLinkButtonConfigureItems = ctrl
            ctrl.SkinID = "DialogLinkButton"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "DialogLinkButtonConfigureItems"
            ctrl.UseCustomOnClick = True
            ctrl.OnClientClick = "ConfigureItems();return false;"
            ctrl.Text = "[ Configure Items ]"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDialogLinkButtonConfigureDefaultItems() As Global.SolneZa.SDK.Web.UI.DialogLinkButton
            Dim ctrl As Global.SolneZa.SDK.Web.UI.DialogLinkButton = New Global.SolneZa.SDK.Web.UI.DialogLinkButton()
            Me.DialogLinkButtonConfigureDefaultItems = ctrl
            ctrl.SkinID = "DialogLinkButton"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "DialogLinkButtonConfigureDefaultItems"
            ctrl.UseCustomOnClick = True
            ctrl.OnClientClick = "ConfigureItems();return false;"
            ctrl.Text = "[ Configure Default Items ]"
            ctrl.ToolTip = "Configure items shown when the form's root directory does not exist."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHiddenFieldCustomItems() As Global.SolneZa.SDK.Web.UI.HiddenField
            Dim ctrl As Global.SolneZa.SDK.Web.UI.HiddenField = New Global.SolneZa.SDK.Web.UI.HiddenField()
            Me.HiddenFieldCustomItems = ctrl
            ctrl.ID = "HiddenFieldCustomItems"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPlaceHolderCustomList() As Global.System.Web.UI.WebControls.PlaceHolder
            Dim ctrl As Global.System.Web.UI.WebControls.PlaceHolder = New Global.System.Web.UI.WebControls.PlaceHolder()
            Me.PlaceHolderCustomList = ctrl
            ctrl.ID = "PlaceHolderCustomList"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control6())
            parser.AddParsedSubObject(__BuildControlDialogLinkButtonConfigureItems())
            parser.AddParsedSubObject(__BuildControlDialogLinkButtonConfigureDefaultItems())
            parser.AddParsedSubObject(__BuildControlHiddenFieldCustomItems())
            parser.AddParsedSubObject(__BuildControl__control7())
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelFileSystemFilterType() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelFileSystemFilterType = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelFileSystemFilterType"
            ctrl.EnableViewState = False
            ctrl.Text = "Filter Type:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListFileSystemFilterType() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim ctrl As Global.SolneZa.SDK.Web.UI.DropDownList = New Global.SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListFileSystemFilterType = ctrl
            ctrl.SkinID = "DropDownList"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "DropDownListFileSystemFilterType"
            ctrl.EnumAssembly = "SolneZa.SDK.Web"
            ctrl.EnumType = "SolneZa.SDK.Web.Resources.DynamicForms.ItemFileSystemSourceType"
            ctrl.ToolTip = "Specify if list will show files or directories."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelFilter() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelFilter = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelFilter"
            ctrl.EnableViewState = False
            ctrl.Text = "Filter:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxFilter() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxFilter = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxFilter"
            ctrl.ToolTip = "Specify the filter used when searching for files or directories. You can include more than one filter by separating with ';'. Wildcards are allowed. If the filter includes a subdirectory it should be relative to the root folder.<br>File search example: *.pk3;files\*.bsp;<br>Directory search example: System*;folders\*;"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelExcludeFilter() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelExcludeFilter = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelExcludeFilter"
            ctrl.EnableViewState = False
            ctrl.Text = "Exclude Filter:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxExcludeFilter() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxExcludeFilter = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxExcludeFilter"
            ctrl.ToolTip = "Specify the values that will be excluded from the results above. You can include more than one filter by separating with ';'. Wildcards are allowed. If the filter includes a subdirectory it should be relative to the root folder.<br>File search example: *.pk3;files\*.bsp;<br>Directory search example: System*;folders\*;"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxIncludeSubDirectories() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxIncludeSubDirectories = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxIncludeSubDirectories"
            ctrl.Text = "Include subdirectories"
            ctrl.ToolTip = "Specify if subdirectories will also be included in the search."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelItemValue() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelItemValue = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelItemValue"
            ctrl.EnableViewState = False
            ctrl.Text = "Item Value:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListItemValue() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim ctrl As Global.SolneZa.SDK.Web.UI.DropDownList = New Global.SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListItemValue = ctrl
            ctrl.SkinID = "DropDownList"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "DropDownListItemValue"
            ctrl.EnumAssembly = "SolneZa.SDK.Web"
            ctrl.EnumType = "SolneZa.SDK.Web.Resources.DynamicForms.ItemFileSourceFormat"
            ctrl.ToolTip = "Specify how the files will be formatted when used as the item value."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelItemDisplay() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelItemDisplay = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelItemDisplay"
            ctrl.EnableViewState = False
            ctrl.Text = "Item Display:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListItemDisplay() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim ctrl As Global.SolneZa.SDK.Web.UI.DropDownList = New Global.SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListItemDisplay = ctrl
            ctrl.SkinID = "DropDownList"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "DropDownListItemDisplay"
            ctrl.EnumAssembly = "SolneZa.SDK.Web"
            ctrl.EnumType = "SolneZa.SDK.Web.Resources.DynamicForms.ItemFileSourceFormat"
            ctrl.ToolTip = "Specify how the files will be formatted when used as the item display."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.Label1 = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "Label1"
            ctrl.EnableViewState = False
            ctrl.Text = "Value Format:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxValueFormat() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxValueFormat = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxValueFormat"
            ctrl.ToolTip = "Specify additional formatting that will be applied to the selected value. Available variables:<br/><b>$[Value]</b>: The selected item's value.<br/><b>$[ItemIndex]</b>: A number specifying the selected item's order in the list. This is only available in multiple selection and sortable lists."
            ctrl.Text = "$[Value]"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelDisplayRegex() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelDisplayRegex = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelDisplayRegex"
            ctrl.EnableViewState = False
            ctrl.Text = "Display Regex:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxDisplayRegex() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxDisplayRegex = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxDisplayRegex"
            ctrl.ToolTip = "Specify the regular expression used to format the display value. Use in conjunction with Display Format."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelDisplayFormat() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelDisplayFormat = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelDisplayFormat"
            ctrl.EnableViewState = False
            ctrl.Text = "Display Format:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxDisplayFormat() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxDisplayFormat = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxDisplayFormat"
            ctrl.ToolTip = "Specify the format used on the values captured by the regular expression above."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPlaceHolderFileSystem() As Global.System.Web.UI.WebControls.PlaceHolder
            Dim ctrl As Global.System.Web.UI.WebControls.PlaceHolder = New Global.System.Web.UI.WebControls.PlaceHolder()
            Me.PlaceHolderFileSystem = ctrl
            ctrl.ID = "PlaceHolderFileSystem"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control8())
            parser.AddParsedSubObject(__BuildControlLabelFileSystemFilterType())
            parser.AddParsedSubObject(__BuildControl__control9())
            parser.AddParsedSubObject(__BuildControlDropDownListFileSystemFilterType())
            parser.AddParsedSubObject(__BuildControl__control10())
            parser.AddParsedSubObject(__BuildControlLabelFilter())
            parser.AddParsedSubObject(__BuildControl__control11())
            parser.AddParsedSubObject(__BuildControlTextBoxFilter())
            parser.AddParsedSubObject(__BuildControl__control12())
            parser.AddParsedSubObject(__BuildControlLabelExcludeFilter())
            parser.AddParsedSubObject(__BuildControl__control13())
            parser.AddParsedSubObject(__BuildControlTextBoxExcludeFilter())
            parser.AddParsedSubObject(__BuildControl__control14())
            parser.AddParsedSubObject(__BuildControlCheckBoxIncludeSubDirectories())
            parser.AddParsedSubObject(__BuildControl__control15())
            parser.AddParsedSubObject(__BuildControlLabelItemValue())
            parser.AddParsedSubObject(__BuildControl__control16())
            parser.AddParsedSubObject(__BuildControlDropDownListItemValue())
            parser.AddParsedSubObject(__BuildControl__control17())
            parser.AddParsedSubObject(__BuildControlLabelItemDisplay())
            parser.AddParsedSubObject(__BuildControl__control18())
            parser.AddParsedSubObject(__BuildControlDropDownListItemDisplay())
            parser.AddParsedSubObject(__BuildControl__control19())
            parser.AddParsedSubObject(__BuildControlLabel1())
            parser.AddParsedSubObject(__BuildControl__control20())
            parser.AddParsedSubObject(__BuildControlTextBoxValueFormat())
            parser.AddParsedSubObject(__BuildControl__control21())
            parser.AddParsedSubObject(__BuildControlLabelDisplayRegex())
            parser.AddParsedSubObject(__BuildControl__control22())
            parser.AddParsedSubObject(__BuildControlTextBoxDisplayRegex())
            parser.AddParsedSubObject(__BuildControl__control23())
            parser.AddParsedSubObject(__BuildControlLabelDisplayFormat())
            parser.AddParsedSubObject(__BuildControl__control24())
            parser.AddParsedSubObject(__BuildControlTextBoxDisplayFormat())
            parser.AddParsedSubObject(__BuildControl__control25())
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadScriptBlock1() As Global.Telerik.Web.UI.RadScriptBlock
            Dim ctrl As Global.Telerik.Web.UI.RadScriptBlock = New Global.Telerik.Web.UI.RadScriptBlock()
            Me.RadScriptBlock1 = ctrl
            ctrl.ID = "RadScriptBlock1"
            ctrl.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf __RenderRadScriptBlock1))
            Return ctrl
        End Function

        Private Sub __RenderRadScriptBlock1(ByVal __w As Global.System.Web.UI.HtmlTextWriter, ByVal parameterContainer As Global.System.Web.UI.Control)
            __w.Write(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "function ConfigureItems(){" & vbCrLf & "    url = '")
            __w.Write(Me.ResolveUrl("~/Interface/Base/UserControls/DynamicForms/FormBuilder/Common/ItemBuilder.aspx"))
            __w.Write("?items=")
            __w.Write(Me.HiddenFieldCustomItems.ClientID)
            __w.Write("';" & vbCrLf & "    returnval = '")
            __w.Write(Me.DialogLinkButtonConfigureItems.ClientID)
            __w.Write("ReturnValue';" & vbCrLf & "    uniqueid = '")
            __w.Write(Me.DialogLinkButtonConfigureItems.UniqueID)
            __w.Write("';" & vbCrLf & "    ")
            If Me.SolneZaPage.DefaultAjaxManager IsNot Nothing AndAlso Me.SolneZaPage.DefaultAjaxManager.EnableAJAX Then
                __w.Write(vbCrLf & "    ajaxman = '")
                __w.Write(Me.SolneZaPage.DefaultAjaxManager.ClientID)
                __w.Write("';" & vbCrLf & "    ")
            Else
                __w.Write(vbCrLf & "    ajaxman = null;" & vbCrLf & "    ")
            End If
            __w.Write(vbCrLf & "    OpenDialogWithCustomSize('GridSettings', url, returnval, uniqueid, ajaxman, null, 800, 510);" & vbCrLf & "}" & vbCrLf & "</script>" & vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_dynamicforms_formbuilder_common_itemsource_ascx)
            Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(__BuildControlRadAjaxManagerProxy1())
            parser.AddParsedSubObject(__BuildControlPlaceHolderIndex())
            parser.AddParsedSubObject(__BuildControlLabelSource())
            parser.AddParsedSubObject(__BuildControlDropDownListSource())
            parser.AddParsedSubObject(__BuildControlPlaceHolderCustomList())
            parser.AddParsedSubObject(__BuildControlPlaceHolderFileSystem())
            parser.AddParsedSubObject(__BuildControlRadScriptBlock1())
            __ctrl.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf __Render__control1))
        End Sub

        Private Sub __Render__control1(ByVal __w As Global.System.Web.UI.HtmlTextWriter, ByVal parameterContainer As Global.System.Web.UI.Control)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf)
            If Me.DesignMode Then
                __w.Write(vbCrLf & "<table  cellspacing=""0"" cellpadding=""0"" border=""0"">" & vbCrLf)
            End If
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf)
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(vbCrLf)
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf)
            If Me.DesignMode Then
                __w.Write(vbCrLf & "</table>" & vbCrLf)
            End If
            parameterContainer.Controls(6).RenderControl(__w)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
        End Sub

    End Class

End Namespace
