Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/WidgetContainer.ascx (absent from the source),
    ''' built from its markup (166): the dock layout with its message and five dock zones, the zones'
    ''' script, and the hidden panel that adds a widget (module, widget, add and cancel, its message).
    ''' </summary>
    Public Class interface_base_usercontrols_widgetcontainer_ascx
        Inherits Global.Web.Base.WidgetContainer

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/WidgetContainer.ascx"
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            RadAjaxManagerProxy1 = New Global.Telerik.Web.UI.RadAjaxManagerProxy() With {.ID = "RadAjaxManagerProxy1"}
            RadDockLayout1 = New Global.Telerik.Web.UI.RadDockLayout() With {.ID = "RadDockLayout1", .EnableEmbeddedSkins = False, .Skin = "SolneZa", .Visible = True}
            Message2 = New Global.SolneZa.SDK.Web.UI.Message() With {.ID = "Message2", .SkinID = "Message"}
            RadDockZone1 = NewZone("RadDockZone1")
            RadDockZone2 = NewZone("RadDockZone2")
            RadDockZone3 = NewZone("RadDockZone3")
            RadDockZone4 = NewZone("RadDockZone4")
            RadDockZone5 = NewZone("RadDockZone5")
            Dim zones As New List(Of Object)
            For Each zone As Global.Telerik.Web.UI.RadDockZone In {RadDockZone1, RadDockZone2, RadDockZone3, RadDockZone4, RadDockZone5}
                zones.Add(vbCrLf & "            </td>" & vbCrLf & "            <td class=""Top"">" & vbCrLf & "                ")
                zones.Add(zone)
            Next
            zones(0) = vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""Top"">" & vbCrLf & "                "
            AddParsed(RadDockLayout1, vbCrLf & "    <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table Widgets"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""5"">" & vbCrLf & "                    ", Message2)
            AddParsed(RadDockLayout1, zones.ToArray())
            AddParsed(RadDockLayout1, vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf)

            ' The script names the zones and the panel by their client ids (<%= ... ClientID%>), known at render.
            RadScriptBlock1 = New Global.Telerik.Web.UI.RadScriptBlock() With {.ID = "RadScriptBlock1"}
            Dim script As New LiteralControl()
            AddParsed(RadScriptBlock1, script)
            AddHandler PreRender, Sub() script.Text = vbCrLf & "<script type=""text/javascript"">" & vbCrLf &
                "    function " & ClientID & "ResizeDockZones() {" & vbCrLf &
                "        var footerheight=0;" & vbCrLf &
                "        if ($get(""footer""))" & vbCrLf &
                "            footerheight = $get(""footer"").offsetHeight;" & vbCrLf &
                "        var dz1 = $get(""" & RadDockZone1.ClientID & """);" & vbCrLf &
                "        var dz2 = $get(""" & RadDockZone2.ClientID & """);" & vbCrLf &
                "        var dz3 = $get(""" & RadDockZone3.ClientID & """);" & vbCrLf &
                "        var dz4 = $get(""" & RadDockZone4.ClientID & """);" & vbCrLf &
                "        var dz5 = $get(""" & RadDockZone5.ClientID & """);" & vbCrLf &
                "    }" & vbCrLf &
                "    function " & ClientID & "ConfigureWidgets() {" & vbCrLf &
                "        SolneZa.LayoutManager.fade('" & PanelConfiguration.ClientID & "');" & vbCrLf &
                "    }" & vbCrLf &
                "</script>" & vbCrLf

            PanelConfiguration = New Global.SolneZa.SDK.Web.UI.Panel() With {.ID = "PanelConfiguration", .CssClass = "HiddenToolBarPopupPanel AddWidgetPanel"}
            PanelConfiguration.Style("display") = "none"
            PanelConfiguration.Style("opacity") = "0"
            PanelConfigContainer = New Global.SolneZa.SDK.Web.UI.Panel() With {.ID = "PanelConfigContainer"}
            LabelModule = New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelModule", .Text = "Module:", .EnableViewState = False}
            DropDownListModule = New Global.SolneZa.SDK.Web.UI.DropDownList() With {.ID = "DropDownListModule", .DataValueField = "ModuleId", .DataTextField = "Name", .AutoPostBack = True}
            LabelWidget = New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelWidget", .Text = "Widget:", .EnableViewState = False}
            DropDownListWidget = New Global.SolneZa.SDK.Web.UI.DropDownList() With {.ID = "DropDownListWidget", .DataValueField = "UserControlId", .SkinID = "DropDownList", .DataTextField = "TabHeader"}
            LinkButtonAdd = New Global.SolneZa.SDK.Web.UI.LinkButton() With {.SkinID = "LinkButton", .ID = "LinkButtonAdd", .Text = "[ Add ]"}
            HyperLinkCancel = New Global.SolneZa.SDK.Web.UI.HyperLink() With {.SkinID = "HyperLinkCommand", .ID = "HyperLinkCancel", .Text = "[ Cancel ]"}
            Message1 = New Global.SolneZa.SDK.Web.UI.Message() With {.SkinID = "Message", .ID = "Message1"}
            AddParsed(PanelConfigContainer,
                vbCrLf & "        <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"" align=""center"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ",
                LabelModule, vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ",
                DropDownListModule, vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ",
                LabelWidget, vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ",
                DropDownListWidget, vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" class=""SolneZa_VerticalSpacer""></td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""Centered"" colspan=""2"">" & vbCrLf & "                    ",
                LinkButtonAdd, " ", HyperLinkCancel, vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""Centered SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    ",
                Message1, vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        ")
            AddParsed(PanelConfiguration, vbCrLf & "        ", PanelConfigContainer, vbCrLf)

            AddParsed(Me, vbCrLf & vbCrLf, RadAjaxManagerProxy1, vbCrLf, RadDockLayout1, vbCrLf, RadScriptBlock1, vbCrLf, PanelConfiguration)
        End Sub

        Private Shared Function NewZone(id As String) As Global.Telerik.Web.UI.RadDockZone
            Return New Global.Telerik.Web.UI.RadDockZone() With {.ID = id, .MinHeight = Unit.Parse("300px"), .MinWidth = Unit.Parse("375px"), .Width = Unit.Parse("375px"), .BorderStyle = BorderStyle.None}
        End Function

    End Class
End Namespace
