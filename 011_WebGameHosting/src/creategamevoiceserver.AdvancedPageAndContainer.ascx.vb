' Builds part of the control tree for the game and voice server creation control: the advanced
' scheduling panel, the multi-page that switches between four page views, the outer container
' panel and the script block. Each builder creates one control and stores it in its matching
' field. It applies skin settings and sets the control's ID, then builds the children by calling
' other builders and adding each result through IParserAccessor.AddParsedSubObject. Builders nest
' from the outside in: the container panel builds the multi-page, the multi-page builds the
' advanced page view, and that view builds the advanced panel. Literal controls supply the line
' breaks and indentation between the named controls.
Imports Web.GameHosting
Namespace Global.ASP

Partial Public Class interface_gamehosting_usercontrols_creategamevoiceserver_ascx
    Inherits Web.GameHosting.CreateGameVoiceServer1

    ''' <summary>
    ''' Creates the advanced-options panel and fills it with schedule controls. First come a
    ''' creation label, create-now and create-at-time radio buttons, a creation-time label and a
    ''' date-time picker. The same pattern follows for deletion, with don't-delete and
    ''' delete-at-time choices. The delete-owner table row comes last. A literal from a numbered
    ''' helper sits between each pair of named controls, and the panel renders everything in exactly
    ''' the order it is added.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelAdvanced() As SolneZa.SDK.Web.UI.Panel
        Dim target1 As SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As SolneZa.SDK.Web.UI.Panel

        __ctrl = New SolneZa.SDK.Web.UI.Panel()

        ' Stores the new panel in the PanelAdvanced field, so the class's other members can use it
        ' once the tree is built.
        Me.PanelAdvanced = __ctrl
        ' No SkinID is set on this panel, so ApplyStyleSheetSkin applies only the theme's default
        ' skin for this control type, if the page has a style-sheet theme.
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PanelAdvanced"
        Dim __ctrl3 As System.Web.UI.LiteralControl
        Dim __ctrl40 As interface_base_usercontrols_objectselection_datetime_ascx
        Dim __ctrl7 As System.Web.UI.LiteralControl
        Dim __ctrl19 As SolneZa.SDK.Web.UI.Label
        Dim __ctrl15 As System.Web.UI.LiteralControl
        Dim __ctrl20 As SolneZa.SDK.Web.UI.RadioButton
        Dim __ctrl16 As System.Web.UI.LiteralControl
        Dim __ctrl21 As SolneZa.SDK.Web.UI.RadioButton
        Dim __ctrl17 As System.Web.UI.LiteralControl
        Dim __ctrl22 As SolneZa.SDK.Web.UI.Label
        Dim __ctrl4 As System.Web.UI.LiteralControl
        Dim __ctrl5 As SolneZa.SDK.Web.UI.Label
        Dim __ctrl41 As interface_base_usercontrols_objectselection_datetime_ascx
        Dim __ctrl8 As System.Web.UI.LiteralControl
        Dim __ctrl23 As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl10 As System.Web.UI.LiteralControl
        Dim __ctrl11 As System.Web.UI.LiteralControl
        Dim __ctrl24 As SolneZa.SDK.Web.UI.RadioButton
        Dim __ctrl12 As System.Web.UI.LiteralControl
        Dim __ctrl25 As SolneZa.SDK.Web.UI.RadioButton
        Dim __ctrl13 As System.Web.UI.LiteralControl
        Dim __ctrl26 As SolneZa.SDK.Web.UI.Label
        Dim __parser As System.Web.UI.IParserAccessor

        ' Children go through IParserAccessor.AddParsedSubObject, which is the path the page
        ' parser uses. Each child is appended to the panel's Controls collection in call order.
        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' Calls alternate between a literal from a numbered helper and a named control from a Me.
        ' builder. Swapping any two calls changes the rendered order of the schedule options.
        __ctrl3 = __BuildControl__control347()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl5 = Me.__BuildControlLabelScheduleCreation()
        __parser.AddParsedSubObject(__ctrl5)
        __ctrl11 = __BuildControl__control348()
        __parser.AddParsedSubObject(__ctrl11)
        __ctrl24 = Me.__BuildControlRadioButtonCreateNow()
        __parser.AddParsedSubObject(__ctrl24)
        __ctrl13 = __BuildControl__control349()
        __parser.AddParsedSubObject(__ctrl13)
        __ctrl25 = Me.__BuildControlRadioButtonCreateTime()
        __parser.AddParsedSubObject(__ctrl25)
        __ctrl15 = __BuildControl__control350()
        __parser.AddParsedSubObject(__ctrl15)
        __ctrl26 = Me.__BuildControlLabelCreateTime()
        __parser.AddParsedSubObject(__ctrl26)
        __ctrl17 = __BuildControl__control351()
        __parser.AddParsedSubObject(__ctrl17)
        ' The creation-time picker is added after the create-at-time radio button and its label,
        ' so it renders after them.
        __ctrl40 = Me.__BuildControlDateTimeCreationTime()
        __parser.AddParsedSubObject(__ctrl40)
        __ctrl7 = __BuildControl__control352()
        __parser.AddParsedSubObject(__ctrl7)
        __ctrl19 = Me.__BuildControlLabelScheduleDeletion()
        __parser.AddParsedSubObject(__ctrl19)
        __ctrl16 = __BuildControl__control353()
        __parser.AddParsedSubObject(__ctrl16)
        __ctrl20 = Me.__BuildControlRadioButtonDontDelete()
        __parser.AddParsedSubObject(__ctrl20)
        __ctrl12 = __BuildControl__control354()
        __parser.AddParsedSubObject(__ctrl12)
        __ctrl21 = Me.__BuildControlRadioButtonDeleteTime()
        __parser.AddParsedSubObject(__ctrl21)
        __ctrl10 = __BuildControl__control355()
        __parser.AddParsedSubObject(__ctrl10)
        __ctrl22 = Me.__BuildControlLabelDeleteTime()
        __parser.AddParsedSubObject(__ctrl22)
        __ctrl8 = __BuildControl__control356()
        __parser.AddParsedSubObject(__ctrl8)
        ' The deletion-time picker mirrors the creation block: it is added after the
        ' delete-at-time radio button and its label.
        __ctrl41 = Me.__BuildControlDateTimeDeletionTime()
        __parser.AddParsedSubObject(__ctrl41)
        __ctrl4 = __BuildControl__control357()
        __parser.AddParsedSubObject(__ctrl4)
        ' The delete-owner row is the last named control in the panel; only one trailing literal
        ' follows it.
        __ctrl23 = Me.__BuildControlTRDeleteOwner()
        __parser.AddParsedSubObject(__ctrl23)
        Dim __ctrl30 As System.Web.UI.LiteralControl

        __ctrl30 = Me.__BuildControl__control364()
        __parser.AddParsedSubObject(__ctrl30)

        ' Passes the finished panel and a fixed set of trace values to
        ' __PageInspector_SetTraceData before returning. Every builder here ends with the same
        ' kind of call.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 39547, 3132, False})
        target1 = __ctrl

        Return target1
    End Function

    ''' <summary>
    ''' Returns a literal holding CR LF (ChrW(13), ChrW(10)) followed by four spaces. The advanced
    ''' page view adds it after the advanced panel.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control365() As System.Web.UI.LiteralControl
        Dim target2 As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 42679, 6, True})
        target2 = __ctrl

        Return target2
    End Function

    ''' <summary>
    ''' Builds the advanced page view. SkinID must be set before ApplyStyleSheetSkin, because the
    ''' skin is chosen by SkinID when it is applied; setting it later would leave the default skin
    ''' in place. The view then wraps the advanced panel between two literals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageViewAdvanced() As Telerik.Web.UI.RadPageView
        Dim target3 As Telerik.Web.UI.RadPageView
        Dim __ctrl As Telerik.Web.UI.RadPageView

        __ctrl = New Telerik.Web.UI.RadPageView()

        Me.PageViewAdvanced = __ctrl
        CType(__ctrl, System.Web.UI.WebControls.WebControl).SkinID = "RadPageView"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PageViewAdvanced"
        Dim __ctrl3 As System.Web.UI.LiteralControl
        Dim __ctrl2 As SolneZa.SDK.Web.UI.Panel
        Dim __ctrl4 As System.Web.UI.LiteralControl
        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __ctrl3 = __BuildControl__control346()
        __parser.AddParsedSubObject(__ctrl3)
        ' The whole advanced panel subtree, with all its schedule controls, is fully built before
        ' it is added to the page view.
        __ctrl2 = Me.__BuildControlPanelAdvanced()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl4 = Me.__BuildControl__control365()
        __parser.AddParsedSubObject(__ctrl4)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 39458, 3249, False})
        target3 = __ctrl

        Return target3
    End Function

    ''' <summary>
    ''' Returns a literal holding only CR LF; the multi-page adds it as its last child, after the
    ''' advanced view.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control366() As System.Web.UI.LiteralControl
        Dim target4 As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 42707, 2, True})
        target4 = __ctrl

        Return target4
    End Function

    ''' <summary>
    ''' Builds the multi-page with four page views in this order: service owner, create game server,
    ''' create voice server, advanced. Literals are added between them. A view's position among the
    ''' page views is its index, so reordering the calls changes which view a given SelectedIndex
    ''' shows.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadMultiPageCreateGameServer() As Telerik.Web.UI.RadMultiPage
        Dim target5 As Telerik.Web.UI.RadMultiPage
        Dim __ctrl As Telerik.Web.UI.RadMultiPage

        __ctrl = New Telerik.Web.UI.RadMultiPage()

        Me.RadMultiPageCreateGameServer = __ctrl
        ' The cast to RadWebControl reaches the SkinID property. Here too SkinID is set before
        ' ApplyStyleSheetSkin, so the skin named in SkinID is the one applied.
        CType(__ctrl, Telerik.Web.UI.RadWebControl).SkinID = "RadMultiPage"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadMultiPageCreateGameServer"
        ' SelectedIndex 0 makes the service-owner view, which is the first page view added below,
        ' the one shown at first.
        __ctrl.SelectedIndex = 0
        ' With Auto, scroll bars appear only when the selected view's content is larger than the
        ' multi-page.
        __ctrl.ScrollBars = Telerik.Web.UI.MultiPageScrollBars.Auto
        Dim __ctrl2 As System.Web.UI.LiteralControl
        Dim __ctrl3 As Telerik.Web.UI.RadPageView
        Dim __ctrl4 As System.Web.UI.LiteralControl
        Dim __ctrl5 As Telerik.Web.UI.RadPageView
        Dim __ctrl6 As System.Web.UI.LiteralControl
        Dim __ctrl7 As Telerik.Web.UI.RadPageView
        Dim __ctrl8 As System.Web.UI.LiteralControl
        Dim __ctrl9 As Telerik.Web.UI.RadPageView
        Dim __ctrl10 As System.Web.UI.LiteralControl
        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __ctrl2 = __BuildControl__control74()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControlPageViewServiceOwner()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = __BuildControl__control95()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControlPageViewCreateGameServer()
        __parser.AddParsedSubObject(__ctrl5)
        __ctrl6 = __BuildControl__control197()
        __parser.AddParsedSubObject(__ctrl6)
        __ctrl7 = Me.__BuildControlPageViewCreateVoiceServer()
        __parser.AddParsedSubObject(__ctrl7)
        __ctrl8 = __BuildControl__control345()
        __parser.AddParsedSubObject(__ctrl8)
        ' The advanced view is added fourth among the page views, giving it index 3.
        __ctrl9 = Me.__BuildControlPageViewAdvanced()
        __parser.AddParsedSubObject(__ctrl9)
        __ctrl10 = Me.__BuildControl__control366()
        __parser.AddParsedSubObject(__ctrl10)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7793, 34939, False})
        target5 = __ctrl

        Return target5
    End Function

    ''' <summary>
    ''' Returns a CR LF literal; the container panel adds it after the multi-page as its last child.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control367() As System.Web.UI.LiteralControl
        Dim target6 As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 42732, 2, True})
        target6 = __ctrl

        Return target6
    End Function

    ''' <summary>
    ''' Builds the outer container panel, the top of this subtree. Its children, in order, are: a
    ''' literal, the tab strip, a literal, the tab toolbar control, a literal, the multi-page and a
    ''' closing literal. Building the multi-page pulls in every page view, including the advanced
    ''' one.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
        Dim target7 As SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As SolneZa.SDK.Web.UI.Panel

        __ctrl = New SolneZa.SDK.Web.UI.Panel()

        Me.PanelContainer = __ctrl
        ' The SkinID "Panel" is set before ApplyStyleSheetSkin so that the named skin, not the
        ' default, is applied to the container.
        CType(__ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Panel"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PanelContainer"
        __ctrl.IsHeaderContainer = True
        Dim __ctrl2 As System.Web.UI.LiteralControl
        Dim __ctrl3 As Telerik.Web.UI.RadTabStrip
        Dim __ctrl4 As System.Web.UI.LiteralControl
        Dim __ctrl5 As interface_base_usercontrols_tabtoolbar_ascx
        Dim __ctrl6 As System.Web.UI.LiteralControl
        Dim __ctrl7 As Telerik.Web.UI.RadMultiPage
        Dim __ctrl8 As System.Web.UI.LiteralControl
        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __ctrl2 = __BuildControl__control70()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControlRadTabStripCreateGameServer()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = __BuildControl__control72()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControlTabToolBar1()
        __parser.AddParsedSubObject(__ctrl5)
        __ctrl6 = __BuildControl__control73()
        __parser.AddParsedSubObject(__ctrl6)
        __ctrl7 = Me.__BuildControlRadMultiPageCreateGameServer()
        __parser.AddParsedSubObject(__ctrl7)
        __ctrl8 = Me.__BuildControl__control367()
        __parser.AddParsedSubObject(__ctrl8)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6779, 35974, False})
        target7 = __ctrl

        Return target7
    End Function

    ''' <summary>
    ''' Returns another CR LF literal, which differs from the other CR LF builders only in its trace
    ''' values.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control368() As System.Web.UI.LiteralControl
        Dim target8 As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 42753, 2, True})
        target8 = __ctrl

        Return target8
    End Function

    ''' <summary>
    ''' Creates the script block without adding any parsed children.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadScriptBlock() As Telerik.Web.UI.RadScriptBlock
        Dim target9 As Telerik.Web.UI.RadScriptBlock
        Dim __ctrl As Telerik.Web.UI.RadScriptBlock

        __ctrl = New Telerik.Web.UI.RadScriptBlock()

        Me.RadScriptBlock = __ctrl
        __ctrl.ID = "RadScriptBlock"
        ' SetRenderMethodDelegate makes __RenderRadScriptBlock write this block's output at render
        ' time, so its content comes from that method rather than from a child collection.
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderRadScriptBlock))

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 42755, 4055, False})
        target9 = __ctrl

        Return target9
    End Function

End Class

End Namespace
