<%@ Control Language="VB" Inherits="Web.Base.Grid" %>
<%@ Register Assembly="Telerik.Web.UI, Version=2014.1.115.45, Culture=neutral, PublicKeyToken=121fae78165ba3d4"
    Namespace="Telerik.Web.UI" TagPrefix="telerik" %>
<%@ Register TagPrefix="ToolBar" TagName="ToolBar" Src="~/Interface/Base/UserControls/TabToolBar.ascx" %>
<telerik:RadAjaxManagerProxy runat="server" ID="RadAjaxManagerGrid">
    <AjaxSettings>
        <telerik:AjaxSetting AjaxControlID="WebGrid">
            <UpdatedControls>
                <telerik:AjaxUpdatedControl ControlID="WebGrid" />
                <telerik:AjaxUpdatedControl ControlID="HiddenFieldSelectedColumns" />
            </UpdatedControls>
        </telerik:AjaxSetting>
    </AjaxSettings>
</telerik:RadAjaxManagerProxy>
<telerik:RadScriptBlock ID="RadScriptBlock1" runat="server"><script language="javascript" type="text/javascript">
<% If EnableGridSettings Then %>
    function <%=WebGrid.ClientID%>_OpenGridSettings()
    {
        window.DialogReturnValueField="<%=Me.ClientID%>ReturnValue";
        window.DialogUniqueId="<%=Me.UniqueID%>";
        <%If(SolneZaPage.DefaultAjaxManager IsNot Nothing) AndAlso SolneZaPage.DefaultAjaxManager.EnableAJAX Then%>
        window.DialogAjaxManager=<%=SolneZaPage.DefaultAjaxManager.ClientID%>;
        if(!window.DialogAjaxManager.ajaxRequest){
            window.DialogAjaxManager=$find("DefaultAjaxManager");
        }
        <%End If%>
        url = String.format("<%=ResolveUrl(String.Format("~/Interface/Base/GridSettingsDialog.aspx?class={0}&selected_columns=", DataSourceClass))%>{0}" + $get("<%=HiddenFieldSelectedColumns.ClientID%>").value + "&pagesize=" + $get("ctl00_ctl00$MainContent$MainContent$WebGrid$ctl00$ctl03$ctl01$ChangePageSizeTextBox").value, $get("ctl00_ctl00$MainContent$MainContent_WebGrid_C_ctl00_ctl00").value);
		if(window.OpenWindow){
			OpenWindow(url, '<%= Me.WebGrid.ClientID %>_GridColumnSelector', 500, 500);
		}
		else{
			document.location.href = url;
		}
}
<% End If%><% If EnableRowSelection And EnableMultiRowSelection And EnableSelectAll Then%>
/////////////////////
// Select All Rows //
/////////////////////
function <%=Me.Grid.ClientID%>_RowClick(rowIndex)  
{
    return false;
}
     
function <%=Me.Grid.ClientID%>_RowSelecting(rowObject)
{
  if(!window.event)
  {
    return true;
  }
  return (window.event.srcElement.tagName == "INPUT");
}

function <%=Me.Grid.ClientID%>_RowSelected()
{
    <%=Me.Grid.ClientID%>_CheckUncheckSelectAll();
}

function <%=Me.Grid.ClientID%>_RowDeselecting(rowObject)
{
    return true;
}
 
function <%=Me.Grid.ClientID%>_RowDeselected()
{
    <%=Me.Grid.ClientID%>_CheckUncheckSelectAll();
    return true;
}
 
function <%=Me.Grid.ClientID%>_CheckUncheckSelectAll(e) 
{
    /*if(e){
        setTimeout('<%=Me.Grid.ClientID%>_CheckUncheckSelectAll()', 10);
        return;
    }
    grid=$find("<%=Me.Grid.ClientID%>");
    var checkBox = $get("<%=SelectAllCheckBox.ClientID%>");*/
}
Sys.Application.add_load(<%=Me.Grid.ClientID%>_CheckUncheckSelectAll);
<% End If%><% If EnableMaxHeight Then%>
    function <%=Me.Grid.ClientID%>_SetMaxHeight()
    {
        SolneZa.LayoutManager.addHeaderResizeScript("resizeGridToMaxHeight('<%=Me.Grid.ClientID%>', '<%=ResizeParent.ClientID%>');$get('<%=Me.Grid.ClientID%>').style.visibility='';");
    }
<% End If%>
</script></telerik:RadScriptBlock>
<asp:Panel runat="server" ID="PanelContainer" SkinID="Panel" IsHeaderContainer="true">
    <div style="overflow:hidden;">
        <ToolBar:ToolBar runat="server" ID="TabToolBar1" DisableBottomBorder="True" CenterMessage="True" />
    </div>
    <div runat="server" id="ContainerBody" DontChangeOverFlow="true" style="overflow:hidden;">
        <telerik:RadGrid SkinID="Grid" ID="WebGrid" runat="server" AllowPaging="True" AutoGenerateColumns="True" GridLines="None" AllowFilteringByColumn="True" EnableLinqExpressions="false" ShowGroupPanel="True">
            <GroupingSettings CaseSensitive="False" ShowUnGroupButton="True" />
            <MasterTableView AllowNaturalSort="True" RetrieveAllDataFields="False" TableLayout="Fixed" GroupLoadMode="Client" GridLines="None">
                <EditFormSettings>
                    <PopUpSettings ScrollBars="None" />
                </EditFormSettings>
            </MasterTableView>
            <PagerStyle Position="Bottom" AlwaysVisible="True" Mode="NextPrevAndNumeric" />
            <ClientSettings AllowColumnsReorder="True" ReorderColumnsOnClient="True" ColumnsReorderMethod="Reorder" AllowGroupExpandCollapse="True" AllowDragToGroup="True">
                <Animation AllowColumnReorderAnimation="False" AllowColumnRevertAnimation="False" />
                <Resizing AllowColumnResize="True" EnableRealTimeResize="False" ResizeGridOnColumnResize="False" ClipCellContentOnResize="True" />
                <Scrolling AllowScroll="True" UseStaticHeaders="True" SaveScrollPosition="True" />
                <Selecting EnableDragToSelectRows="False" />
            </ClientSettings>
        </telerik:RadGrid>
    </div>
</asp:Panel>
<asp:HiddenField runat="server" ID="HiddenFieldGridSettings" EnableViewState="false" />
<asp:HiddenField runat="server" ID="HiddenFieldSelectedColumns" EnableViewState="false" />
