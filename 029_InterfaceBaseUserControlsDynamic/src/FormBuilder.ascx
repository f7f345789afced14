<%@ Control Language="VB" AutoEventWireup="false" Inherits="Web.Base.FormBuilder" %>
<%@ Import Namespace="SolneZa.SDK.Web.UI" %>
<%@ Import Namespace="SolneZa.SDK.Objects" %>
<telerik:RadCodeBlock runat="server" ID="RadCodeBlock1">
<script type="text/javascript">
    function <%= ClientID %>ResizeSplitter() {
        SolneZa.LayoutManager.resizeSplitter('<%= RadSplitter1.ClientID %>');
        SolneZa.LayoutManager.resizeHeaders(true);
    }
    
    function <%= ClientID %>Resize(){
        
        SolneZa.LayoutManager.resizeSplitter('<%= RadSplitter1.ClientID %>');
    }

    function formBuilderPageInit() {
        SolneZa.LayoutManager.showPageLoadingCover("body");
        SolneZa.LayoutManager.addHeaderResizeScript(<%= ClientID %>Resize);
    }
    if(window.FullScreenMode){
        formBuilderPageInit();
    }
</script>
</telerik:RadCodeBlock>
<telerik:RadSplitter runat="server" ID="RadSplitter1" SkinID="RadSplitter" BorderSize="0"
    Orientation="Vertical" VisibleDuringInit="False" PanesBorderSize="0">
    <telerik:RadPane runat="server" ID="RadPaneLeft" SkinID="RadPane" Width="200px">
        <telerik:RadTreeView runat="server" ID="RadTreeViewItems" SkinID="RadTreeView" AutoPostBack="True"
            EnableDragAndDrop="True" EnableDragAndDropBetweenNodes="True">
            <Nodes>
                <telerik:RadTreeNode runat="server" Text="New Item" Value="__NewItem"
                    AllowDrag="False" Selected="True" />
            </Nodes>
        </telerik:RadTreeView>
    </telerik:RadPane>
    <telerik:RadSplitBar runat="server" ID="RadSplitBar1" CollapseMode="Backward" />
    <telerik:RadPane runat="server" ID="RadPaneRight" SkinID="RadPane">
        <tc:Panel runat="server" ID="PanelContainer" SkinID="Panel" IsHeaderContainer="True">
            <div>
                <tc:TabToolBar runat="server" ID="TabToolBar1" />
            </div>
            <div>
                <tc:Panel runat="server" ID="PanelWrapper">
                    <!-- General -->
                    <tc:Panel runat="server" ID="PanelItemInfo">
                        <table cellspacing="0" cellpadding="0" border="0" class="Table">
                            <tr>
                                <td class="SolneZa_VerticalSpacer" colspan="2">
                                </td>
                            </tr>
                            <tr>
                                <td class="FieldName">
                                    <tc:Label runat="server" ID="LabelItemType" SkinID="Label" EnableViewState="False"
                                        Text="Item Type:"></tc:Label>
                                </td>
                                <td class="FieldValue">
                                    <tc:DropDownList runat="server" ID="DropDownListItemType" SkinID="DropDownList" AutoPostBack="True"
                                        EnumAssembly="SolneZa.SDK" EnumType="SolneZa.SDK.Resources.Objects.DynamicFormItemType"
                                        ToolTip="Select the type of item you want to create.">
                                    </tc:DropDownList>
                                </td>
                            </tr>
<tc:PlaceHolder runat="server" ID="PlaceHolderVariableInfo">
                            <tr>
                                <td class="FieldName">
                                    <tc:Label runat="server" ID="LabelVariable" SkinID="Label" EnableViewState="False"
                                        Text="Variable:"></tc:Label>
                                </td>
                                <td class="FieldValue">
                                    <tc:DropDownList runat="server" ID="DropDownListVariable" EnableViewState="True"
                                        SkinID="DropDownList" ToolTip="The variable that will be replaced by this item.">
                                    </tc:DropDownList><tc:DropDownList runat="server" ID="DropDownListRepeaterVariable" EnableViewState="True"
                                        SkinID="DropDownList" ToolTip="The variable that will be replaced by this item."
                                        Visible="False">
                                    </tc:DropDownList>
                                </td>
                            </tr>
                            <tr>
                                <td class="FieldName Top">
                                </td>
                                <td class="FieldValue">
                                    <tc:CheckBox runat="server" ID="CheckBoxRequired" SkinID="CheckBox" Text="Value is required"
                                        ToolTip="Specify if the value is required.">
                                    </tc:CheckBox>
                                </td>
                            </tr>
                            <tr>
                                <td class="FieldName">
                                    <tc:Label runat="server" ID="LabelRequiredMessage" SkinID="Label" EnableViewState="False"
                                        Text="Required Message:"></tc:Label>
                                </td>
                                <td class="FieldValue">
                                    <tc:TextBox runat="server" ID="TextBoxRequiredMessage" SkinID="TextBox" DefaultFocus="True"
                                        MaxLength="255" ToolTip="The message shown when the value is required and no value was entered.">
                                    </tc:TextBox>
                                </td>
                            </tr>
</tc:PlaceHolder>
<tc:PlaceHolder runat="server" ID="PlaceHolderParentVariableInfo">
                            <tr>
                                <td class="FieldName">
                                    <tc:Label runat="server" ID="LabelParentVariable" SkinID="Label" EnableViewState="False"
                                        Text="Parent Variable:"></tc:Label>
                                </td>
                                <td class="FieldValue">
                                    <tc:DropDownList runat="server" ID="DropDownListParentVariable" EnableViewState="True"
                                        SkinID="DropDownList" ToolTip="This item's parent variable.">
                                    </tc:DropDownList>
                                </td>
                            </tr>
                            <tr>
                                <td class="FieldName Top">
                                    <tc:Label runat="server" ID="LabelParentVariableValue" SkinID="Label" EnableViewState="False"
                                        Text="Parent Value:"></tc:Label>
                                </td>
                                <td class="FieldValue">
                                    <tc:TextBox runat="server" ID="TextBoxParentVariableValue" SkinID="TextArea" MaxLength="255"
                                        TextMode="MultiLine" ToolTip="The value of the parent variable. This item will only be visible if the parent variable has this value.">
                                    </tc:TextBox>
                                </td>
                            </tr>
</tc:PlaceHolder>
<tc:PlaceHolder runat="server" ID="PlaceHolderLabelAndDescription">
                            <tr>
                                <td class="FieldName">
                                    <tc:Label runat="server" ID="LabelItemLabel" SkinID="Label" EnableViewState="False"
                                        Text="Label:"></tc:Label>
                                </td>
                                <td class="FieldValue">
                                    <tc:TextBox runat="server" ID="TextBoxLabel" SkinID="TextBox" DefaultFocus="True"
                                        MaxLength="255" ToolTip="The text shown as a label for this item.">
                                    </tc:TextBox>
                                </td>
                            </tr>
                            <tr>
                                <td class="FieldName Top">
                                    <tc:Label runat="server" ID="LabelDescription" SkinID="Label" EnableViewState="False"
                                        Text="Description:"></tc:Label>
                                </td>
                                <td class="FieldValue">
                                    <tc:TextBox runat="server" ID="TextBoxDescription" SkinID="TextArea" MaxLength="255"
                                        TextMode="MultiLine" ToolTip="The text that is shown to the user to describe this item. HTML is allowed.">
                                    </tc:TextBox>
                                </td>
                            </tr>
</tc:PlaceHolder>
                            <tc:PlaceHolder runat="server" ID="PlaceHolderItemConfig" EnableViewState="False"></tc:PlaceHolder>
                            <tr>
                                <td class="SolneZa_VerticalSpacer" colspan="2">
                                </td>
                            </tr>
                        </table>
                    </tc:Panel>
                </tc:Panel>
            </div>
        </tc:Panel>
    </telerik:RadPane>
</telerik:RadSplitter>
