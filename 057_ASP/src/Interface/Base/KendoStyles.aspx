<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="KendoStyles.aspx.vb" Inherits="KendoStyles" %>

<!DOCTYPE html>

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <base href="<%: Me.ResolveClientUrl("~/") + String.Format("../Content/kendo/{0}/", Me.Request.QueryString("ver"))%>">
    <link href="<%: Me.ResolveClientUrl("~/") + String.Format("../Content/kendo/{0}/{1}", Me.Request.QueryString("ver"), "kendo.common.min.css")%>" rel="stylesheet" type="text/css" />
    <link href="<%: Me.ResolveClientUrl("~/") + String.Format("../Content/kendo/{0}/{1}", Me.Request.QueryString("ver"), Me.Request.QueryString("css"))%>" rel="stylesheet" type="text/css" />
    <script src="<%= Me.ResolveClientUrl("~/") + "../bundles/jquery"%>"></script>
    <script src="<%: Me.ResolveClientUrl("~/") + String.Format("../Scripts/kendo/{0}/kendo.all.min.js", Me.Request.QueryString("ver"))%>"></script>
</head>
<body class="k-content" id="body1">
    <div id="button1" class="k-button k-primary" style="width:200px;height:200px;">Text color</div>
    <div id="button2" class="k-button" style="width:200px;height:200px;">Text color</div>
<div class="k-calendar">
    <div class="k-footer">
        <a id="link1" href="https://www.product.example" class="k-link k-link k-calendar k-footer k-nav-today">hyperlink</a>
    </div>
</div>

<ul id="menu">
    <li id="menu1">
        <span id="menutext1">Products</span>
        <ul>
            <li>
                Furniture
                <ul>
                    <li>Tables & Chairs</li>
                    <li>Sofas</li>
                    <li>Occasional Furniture</li>
                    <li>Children's Furniture</li>
                    <li>Beds</li>
                </ul>
            </li>
        </ul>
    </li>
    <li id="menu2">
        <span id="menutext2">Products</span>
        <ul>
            <li>
                Furniture
                <ul>
                    <li>Tables & Chairs</li>
                    <li>Sofas</li>
                    <li>Occasional Furniture</li>
                    <li>Children's Furniture</li>
                    <li>Beds</li>
                </ul>
            </li>
        </ul>
    </li>
</ul>

<div id="tabstrip">
    <ul id="tab0">
        <li class="k-state-active" id="tab1">
            Paris
        </li>
        <li id="tab2">
            New York
        </li>
        <li>
            London
        </li>
        <li>
            Moscow
        </li>
    </ul>
    <div>
        <span class="rainy">&nbsp;</span>
        <div class="weather">
            <h2>17<span>&ordm;C</span></h2>
            <p>Rainy weather in Paris.</p>
        </div>
    </div>
    <div>
        <span class="sunny">&nbsp;</span>
        <div class="weather">
            <h2>29<span>&ordm;C</span></h2>
            <p>Sunny weather in New York.</p>
        </div>
    </div>
    <div>
        <span class="sunny">&nbsp;</span>
        <div class="weather">
            <h2>21<span>&ordm;C</span></h2>
            <p>Sunny weather in London.</p>
        </div>
    </div>
    <div>
        <span class="cloudy">&nbsp;</span>
        <div class="weather">
            <h2>16<span>&ordm;C</span></h2>
            <p>Cloudy weather in Moscow.</p>
        </div>
    </div>
</div>

<div>
    <div id="info1" class="k-widget k-notification k-notification-info _6e0c1bf5-20d1-41ce-a2de-d2a5771e98cd" data-role="alert" style="display: block; opacity: 1;">
        <div class="k-notification-wrap"><span class="k-icon k-i-info" title="info"></span>
            <div class="k-notification-content">information</div>
            <span class="k-icon k-i-close" title="Hide"></span></div>
    </div>
    <div id="success1" class="k-widget k-notification k-notification-success _6e0c1bf5-20d1-41ce-a2de-d2a5771e98cd" data-role="alert" style="display: block; opacity: 1;">
        <div class="k-notification-wrap"><span class="k-icon k-i-success" title="success"></span>
            <div class="k-notification-content">success</div>
            <span class="k-icon k-i-close" title="Hide"></span></div>
    </div>
    <div id="warning1" class="k-widget k-notification k-notification-warning _6e0c1bf5-20d1-41ce-a2de-d2a5771e98cd" data-role="alert" style="display: block; opacity: 1;">
        <div class="k-notification-wrap"><span class="k-icon k-i-warning" title="warning"></span>
            <div class="k-notification-content">warning</div>
            <span class="k-icon k-i-close" title="Hide"></span></div>
    </div>
    <div id="error1" class="k-widget k-notification k-notification-error _6e0c1bf5-20d1-41ce-a2de-d2a5771e98cd" data-role="alert" style="display: block; opacity: 1;">
        <div class="k-notification-wrap"><span class="k-icon k-i-error" title="error"></span>
            <div class="k-notification-content">error</div>
            <span class="k-icon k-i-close" title="Hide"></span></div>
    </div>
</div>

<div id="toolbar"></div>

    <div id="windowContainer" style="position: relative; height: 300px;">
        <div class="k-widget k-window" id="window1" data-role="draggable" style="visibility: visible; display: flex; padding-top: 45px; min-width: 90px; min-height: 50px; height: 295px; top: 0px; left: 0px; z-index: 10004;">
            <div class="k-window-titlebar" id="title1" style="margin-top: -45px;">
                <span class="k-window-title" id="titletext1">About Alvar Aalto</span><div class="k-window-actions"><a role="button" href="#" class="k-button k-flat k-button-icon k-window-action" aria-label="window-Minimize"><span class="k-icon k-i-window-minimize"></span></a><a role="button" href="#" class="k-button k-flat k-button-icon k-window-action" aria-label="window-Maximize"><span class="k-icon k-i-window-maximize"></span></a><a role="button" href="#" class="k-button k-flat k-button-icon k-window-action" aria-label="Close"><span class="k-icon k-i-close"></span></a></div>
            </div>
            <div data-role="window" class="k-window-content" tabindex="0">
                <div class="armchair">Artek Alvar Aalto - Armchair 402</div>
                <p id="windowcontent1">Alvar Aalto is one of the greatest names in modern architecture and design. Glassblowers at the iittala factory still meticulously handcraft the legendary vases that are variations on one theme, fluid organic shapes that let the end user decide the use. Interpretations of the shape in new colors and materials add to the growing Alvar Aalto Collection that remains true to his original design.</p>
                <p>Born Hugo Alvar Henrik Aalto (February 3, 1898 - May 11, 1976) in Kuortane, Finland, was noted for his humanistic approach to modernism. He studied architecture at the Helsinki University of Technology from 1916 to 1921. In 1924 he married architect Aino Marsio.</p>
                <p>Alvar Aalto was one of the first and most influential architects of the Scandinavian modern movement, and a member of the Congres Internationaux d'Architecture Moderne. Major architectural works include the Finlandia Hall in Helsinki, Finland, and the campus of Helsinki University of Technology.</p>
            </div>
            <div class="k-resize-handle k-resize-n"></div>
            <div class="k-resize-handle k-resize-e"></div>
            <div class="k-resize-handle k-resize-s"></div>
            <div class="k-resize-handle k-resize-w"></div>
            <div class="k-resize-handle k-resize-se"></div>
            <div class="k-resize-handle k-resize-sw"></div>
            <div class="k-resize-handle k-resize-ne"></div>
            <div class="k-resize-handle k-resize-nw"></div>
        </div>
    </div>

<div data-role="grid" class="k-grid k-widget k-grid-display-block" style="height: 350px;">
    <div class="k-grid-header" style="padding-right: 17px;" id="gridhead1">
        <div class="k-grid-header-wrap k-auto-scrollable">
            <table role="grid">
                <colgroup>
                    <col>
                </colgroup>
                <thead role="rowgroup">
                    <tr role="row">
                        <th id="colhead1" scope="col" role="columnheader" data-field="ProductName" aria-haspopup="true" rowspan="1" data-index="0" id="06ba96c9-b2f8-4cb3-9cfc-415e523ce243" class="k-header k-with-icon k-filterable" data-role="columnsorter"><a class="k-grid-filter" href="#" title="Filter" aria-label="Filter" tabindex="-1"><span class="k-icon k-i-filter"></span></a><a class="k-link" id="coltext1" href="#">ProductName</a></th>
                    </tr>
                </thead>
            </table>
        </div>
    </div>
    <div class="k-grid-content k-auto-scrollable" style="height: 264px;" id="gridcontent1">
        <table role="grid" data-role="selectable" class="k-selectable" aria-multiselectable="true" style="height: auto;">
            <colgroup>
                <col>
            </colgroup>
            <tbody role="rowgroup">
                <tr role="row" id="row1">
                    <td data-field="ProductName" class="" role="gridcell">Chai</td>
                </tr>
                <tr class="k-alt" role="row" id="altrow1">
                    <td data-field="ProductName" class="" role="gridcell">Chang</td>
                </tr>
            </tbody>
        </table>
    </div>
    <div id="footer1" class="k-pager-wrap k-grid-pager k-widget k-floatwrap" data-role="pager"><a href="#" aria-label="Go to the first page" title="Go to the first page" class="k-link k-pager-nav k-pager-first k-state-disabled" data-page="1" tabindex="-1"><span class="k-icon k-i-arrow-end-left"></span></a><a href="#" aria-label="Go to the previous page" title="Go to the previous page" class="k-link k-pager-nav  k-state-disabled" data-page="1" tabindex="-1"><span class="k-icon k-i-arrow-60-left"></span></a><span class="k-pager-input k-label">Page<input class="k-textbox" aria-label="1">of 4</span><a href="#" aria-label="Go to the next page" title="Go to the next page" class="k-link k-pager-nav" data-page="2" tabindex="-1"><span class="k-icon k-i-arrow-60-right"></span></a><a href="#" aria-label="Go to the last page" title="Go to the last page" class="k-link k-pager-nav k-pager-last" data-page="4" tabindex="-1"><span class="k-icon k-i-arrow-end-right"></span></a><span class="k-pager-info k-label">1 - 20 of 77 items</span></div>
</div>

<div data-role="pivotgrid" class="k-widget k-pivot" style="height: 350px;">
    <table class="k-pivot-layout">
        <tbody>
            <tr>
                <td id="grouppanel1">
                    <div class="k-pivot-rowheaders" style="width: 176px;">
                        <div class="k-pivot-toolbar k-header k-settings-measures k-pivot-setting" data-role="pivotsettingtarget" style="height: 32px;"><span tabindex="0" class="k-button" data-name="Sum">Sum<span class="k-field-actions"><span class="k-icon k-i-close k-setting-delete"></span></span></span></div>
                        <div class="k-pivot-toolbar k-header k-settings-rows k-pivot-setting" data-role="pivotsettingtarget" style="height: 94px;"><span tabindex="0" class="k-button" data-name="Discontinued">Discontinued<span class="k-field-actions"><span class="k-icon k-i-more-vertical k-setting-fieldmenu"></span><span class="k-icon k-i-close k-setting-delete"></span></span></span></div>
                        <div class="k-grid k-widget k-alt" style="height: 171px;">
                            <table>
                                <colgroup>
                                    <col>
                                    <col>
                                </colgroup>
                                <tbody>
                                    <tr>
                                        <td class="k-first" rowspan="2"><span class="k-icon k-i-collapse" data-path="[&quot;Discontinued&quot;]"></span><span>Discontinued</span></td>
                                        <td class=""><span>false</span></td>
                                    </tr>
                                    <tr>
                                        <td class=""><span>true</span></td>
                                    </tr>
                                    <tr>
                                        <td class="k-grid-footer k-first" colspan="2"><span>Discontinued</span></td>
                                    </tr>
                                </tbody>
                            </table>
                        </div>
                    </div>
                </td>
                <td>
                    <div class="k-pivot-table k-state-default">
                        <div class="k-pivot-toolbar k-header k-settings-columns k-pivot-setting" data-role="pivotsettingtarget" style="height: 32px;"><span tabindex="0" class="k-button" data-name="CategoryName">CategoryName<span class="k-field-actions"><span class="k-icon k-i-more-vertical k-setting-fieldmenu"></span><span class="k-icon k-i-close k-setting-delete"></span></span></span><span tabindex="0" class="k-button" data-name="ProductName">ProductName<span class="k-field-actions"><span class="k-icon k-i-more-vertical k-setting-fieldmenu"></span><span class="k-icon k-i-close k-setting-delete"></span></span></span></div>
                        <div class="k-grid k-widget">
                            <div class="k-grid-header" style="padding-right: 17px;">
                                <div class="k-grid-header-wrap" style="height: 110px;">
                                    <table style="width: 188%;">
                                        <colgroup>
                                            <col>
                                            <col>
                                            <col>
                                            <col>
                                            <col>
                                            <col>
                                            <col>
                                            <col>
                                            <col>
                                        </colgroup>
                                        <tbody>
                                            <tr>
                                                <th class="k-header" colspan="8"><span class="k-icon k-i-collapse" data-path="[&quot;CategoryName&quot;]"></span><span>All Categories</span></th>
                                                <th class="k-header k-alt" colspan="1" rowspan="2"><span>All Categories</span></th>
                                            </tr>
                                            <tr>
                                                <th class="k-header"><span>Beverages</span></th>
                                                <th class="k-header"><span>Condiments</span></th>
                                                <th class="k-header"><span>Produce</span></th>
                                                <th class="k-header"><span>Meat/Poultry</span></th>
                                                <th class="k-header"><span>Seafood</span></th>
                                                <th class="k-header"><span>Dairy Products</span></th>
                                                <th class="k-header"><span>Confections</span></th>
                                                <th class="k-header"><span>Grains/Cereals</span></th>
                                            </tr>
                                            <tr>
                                                <th class="k-header"><span class="k-icon k-i-expand" data-path="[&quot;CategoryName&amp;Beverages&quot;,&quot;ProductName&quot;]"></span><span>All Products</span></th>
                                                <th class="k-header"><span class="k-icon k-i-expand" data-path="[&quot;CategoryName&amp;Condiments&quot;,&quot;ProductName&quot;]"></span><span>All Products</span></th>
                                                <th class="k-header"><span class="k-icon k-i-expand" data-path="[&quot;CategoryName&amp;Produce&quot;,&quot;ProductName&quot;]"></span><span>All Products</span></th>
                                                <th class="k-header"><span class="k-icon k-i-expand" data-path="[&quot;CategoryName&amp;Meat/Poultry&quot;,&quot;ProductName&quot;]"></span><span>All Products</span></th>
                                                <th class="k-header"><span class="k-icon k-i-expand" data-path="[&quot;CategoryName&amp;Seafood&quot;,&quot;ProductName&quot;]"></span><span>All Products</span></th>
                                                <th class="k-header"><span class="k-icon k-i-expand" data-path="[&quot;CategoryName&amp;Dairy Products&quot;,&quot;ProductName&quot;]"></span><span>All Products</span></th>
                                                <th class="k-header"><span class="k-icon k-i-expand" data-path="[&quot;CategoryName&amp;Confections&quot;,&quot;ProductName&quot;]"></span><span>All Products</span></th>
                                                <th class="k-header"><span class="k-icon k-i-expand" data-path="[&quot;CategoryName&amp;Grains/Cereals&quot;,&quot;ProductName&quot;]"></span><span>All Products</span></th>
                                                <th class="k-header"><span class="k-icon k-i-expand" data-path="[&quot;CategoryName&quot;,&quot;ProductName&quot;]"></span><span>All Products</span></th>
                                            </tr>
                                        </tbody>
                                    </table>
                                </div>
                            </div>
                            <div class="k-grid-content" style="height: 188px;">
                                <table style="width: 188%;">
                                    <colgroup>
                                        <col>
                                        <col>
                                        <col>
                                        <col>
                                        <col>
                                        <col>
                                        <col>
                                        <col>
                                        <col>
                                    </colgroup>
                                    <tbody>
                                        <tr>
                                            <td>$451.25</td>
                                            <td>$255.40</td>
                                            <td>$116.25</td>
                                            <td>$31.45</td>
                                            <td>$248.19</td>
                                            <td>$287.30</td>
                                            <td>$327.08</td>
                                            <td>$127.75</td>
                                            <td class="k-alt">$1,844.67</td>
                                        </tr>
                                        <tr>
                                            <td>$4.50</td>
                                            <td>$21.35</td>
                                            <td>$45.60</td>
                                            <td>$292.59</td>
                                            <td>&nbsp;</td>
                                            <td>&nbsp;</td>
                                            <td>&nbsp;</td>
                                            <td>$14.00</td>
                                            <td class="k-alt">$378.04</td>
                                        </tr>
                                        <tr class="k-grid-footer">
                                            <td>$455.75</td>
                                            <td>$276.75</td>
                                            <td>$161.85</td>
                                            <td>$324.04</td>
                                            <td>$248.19</td>
                                            <td>$287.30</td>
                                            <td>$327.08</td>
                                            <td>$141.75</td>
                                            <td class="k-alt">$2,222.71</td>
                                        </tr>
                                    </tbody>
                                </table>
                            </div>
                        </div>
                    </div>
                </td>
            </tr>
        </tbody>
    </table>
</div>

    <div class="k-filemanager-view k-filemanager-view-list" style="height: 403px;">
        <div data-role="listview" class="k-widget k-listview k-listview-bordered k-selectable k-filemanager-listview" role="listbox" tabindex="0" aria-multiselectable="true">
            <div class="k-listview-content k-d-flex k-flex-row k-flex-wrap">
                <div id="icon1" class="k-listview-item k-state-selected" title="Folder" data-uid="21e15111-fc70-4f65-a3d1-02c519e8087a" role="option" aria-selected="true">
                    <div class="k-file-preview"><span class="k-file-icon k-icon k-i-folder"></span></div>
                    <div class="k-file-name file-name">Folder</div>
                </div>
                <div id="icon2" class="k-listview-item" title="Folder" data-uid="21e15111-fc70-4f65-a3d1-02c519e8087a" role="option">
                    <div class="k-file-preview"><span class="k-file-icon k-icon k-i-folder"></span></div>
                    <div class="k-file-name file-name">Folder</div>
                </div>
            </div>
        </div>
    </div>

<script>
    window.parent.kendoloaded = false;
    simulateCssEvent = function (id, type, parentToClone) {
        if (type != "stop") {
            idclone = $("#" + id).clone()
            idclone.attr("id", id + "_clone");
            id = idclone.attr("id");
        } else {
            id = id + "_clone";
        }
        var generateEvent = function (selector) {
            var style = "";
            for (var i in document.styleSheets) {
                var rules = document.styleSheets[i].cssRules;
                for (var r in rules) {
                    if (rules[r].cssText && rules[r].selectorText) {
                        if (rules[r].selectorText.indexOf(selector) > -1) {
                            var regex = new RegExp(selector, "g")
                            var text = rules[r].cssText.replace(regex, "");
                            style += text + "\n";
                        }
                    }
                }
            }
            $("head").append("<style id=" + id + ">" + style + "</style>");
        };

        var stopEvent = function () {
            $("#" + id).remove();
        };

        switch (type) {
            case "hover":
                return generateEvent(":hover");
            case "stop":
                return stopEvent();
        }
    }

    var rgbToHex = function (rgb) {
        var hex = Number(rgb).toString(16);
        if (hex.length < 2) {
            hex = "0" + hex;
        }
        return hex;
    };
    var fullColorHex = function (r, g, b) {
        var red = rgbToHex(r);
        var green = rgbToHex(g);
        var blue = rgbToHex(b);
        return red + green + blue;
    };

    function rgbStringToArray(rgb) {
        return rgb.replace("rgb(", "").replace("rgba(", "").replace(")", "").replace(" ", "").replace(" ", "").replace(" ", "").split(",");
    }

    function GetColor(id, prop) {
        var elem = document.getElementById(id);
        cssObj = getComputedStyle(elem);
        return cssObj.getPropertyValue(prop);
    }

    function GetHoverColor(id, prop) {
        $('#' + id).trigger('mouseover');
        simulateCssEvent(id, "hover");
        var elem = document.getElementById(id);
        cssObj = getComputedStyle(elem);
        value = cssObj.getPropertyValue(prop);
        simulateCssEvent(id, "stop");
        $('#' + id).trigger('mouseout');
        return value;
    }

    /*primary*/
    function GetBodyBackgroundColor() {
        return GetColor("body1", "background-color");
    }

    function GetBodyTextColor() {
        return GetColor("body1", "color");
    }

    function GetPrimaryBackgroundColor() {
        return GetColor("button1", "background-color");
    }

    function GetPrimaryBackgroundColorRgbValues() {
        return rgbStringToArray(GetColor("button1", "background-color"));
    }

    function GetPrimaryColorRgbValues() {
        return rgbStringToArray(GetColor("button1", "color"));
    }

    function GetBorderRadius() {
        radius = GetColor("button1", "border-radius");
        if (radius == "") {
            radius = GetColor("button1", "border-top-left-radius");
        }
        return radius;
    }

    function GetPrimaryTextColor() {
        return GetColor("button1", "color");
    }

    function GetPrimaryHoverBackgroundColor() {
        return GetHoverColor("button1", "background-color");
    }

    /*secondary*/
    function GetSecondaryBackgroundColor() {
        return GetColor("button2", "background-color");
    }

    function GetSecondaryTextColor() {
        return GetColor("button2", "color");
    }

    function GetSecondaryBackgroundColor() {
        return GetColor("button2", "background-color");
    }

    function GetSecondaryBorderColor() {
        return GetColor("button2", "border-color");
    }

    function GetSecondaryHoverBorderColor() {
        return GetHoverColor("button2", "border-color");
    }

    function GetSecondaryHoverBackgroundColor() {
        return GetHoverColor("button2", "background-color");
    }

    function GetSecondaryHoverColor() {
        return GetHoverColor("button2", "color");
    }

    function GetTextColor() {
        return GetColor("button2", "color");
    }

    function GetHyperLinkTextColor() {
        return GetColor("link1", "color");
    }

    function GetHyperLinkTextHoverColor() {
        return GetHoverColor("link1", "color");
    }

    function GetRowBackgroundColor() {
        return GetColor("gridcontent1", "background-color");
    }

    function GetRowTextColor() {
        return GetColor("row1", "color");
    }

    function GetAltRowBackgroundColor() {
        return GetColor("altrow1", "background-color");
    }

    function GetAltRowTextColor() {
        return GetColor("altrow1", "color");
    }

    function GetGridHeaderBackgroundColor() {
        return GetColor("gridhead1", "background-color");
    }

    function GetGridHeaderBorderColor() {
        return "rgba(0,0,0,0.08)";
    }

    function GetGridHeaderTextColor() {
        return GetColor("coltext1", "color");
    }

    function GetGroupPanelBackgroundColor() {
        return GetColor("grouppanel1", "background-color");
    }

    function GetGroupPanelBorderColor() {
        return "rgba(0,0,0,0.08)";
    }

    function GetGroupPanelTextColor() {
        return GetColor("grouppanel1", "color");
    }

    function GetSortedRowBackgroundColor() {
        return "rgba(0,0,0,0.2)"
    }

    function GetRowBackgroundHoverColor() {
        return GetHoverColor("row1", "background-color");
    }

    function GetFooterBackgroundColor() {
        return GetColor("footer1", "background-color");
    }

    function GetFooterTextColor() {
        return GetColor("footer1", "color");
    }

    function GetIconTextColor() {
        return GetColor("icon2", "color");
    }

    function GetIconHoverColor() {
        rgb = rgbStringToArray(GetColor("icon1", "background-color"));
        return `rgba(${rgb[0]},${rgb[1]},${rgb[2]},0.08)`;
    }

    function GetIconHoverTextColor() {
        return GetColor("icon1", "color");
    }

    function GetSelectedTabTextColor() {
        return GetColor("tab1", "color");
    }

    function GetTabTextColor() {
        return GetColor("tab2", "color");
    }

    function GetSelectedTabBackgroundColor() {
        return GetColor("tab1", "background-color");
    }

    function GetSelectedTabBorderColor() {
        return GetColor("tab1", "border-top-color");
    }

    function GetSelectedTabBackgroundImage() {
        return GetColor("tab1", "background-image");
    }

    function GetHoverTabBorderColor() {
        return GetHoverColor("tab2", "border-top-color");
    }

    function GetTabBorderColor() {
        return GetColor("tab2", "border-top-color");
    }

    function GetTabBackgroundColor() {
        return GetColor("tab2", "background-color");
    }

    function GetTabBackgroundImage() {
        bc = GetColor("tab2", "background-image");
        if (bc == "none")
            bc = GetColor("tab0", "background-image");
        return bc;
    }

    function GetHoverTabBackgroundImage() {
        return GetHoverColor("tab2", "background-image");
    }

    function GetToolBarBackgroundColor() {
        return GetColor("toolbar", "background-color");
    }

    function GetToolBarBorderColor() {
        return GetColor("toolbar", "border-color");
    }

    function GetToolBarButtonTextColor() {
        return GetColor("tb1", "color");
    }

    function GetToolBarButtonBackgroundColor() {
        return GetColor("tb1", "background-color");
    }

    function GetToolBarButtonHoverColor() {
        return GetHoverColor("tb1", "background-color");
    }

    function GetToolBarButtonTextHoverColor() {
        return GetHoverColor("tb1", "color");
    }

    function GetWidgetHeaderBackgroundColor() {
        return GetColor("title1", "background-color");
    }

    function GetWidgetBorderColor() {
        return GetColor("window1", "border-bottom-color");
    }

    function GetWidgetHeaderTextColor() {
        return GetColor("titletext1", "color");
    }

    function GetWidgetBodyBackgroundColor() {
        return GetColor("window1", "background-color");
    }

    function GetWidgetBodyTextColor() {
        return GetColor("windowcontent1", "color");
    }

    function GetInfoTextColor() {
        return GetColor("info1", "color");
    }

    function GetInfoBackgroundColor() {
        return GetColor("info1", "background-color");
    }

    function GetSuccessTextColor() {
        return GetColor("success1", "color");
    }

    function GetSuccessBackgroundColor() {
        return GetColor("success1", "background-color");
    }

    function GetWarningTextColor() {
        return GetColor("warning1", "color");
    }

    function GetWarningBackgroundColor() {
        return GetColor("warning1", "background-color");
    }

    function GetErrorTextColor() {
        return GetColor("error1", "color");
    }

    function GetErrorBackgroundColor() {
        return GetColor("error1", "background-color");
    }

    function GetMenuColor() {
        return GetColor("menutext1", "color");
    }

    function GetMenuHoverColor() {
        color = GetColor("menutext2", "color");
        return color;
    }

    $(document).ready(function () {
        $("#tabstrip").kendoTabStrip({
        });

        $("#menu").kendoMenu();
        $('#menu2').trigger('mouseover');

        $("#toolbar").kendoToolBar({
            items: [
                { type: "button", text: "Button", id: "tb1" },
                { type: "button", text: "Toggle Button", togglable: true },
                {
                    type: "splitButton",
                    text: "Insert",
                    menuButtons: [
                        { text: "Insert above", icon: "insert-up" },
                        { text: "Insert between", icon: "insert-middle" },
                        { text: "Insert below", icon: "insert-down" }
                    ]
                },
                { type: "separator" },
                { template: "<label for='dropdown'>Format:</label>" },
                {
                    template: "<input id='dropdown' style='width: 150px;' />",
                    overflow: "never"
                },
                { type: "separator" },
                {
                    type: "buttonGroup",
                    buttons: [
                        { icon: "align-left", text: "Left", togglable: true, group: "text-align" },
                        { icon: "align-center", text: "Center", togglable: true, group: "text-align" },
                        { icon: "align-right", text: "Right", togglable: true, group: "text-align" }
                    ]
                },
                {
                    type: "buttonGroup",
                    buttons: [
                        { icon: "bold", text: "Bold", togglable: true },
                        { icon: "italic", text: "Italic", togglable: true },
                        { icon: "underline", text: "Underline", togglable: true }
                    ]
                },
                {
                    type: "button",
                    text: "Action",
                    overflow: "always"
                },
                {
                    type: "button",
                    text: "Another Action",
                    overflow: "always"
                },
                {
                    type: "button",
                    text: "Something else here",
                    overflow: "always"
                }
            ]
        });

        window.parent.kendoloaded = true;
    });
</script>
</body>
</html>
