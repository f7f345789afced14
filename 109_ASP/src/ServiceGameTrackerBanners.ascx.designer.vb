Option Strict On
Option Explicit On


Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class interface_gamehosting_usercontrols_servicegametrackerbanners_ascx
    Inherits Global.Web.GameHosting.ServiceGameTrackerBanners1

    Private Shared __initialized As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ServiceGameTrackerBanners.ascx"
        If Not interface_gamehosting_usercontrols_servicegametrackerbanners_ascx.__initialized Then
            interface_gamehosting_usercontrols_servicegametrackerbanners_ascx.__initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile auto-property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile,System.Web.Profile.DefaultProfile)
        End Get
    End Property
    
    '''<summary>
    '''SupportAutoEvents auto-property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return false
        End Get
    End Property
    
    '''<summary>
    '''ApplicationInstance auto-property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance,global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTabBanners() As Global.Telerik.Web.UI.RadTab
        Dim ctrl As New Global.Telerik.Web.UI.RadTab()
        TabBanners = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "GameTracker.com Banners"
        ctrl.PageViewID = "PageViewBanners"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabBanners")
        ctrl.Selected = True
        ctrl.Visible = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control3(ByVal __ctrl As Global.Telerik.Web.UI.RadTabCollection)
        __ctrl.Add(Me.__BuildControlTabBanners())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadTabStripBanners() As Global.Telerik.Web.UI.RadTabStrip
        Dim ctrl As New Global.Telerik.Web.UI.RadTabStrip()
        RadTabStripBanners = ctrl
        ctrl.SkinID = "RadTabStrip"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadTabStripBanners"
        ctrl.MultiPageID = "RadMultiPageBanners"
        ctrl.SelectedIndex = 0
        Me.__BuildControl__control3(ctrl.Tabs)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "        ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim ctrl As New interface_base_usercontrols_tabtoolbar_ascx()
        TabToolBar1 = CType(ctrl, Global.Web.Base.TabToolBar)
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "TabToolBar1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "        <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "           <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""4"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf)
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelStatus() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelStatus = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelStatus"
        ctrl.EnableViewState = False
        ctrl.Text = "Status:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelStatusDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelStatusDisplay = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelStatusDisplay"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf)
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPlaceHolderSubmit() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderSubmit = ctrl
        ctrl.ID = "PlaceHolderSubmit"
        ctrl.Visible = False
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control6())
        parser.AddParsedSubObject(Me.__BuildControlLabelStatus())
        parser.AddParsedSubObject(Me.__BuildControl__control7())
        parser.AddParsedSubObject(Me.__BuildControlLabelStatusDisplay())
        parser.AddParsedSubObject(Me.__BuildControl__control8())
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelLink() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelLink = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelLink"
        ctrl.EnableViewState = False
        ctrl.Text = "Url:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control10() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlHyperlinkGameTracker() As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.HyperLink()
        HyperlinkGameTracker = ctrl
        ctrl.SkinID = "HyperLink"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "HyperlinkGameTracker"
        ctrl.Target = "_blank"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control11() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""4"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    <div style=""display:block;padding-left:10px;"">" & vbCrLf & "        ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "            ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control13() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLiteral560x95Banner() As System.Web.UI.WebControls.Literal
        Dim ctrl As New System.Web.UI.WebControls.Literal()
        Literal560x95Banner = ctrl
        ctrl.ID = "Literal560x95Banner"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control14() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                    <div class=""SolneZa_VerticalSpacer""></div>" & vbCrLf & "                    ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTab560x95BannerHtmlCode() As Global.Telerik.Web.UI.RadTab
        Dim ctrl As New Global.Telerik.Web.UI.RadTab()
        Tab560x95BannerHtmlCode = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "560x95 Website/Blog Code"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "Tab560x95BannerHtmlCode")
        ctrl.PageViewID = "PageView560x95BannerHtmlCode"
        ctrl.Selected = True
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTab560x95BannerForumCode() As Global.Telerik.Web.UI.RadTab
        Dim ctrl As New Global.Telerik.Web.UI.RadTab()
        Tab560x95BannerForumCode = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "560x95 Forum Code"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "Tab560x95BannerForumCode")
        ctrl.PageViewID = "PageView560x95BannerForumCode"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control15(ByVal __ctrl As Global.Telerik.Web.UI.RadTabCollection)
        __ctrl.Add(Me.__BuildControlTab560x95BannerHtmlCode())
        __ctrl.Add(Me.__BuildControlTab560x95BannerForumCode())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadTabStrip560x95BannerCode() As Global.Telerik.Web.UI.RadTabStrip
        Dim ctrl As New Global.Telerik.Web.UI.RadTabStrip()
        RadTabStrip560x95BannerCode = ctrl
        ctrl.SkinID = "RadTabStrip"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadTabStrip560x95BannerCode"
        ctrl.MultiPageID = "RadMultiPage560x95BannerCode"
        ctrl.Width = New System.Web.UI.WebControls.Unit(560.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.SelectedIndex = 0
        Me.__BuildControl__control15(ctrl.Tabs)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control16() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                        ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control17() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                            ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBox560x95BannerHtmlCode() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBox560x95BannerHtmlCode = ctrl
        ctrl.SkinID = "TextAreaWrap"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBox560x95BannerHtmlCode"
        ctrl.ReadOnly = True
        ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
        ctrl.Width = New System.Web.UI.WebControls.Unit(560.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Height = New System.Web.UI.WebControls.Unit(95.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control18() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                        ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPageView560x95BannerHtmlCode() As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
        PageView560x95BannerHtmlCode = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageView560x95BannerHtmlCode"
        ctrl.Selected = True
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control17())
        parser.AddParsedSubObject(Me.__BuildControlTextBox560x95BannerHtmlCode())
        parser.AddParsedSubObject(Me.__BuildControl__control18())
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control19() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                        ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control20() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                            ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBox560x95BannerForumCode() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBox560x95BannerForumCode = ctrl
        ctrl.SkinID = "TextAreaWrap"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBox560x95BannerForumCode"
        ctrl.ReadOnly = True
        ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
        ctrl.Width = New System.Web.UI.WebControls.Unit(560.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Height = New System.Web.UI.WebControls.Unit(95.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control21() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                        ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPageView560x95BannerForumCode() As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
        PageView560x95BannerForumCode = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageView560x95BannerForumCode"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control20())
        parser.AddParsedSubObject(Me.__BuildControlTextBox560x95BannerForumCode())
        parser.AddParsedSubObject(Me.__BuildControl__control21())
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control22() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                    ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadMultiPage560x95BannerCode() As Global.Telerik.Web.UI.RadMultiPage
        Dim ctrl As New Global.Telerik.Web.UI.RadMultiPage()
        RadMultiPage560x95BannerCode = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadMultiPage560x95BannerCode"
        ctrl.SelectedIndex = 0
        ctrl.ScrollBars = CType(5, Global.Telerik.Web.UI.MultiPageScrollBars)
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control16())
        parser.AddParsedSubObject(Me.__BuildControlPageView560x95BannerHtmlCode())
        parser.AddParsedSubObject(Me.__BuildControl__control19())
        parser.AddParsedSubObject(Me.__BuildControlPageView560x95BannerForumCode())
        parser.AddParsedSubObject(Me.__BuildControl__control22())
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control23() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                    <div class=""SolneZa_VerticalSpacer""></div>" & vbCrLf & "                    <div class=""SolneZa_VerticalSpacer""></div>" & vbCrLf & "                    <div class=""SolneZa_VerticalSpacer""></div>" & vbCrLf & "                    <div class=""SolneZa_VerticalSpacer""></div>" & vbCrLf & "                ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPlaceHolder560x95BannerInformation() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolder560x95BannerInformation = ctrl
        ctrl.ID = "PlaceHolder560x95BannerInformation"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControlLiteral560x95Banner())
        parser.AddParsedSubObject(Me.__BuildControl__control14())
        parser.AddParsedSubObject(Me.__BuildControlRadTabStrip560x95BannerCode())
        parser.AddParsedSubObject(Me.__BuildControlRadMultiPage560x95BannerCode())
        parser.AddParsedSubObject(Me.__BuildControl__control23())
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control24() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                " & vbCrLf & "                ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLiteral350x20Banner() As System.Web.UI.WebControls.Literal
        Dim ctrl As New System.Web.UI.WebControls.Literal()
        Literal350x20Banner = ctrl
        ctrl.ID = "Literal350x20Banner"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control25() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                    <div class=""SolneZa_VerticalSpacer""></div>" & vbCrLf & "                    ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTab350x20BannerHtmlCode() As Global.Telerik.Web.UI.RadTab
        Dim ctrl As New Global.Telerik.Web.UI.RadTab()
        Tab350x20BannerHtmlCode = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "350x20 Website/Blog Code"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "Tab350x20BannerHtmlCode")
        ctrl.PageViewID = "PageView350x20BannerHtmlCode"
        ctrl.Selected = True
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTab350x20BannerForumCode() As Global.Telerik.Web.UI.RadTab
        Dim ctrl As New Global.Telerik.Web.UI.RadTab()
        Tab350x20BannerForumCode = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "350x20 Forum Code"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "Tab350x20BannerForumCode")
        ctrl.PageViewID = "PageView350x20BannerForumCode"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control26(ByVal __ctrl As Global.Telerik.Web.UI.RadTabCollection)
        __ctrl.Add(Me.__BuildControlTab350x20BannerHtmlCode())
        __ctrl.Add(Me.__BuildControlTab350x20BannerForumCode())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadTabStrip350x20BannerCode() As Global.Telerik.Web.UI.RadTabStrip
        Dim ctrl As New Global.Telerik.Web.UI.RadTabStrip()
        RadTabStrip350x20BannerCode = ctrl
        ctrl.SkinID = "RadTabStrip"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadTabStrip350x20BannerCode"
        ctrl.MultiPageID = "RadMultiPage350x20BannerCode"
        ctrl.Width = New System.Web.UI.WebControls.Unit(560.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.SelectedIndex = 0
        Me.__BuildControl__control26(ctrl.Tabs)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control27() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                        ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control28() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                            ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBox350x20BannerHtmlCode() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBox350x20BannerHtmlCode = ctrl
        ctrl.SkinID = "TextAreaWrap"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBox350x20BannerHtmlCode"
        ctrl.ReadOnly = True
        ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
        ctrl.Width = New System.Web.UI.WebControls.Unit(560.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Height = New System.Web.UI.WebControls.Unit(95.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control29() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                        ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPageView350x20BannerHtmlCode() As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
        PageView350x20BannerHtmlCode = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageView350x20BannerHtmlCode"
        ctrl.Selected = True
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control28())
        parser.AddParsedSubObject(Me.__BuildControlTextBox350x20BannerHtmlCode())
        parser.AddParsedSubObject(Me.__BuildControl__control29())
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control30() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                        ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control31() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                            ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBox350x20BannerForumCode() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBox350x20BannerForumCode = ctrl
        ctrl.SkinID = "TextAreaWrap"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBox350x20BannerForumCode"
        ctrl.ReadOnly = True
        ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
        ctrl.Width = New System.Web.UI.WebControls.Unit(560.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Height = New System.Web.UI.WebControls.Unit(95.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control32() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                        ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPageView350x20BannerForumCode() As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
        PageView350x20BannerForumCode = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageView350x20BannerForumCode"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control31())
        parser.AddParsedSubObject(Me.__BuildControlTextBox350x20BannerForumCode())
        parser.AddParsedSubObject(Me.__BuildControl__control32())
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control33() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                    ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadMultiPage350x20BannerCode() As Global.Telerik.Web.UI.RadMultiPage
        Dim ctrl As New Global.Telerik.Web.UI.RadMultiPage()
        RadMultiPage350x20BannerCode = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadMultiPage350x20BannerCode"
        ctrl.SelectedIndex = 0
        ctrl.ScrollBars = CType(5, Global.Telerik.Web.UI.MultiPageScrollBars)
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control27())
        parser.AddParsedSubObject(Me.__BuildControlPageView350x20BannerHtmlCode())
        parser.AddParsedSubObject(Me.__BuildControl__control30())
        parser.AddParsedSubObject(Me.__BuildControlPageView350x20BannerForumCode())
        parser.AddParsedSubObject(Me.__BuildControl__control33())
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control34() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                    <div class=""SolneZa_VerticalSpacer""></div>" & vbCrLf & "                    <div class=""SolneZa_VerticalSpacer""></div>" & vbCrLf & "                    <div class=""SolneZa_VerticalSpacer""></div>" & vbCrLf & "                    <div class=""SolneZa_VerticalSpacer""></div>" & vbCrLf & "                ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPlaceHolder350x20BannerInformation() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolder350x20BannerInformation = ctrl
        ctrl.ID = "PlaceHolder350x20BannerInformation"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControlLiteral350x20Banner())
        parser.AddParsedSubObject(Me.__BuildControl__control25())
        parser.AddParsedSubObject(Me.__BuildControlRadTabStrip350x20BannerCode())
        parser.AddParsedSubObject(Me.__BuildControlRadMultiPage350x20BannerCode())
        parser.AddParsedSubObject(Me.__BuildControl__control34())
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control35() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                " & vbCrLf & "                ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control36() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                    <div style=""float:left;"">")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLiteral160Banner() As System.Web.UI.WebControls.Literal
        Dim ctrl As New System.Web.UI.WebControls.Literal()
        Literal160Banner = ctrl
        ctrl.ID = "Literal160Banner"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control37() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl("</div>" & vbCrLf & "                    <div style=""float:left;padding-left:10px;"">" & vbCrLf & "                        ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTab160BannerHtmlCode() As Global.Telerik.Web.UI.RadTab
        Dim ctrl As New Global.Telerik.Web.UI.RadTab()
        Tab160BannerHtmlCode = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "160px Website/Blog Code"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "Tab160BannerHtmlCode")
        ctrl.PageViewID = "PageView160BannerHtmlCode"
        ctrl.Selected = True
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTab160BannerForumCode() As Global.Telerik.Web.UI.RadTab
        Dim ctrl As New Global.Telerik.Web.UI.RadTab()
        Tab160BannerForumCode = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "160px Forum Code"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "Tab160BannerForumCode")
        ctrl.PageViewID = "PageView160BannerForumCode"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control38(ByVal __ctrl As Global.Telerik.Web.UI.RadTabCollection)
        __ctrl.Add(Me.__BuildControlTab160BannerHtmlCode())
        __ctrl.Add(Me.__BuildControlTab160BannerForumCode())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadTabStrip160BannerCode() As Global.Telerik.Web.UI.RadTabStrip
        Dim ctrl As New Global.Telerik.Web.UI.RadTabStrip()
        RadTabStrip160BannerCode = ctrl
        ctrl.SkinID = "RadTabStrip"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadTabStrip160BannerCode"
        ctrl.MultiPageID = "RadMultiPage160BannerCode"
        ctrl.Width = New System.Web.UI.WebControls.Unit(560.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.SelectedIndex = 0
        Me.__BuildControl__control38(ctrl.Tabs)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control39() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                            ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control40() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                                ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBox160BannerHtmlCode() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBox160BannerHtmlCode = ctrl
        ctrl.SkinID = "TextAreaWrap"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBox160BannerHtmlCode"
        ctrl.ReadOnly = True
        ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
        ctrl.Width = New System.Web.UI.WebControls.Unit(560.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Height = New System.Web.UI.WebControls.Unit(95.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control41() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                            ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPageView160BannerHtmlCode() As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
        PageView160BannerHtmlCode = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageView160BannerHtmlCode"
        ctrl.Selected = True
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control40())
        parser.AddParsedSubObject(Me.__BuildControlTextBox160BannerHtmlCode())
        parser.AddParsedSubObject(Me.__BuildControl__control41())
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control42() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                            ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control43() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                                ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBox160BannerForumCode() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBox160BannerForumCode = ctrl
        ctrl.SkinID = "TextAreaWrap"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBox160BannerForumCode"
        ctrl.ReadOnly = True
        ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
        ctrl.Width = New System.Web.UI.WebControls.Unit(560.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Height = New System.Web.UI.WebControls.Unit(95.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control44() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                            ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPageView160BannerForumCode() As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
        PageView160BannerForumCode = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageView160BannerForumCode"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control43())
        parser.AddParsedSubObject(Me.__BuildControlTextBox160BannerForumCode())
        parser.AddParsedSubObject(Me.__BuildControl__control44())
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control45() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                        ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadMultiPage160BannerCode() As Global.Telerik.Web.UI.RadMultiPage
        Dim ctrl As New Global.Telerik.Web.UI.RadMultiPage()
        RadMultiPage160BannerCode = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadMultiPage160BannerCode"
        ctrl.SelectedIndex = 0
        ctrl.ScrollBars = CType(5, Global.Telerik.Web.UI.MultiPageScrollBars)
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control39())
        parser.AddParsedSubObject(Me.__BuildControlPageView160BannerHtmlCode())
        parser.AddParsedSubObject(Me.__BuildControl__control42())
        parser.AddParsedSubObject(Me.__BuildControlPageView160BannerForumCode())
        parser.AddParsedSubObject(Me.__BuildControl__control45())
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control46() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    <div class=""SolneZa_VerticalSpacer"" style=""clear:left;""></div>" & vbCrLf & "                    <div class=""SolneZa_VerticalSpacer""></div>" & vbCrLf & "                    <div class=""SolneZa_VerticalSpacer""></div>" & vbCrLf & "                    <div class=""SolneZa_VerticalSpacer""></div>" & vbCrLf & "                ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPlaceHolder160BannerInformation() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolder160BannerInformation = ctrl
        ctrl.ID = "PlaceHolder160BannerInformation"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control36())
        parser.AddParsedSubObject(Me.__BuildControlLiteral160Banner())
        parser.AddParsedSubObject(Me.__BuildControl__control37())
        parser.AddParsedSubObject(Me.__BuildControlRadTabStrip160BannerCode())
        parser.AddParsedSubObject(Me.__BuildControlRadMultiPage160BannerCode())
        parser.AddParsedSubObject(Me.__BuildControl__control46())
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control47() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                " & vbCrLf & "                ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control48() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                    <div style=""float:left;"">")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLiteralHtmlBanner() As System.Web.UI.WebControls.Literal
        Dim ctrl As New System.Web.UI.WebControls.Literal()
        LiteralHtmlBanner = ctrl
        ctrl.ID = "LiteralHtmlBanner"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control49() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl("</div>" & vbCrLf & "                    <div style=""float:left;padding-left:10px;"">" & vbCrLf & "                        ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTabHtmlBannerHtmlCode() As Global.Telerik.Web.UI.RadTab
        Dim ctrl As New Global.Telerik.Web.UI.RadTab()
        TabHtmlBannerHtmlCode = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "Website/Blog Code"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabHtmlBannerHtmlCode")
        ctrl.PageViewID = "PageViewHtmlBannerHtmlCode"
        ctrl.Selected = True
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control50(ByVal __ctrl As Global.Telerik.Web.UI.RadTabCollection)
        __ctrl.Add(Me.__BuildControlTabHtmlBannerHtmlCode())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadTabStripHtmlBannerCode() As Global.Telerik.Web.UI.RadTabStrip
        Dim ctrl As New Global.Telerik.Web.UI.RadTabStrip()
        RadTabStripHtmlBannerCode = ctrl
        ctrl.SkinID = "RadTabStrip"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadTabStripHtmlBannerCode"
        ctrl.MultiPageID = "RadMultiPageHtmlBannerCode"
        ctrl.Width = New System.Web.UI.WebControls.Unit(560.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.SelectedIndex = 0
        Me.__BuildControl__control50(ctrl.Tabs)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control51() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                            ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control52() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                                ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxHtmlBannerHtmlCode() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxHtmlBannerHtmlCode = ctrl
        ctrl.SkinID = "TextAreaWrap"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxHtmlBannerHtmlCode"
        ctrl.ReadOnly = True
        ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
        ctrl.Width = New System.Web.UI.WebControls.Unit(560.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Height = New System.Web.UI.WebControls.Unit(95.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control53() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                            ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPageViewHtmlBannerHtmlCode() As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
        PageViewHtmlBannerHtmlCode = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageViewHtmlBannerHtmlCode"
        ctrl.Selected = True
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control52())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxHtmlBannerHtmlCode())
        parser.AddParsedSubObject(Me.__BuildControl__control53())
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control54() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                        ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadMultiPageHtmlBannerCode() As Global.Telerik.Web.UI.RadMultiPage
        Dim ctrl As New Global.Telerik.Web.UI.RadMultiPage()
        RadMultiPageHtmlBannerCode = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadMultiPageHtmlBannerCode"
        ctrl.SelectedIndex = 0
        ctrl.ScrollBars = CType(5, Global.Telerik.Web.UI.MultiPageScrollBars)
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control51())
        parser.AddParsedSubObject(Me.__BuildControlPageViewHtmlBannerHtmlCode())
        parser.AddParsedSubObject(Me.__BuildControl__control54())
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control55() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPlaceHolderHtmlBannerInformation() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderHtmlBannerInformation = ctrl
        ctrl.ID = "PlaceHolderHtmlBannerInformation"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control48())
        parser.AddParsedSubObject(Me.__BuildControlLiteralHtmlBanner())
        parser.AddParsedSubObject(Me.__BuildControl__control49())
        parser.AddParsedSubObject(Me.__BuildControlRadTabStripHtmlBannerCode())
        parser.AddParsedSubObject(Me.__BuildControlRadMultiPageHtmlBannerCode())
        parser.AddParsedSubObject(Me.__BuildControl__control55())
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control56() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "            ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPageViewBanners() As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
        PageViewBanners = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageViewBanners"
        ctrl.Selected = True
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control13())
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolder560x95BannerInformation())
        parser.AddParsedSubObject(Me.__BuildControl__control24())
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolder350x20BannerInformation())
        parser.AddParsedSubObject(Me.__BuildControl__control35())
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolder160BannerInformation())
        parser.AddParsedSubObject(Me.__BuildControl__control47())
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolderHtmlBannerInformation())
        parser.AddParsedSubObject(Me.__BuildControl__control56())
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control57() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "        ")
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadMultiPageBanners() As Global.Telerik.Web.UI.RadMultiPage
        Dim ctrl As New Global.Telerik.Web.UI.RadMultiPage()
        RadMultiPageBanners = ctrl
        ctrl.SkinID = "RadMultiPage"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadMultiPageBanners"
        ctrl.SelectedIndex = 0
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control12())
        parser.AddParsedSubObject(Me.__BuildControlPageViewBanners())
        parser.AddParsedSubObject(Me.__BuildControl__control57())
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control58() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf)
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelContainer = ctrl
        ctrl.SkinID = "Panel"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelContainer"
        ctrl.IsHeaderContainer = True
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control2())
        parser.AddParsedSubObject(Me.__BuildControlRadTabStripBanners())
        parser.AddParsedSubObject(Me.__BuildControl__control4())
        parser.AddParsedSubObject(Me.__BuildControlTabToolBar1())
        parser.AddParsedSubObject(Me.__BuildControl__control5())
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolderSubmit())
        parser.AddParsedSubObject(Me.__BuildControl__control9())
        parser.AddParsedSubObject(Me.__BuildControlLabelLink())
        parser.AddParsedSubObject(Me.__BuildControl__control10())
        parser.AddParsedSubObject(Me.__BuildControlHyperlinkGameTracker())
        parser.AddParsedSubObject(Me.__BuildControl__control11())
        parser.AddParsedSubObject(Me.__BuildControlRadMultiPageBanners())
        parser.AddParsedSubObject(Me.__BuildControl__control58())
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_servicegametrackerbanners_ascx)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.__BuildControlPanelContainer())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
