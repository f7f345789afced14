Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/DynamicForms/FormBuilder.ascx (absent from the
    ''' source), built from its markup (029): the item tree on the left, the tool bar and the item's
    ''' settings on the right.
    ''' </summary>
    Public Class interface_base_usercontrols_dynamicforms_formbuilder_ascx
        Inherits Global.Web.Base.FormBuilder

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormBuilder.ascx"
        End Sub

        Private Shared Function NewLabel(id As String, text As String) As Global.SolneZa.SDK.Web.UI.Label
            Return New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = id, .Text = text, .EnableViewState = False}
        End Function

        Private Shared Sub AddRow(parent As IParserAccessor, label As Control, ParamArray values As Control())
            parent.AddParsedSubObject(New LiteralControl("<tr><td class=""FieldName"">"))
            If label IsNot Nothing Then parent.AddParsedSubObject(label)
            parent.AddParsedSubObject(New LiteralControl("</td><td class=""FieldValue"">"))
            For Each value As Control In values
                parent.AddParsedSubObject(value)
            Next
            parent.AddParsedSubObject(New LiteralControl("</td></tr>"))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            RadCodeBlock1 = New Global.Telerik.Web.UI.RadCodeBlock() With {.ID = "RadCodeBlock1"}
            RadSplitter1 = New Global.Telerik.Web.UI.RadSplitter() With {.ID = "RadSplitter1", .SkinID = "RadSplitter"}
            RadPaneLeft = New Global.Telerik.Web.UI.RadPane() With {.ID = "RadPaneLeft", .SkinID = "RadPane"}
            RadTreeViewItems = New Global.Telerik.Web.UI.RadTreeView() With {.ID = "RadTreeViewItems", .SkinID = "RadTreeView", .EnableDragAndDrop = True, .EnableDragAndDropBetweenNodes = True}
            RadSplitBar1 = New Global.Telerik.Web.UI.RadSplitBar() With {.ID = "RadSplitBar1"}
            RadPaneRight = New Global.Telerik.Web.UI.RadPane() With {.ID = "RadPaneRight", .SkinID = "RadPane"}
            PanelContainer = New Global.SolneZa.SDK.Web.UI.Panel() With {.ID = "PanelContainer", .SkinID = "Panel"}
            Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
            TabToolBar1 = toolBar
            toolBar.InitializeAsUserControl(Me.Page)
            toolBar.ID = "TabToolBar1"
            PanelWrapper = New Global.SolneZa.SDK.Web.UI.Panel() With {.ID = "PanelWrapper"}
            PanelItemInfo = New Global.SolneZa.SDK.Web.UI.Panel() With {.ID = "PanelItemInfo"}
            LabelItemType = NewLabel("LabelItemType", "Item Type:")
            DropDownListItemType = New Global.SolneZa.SDK.Web.UI.DropDownList() With {.ID = "DropDownListItemType", .SkinID = "DropDownList", .AutoPostBack = True,
                .EnumAssembly = "SolneZa.SDK", .EnumType = "SolneZa.SDK.Resources.Objects.DynamicFormItemType", .ToolTip = "Select the type of item you want to create."}
            PlaceHolderVariableInfo = New Global.SolneZa.SDK.Web.UI.PlaceHolder() With {.ID = "PlaceHolderVariableInfo"}
            LabelVariable = NewLabel("LabelVariable", "Variable:")
            DropDownListVariable = New Global.SolneZa.SDK.Web.UI.DropDownList() With {.ID = "DropDownListVariable", .SkinID = "DropDownList", .ToolTip = "The variable that will be replaced by this item."}
            DropDownListRepeaterVariable = New Global.SolneZa.SDK.Web.UI.DropDownList() With {.ID = "DropDownListRepeaterVariable", .SkinID = "DropDownList", .Visible = False}
            CheckBoxRequired = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxRequired", .SkinID = "CheckBox", .Text = "Value is required", .ToolTip = "Specify if the value is required."}
            LabelRequiredMessage = NewLabel("LabelRequiredMessage", "Required Message:")
            TextBoxRequiredMessage = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxRequiredMessage", .SkinID = "TextBox", .MaxLength = 255}
            PlaceHolderParentVariableInfo = New Global.SolneZa.SDK.Web.UI.PlaceHolder() With {.ID = "PlaceHolderParentVariableInfo"}
            LabelParentVariable = NewLabel("LabelParentVariable", "Parent Variable:")
            DropDownListParentVariable = New Global.SolneZa.SDK.Web.UI.DropDownList() With {.ID = "DropDownListParentVariable", .SkinID = "DropDownList", .ToolTip = "This item's parent variable."}
            LabelParentVariableValue = NewLabel("LabelParentVariableValue", "Parent Value:")
            TextBoxParentVariableValue = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxParentVariableValue", .SkinID = "TextArea", .MaxLength = 255, .TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine}
            PlaceHolderLabelAndDescription = New Global.SolneZa.SDK.Web.UI.PlaceHolder() With {.ID = "PlaceHolderLabelAndDescription"}
            LabelItemLabel = NewLabel("LabelItemLabel", "Label:")
            TextBoxLabel = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxLabel", .SkinID = "TextBox", .MaxLength = 255}
            LabelDescription = NewLabel("LabelDescription", "Description:")
            TextBoxDescription = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxDescription", .SkinID = "TextArea", .MaxLength = 255, .TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine}
            PlaceHolderItemConfig = New Global.SolneZa.SDK.Web.UI.PlaceHolder() With {.ID = "PlaceHolderItemConfig", .EnableViewState = False}

            AddRow(PlaceHolderVariableInfo, LabelVariable, DropDownListVariable, DropDownListRepeaterVariable)
            AddRow(PlaceHolderVariableInfo, Nothing, CheckBoxRequired)
            AddRow(PlaceHolderVariableInfo, LabelRequiredMessage, TextBoxRequiredMessage)
            AddRow(PlaceHolderParentVariableInfo, LabelParentVariable, DropDownListParentVariable)
            AddRow(PlaceHolderParentVariableInfo, LabelParentVariableValue, TextBoxParentVariableValue)
            AddRow(PlaceHolderLabelAndDescription, LabelItemLabel, TextBoxLabel)
            AddRow(PlaceHolderLabelAndDescription, LabelDescription, TextBoxDescription)

            Dim info As IParserAccessor = PanelItemInfo
            info.AddParsedSubObject(New LiteralControl("<table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table""><tr><td class=""SolneZa_VerticalSpacer"" colspan=""2""></td></tr>"))
            AddRow(info, LabelItemType, DropDownListItemType)
            info.AddParsedSubObject(PlaceHolderVariableInfo)
            info.AddParsedSubObject(PlaceHolderParentVariableInfo)
            info.AddParsedSubObject(PlaceHolderLabelAndDescription)
            info.AddParsedSubObject(PlaceHolderItemConfig)
            info.AddParsedSubObject(New LiteralControl("<tr><td class=""SolneZa_VerticalSpacer"" colspan=""2""></td></tr></table>"))
            CType(PanelWrapper, IParserAccessor).AddParsedSubObject(PanelItemInfo)

            Dim container As IParserAccessor = PanelContainer
            container.AddParsedSubObject(New LiteralControl("<div>"))
            container.AddParsedSubObject(toolBar)
            container.AddParsedSubObject(New LiteralControl("</div><div>"))
            container.AddParsedSubObject(PanelWrapper)
            container.AddParsedSubObject(New LiteralControl("</div>"))
            CType(RadPaneLeft, IParserAccessor).AddParsedSubObject(RadTreeViewItems)
            CType(RadPaneRight, IParserAccessor).AddParsedSubObject(PanelContainer)
            Dim splitter As IParserAccessor = RadSplitter1
            splitter.AddParsedSubObject(RadPaneLeft)
            splitter.AddParsedSubObject(RadSplitBar1)
            splitter.AddParsedSubObject(RadPaneRight)
            Dim parser As IParserAccessor = Me
            parser.AddParsedSubObject(RadCodeBlock1)
            parser.AddParsedSubObject(RadSplitter1)
        End Sub

    End Class
End Namespace
