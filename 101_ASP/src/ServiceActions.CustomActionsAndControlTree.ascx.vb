' Builds the custom-actions part of the service actions user control, plus the message and script
' block that follow it, and fills each custom action row from its data item. __BuildControlTree
' adds the action placeholders, the custom-actions placeholder, the message and the script block
' in a fixed order, and the controls render in that order. The custom-actions placeholder holds a
' Repeater whose item template, built by __BuildControl__control106, creates the same sequence of
' literals, links and a label for every row. Each link and the label set their values in
' DataBinding handlers, and all three link handlers read the currently selected service for its
' ServiceId.
Imports System.Globalization
Imports System.Web.UI

Namespace ASP
    Partial Public Class interface_gamehosting_usercontrols_serviceactions_ascx
        Inherits Global.Web.GameHosting.ServiceActions

        ''' <summary>
        ''' Binds the confirming link, which points at the Script route. It is shown only for
        ''' actions without prompt variables when the selected theme is MVC. Like its sibling
        ''' handlers, it needs the link's binding container to be a RepeaterItem, so it works only
        ''' inside the Repeater's item template.
        ''' </summary>
        Public Sub __DataBinding__control110(sender As Object, e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim link As SolneZa.SDK.Web.UI.HyperLink = CType(sender, SolneZa.SDK.Web.UI.HyperLink)
            container = CType(link.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' A null or empty CustomPrompt falls back to the shared confirm message resource. IIf
            ' evaluates both arguments before choosing, so CustomPrompt is looked up twice and the
            ' resource is always read.
            link.ConfirmMessage = Convert.ToString(IIf(String.IsNullOrEmpty(CStr(DataBinder.Eval(container, "DataItem.CustomPrompt"))), SolneZa.GameHosting.SDK.Web.Resources.PostBackIconEventHandlers.CustomScriptHandler.Message_Confirm, DataBinder.Eval(container, "DataItem.CustomPrompt")), CultureInfo.CurrentCulture)
            ' The global flag inverts the GameId test: a GameId of 0 gives global=1, and any other
            ' value gives 0. For ServiceId 42, ScriptId 5, ModId 3 and GameId 0 the URL is
            ' ~/../Service/Script/42?scriptid=5&modid=3&global=1.
            link.NavigateUrl = Convert.ToString(String.Format("~/../Service/Script/{0}?scriptid={1}&modid={2}&global={3}", SolneZa.GameHosting.SDK.Objects.Service.GetSelectedService().ServiceId, DataBinder.Eval(container, "DataItem.ScriptId"), DataBinder.Eval(container, "DataItem.ModId"), IIf(CInt(DataBinder.Eval(container, "DataItem.GameId")) = 0, 1, 0)), CultureInfo.CurrentCulture)
            ' LinkButton_CustomTask serves as a composite format string whose {0} receives the
            ' action's Name. All three links build their text with this same pattern.
            link.Text = Convert.ToString(String.Format(LinkButton_CustomTask, DataBinder.Eval(container, "DataItem.Name")), CultureInfo.CurrentCulture)
            ' In Visual Basic, Not binds tighter than And, so this reads as (not PromptVariables)
            ' and MVC theme. Of the three links bound here, at most one is visible per row. A row
            ' with no prompt variables under a non-MVC theme shows none of them.
            link.Visible = Not CBool(DataBinder.Eval(container, "DataItem.PromptVariables")) And SolneZa.SDK.Web.Theme.SelectedThemeIsMVC()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control111() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & vbCrLf & "                        ")
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 29076, 28, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control112() As SolneZa.SDK.Web.UI.HyperLink
            Dim link As New SolneZa.SDK.Web.UI.HyperLink()
            link.TemplateControl = Me
            ' SkinID must be set before ApplyStyleSheetSkin, because that call looks up the named
            ' skin in the page's stylesheet theme and applies its property values.
            link.SkinID = "HyperLinkCommand"
            link.ApplyStyleSheetSkin(Me.Page)
            link.ID = "HyperLinkCustomAction"
            ' The URL, text and visibility are set only when the Repeater data-binds its items.
            ' Until then the link carries none of them.
            AddHandler link.DataBinding, AddressOf __DataBinding__control112
            Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 29104, 710, False})
            Return link
        End Function

        ''' <summary>
        ''' Binds the link used under non-MVC themes for actions that have prompt variables. It
        ''' targets the ServiceExecuteScript page and passes the service ID as a query parameter
        ''' instead of a path segment.
        ''' </summary>
        Public Sub __DataBinding__control112(sender As Object, e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim link As SolneZa.SDK.Web.UI.HyperLink = CType(sender, SolneZa.SDK.Web.UI.HyperLink)
            container = CType(link.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' The parameters and the global rule match the MVC links. For ServiceId 42, ScriptId
            ' 5, ModId 3 and GameId 7 this gives
            ' ~/Interface/GameHosting/ServiceExecuteScript.aspx?serviceid=42&scriptid=5&modid=3&global=0.
            link.NavigateUrl = Convert.ToString(String.Format("~/Interface/GameHosting/ServiceExecuteScript.aspx?serviceid={0}&scriptid={1}&modid={2}&global={3}", SolneZa.GameHosting.SDK.Objects.Service.GetSelectedService().ServiceId, DataBinder.Eval(container, "DataItem.ScriptId"), DataBinder.Eval(container, "DataItem.ModId"), IIf(CInt(DataBinder.Eval(container, "DataItem.GameId")) = 0, 1, 0)), CultureInfo.CurrentCulture)
            link.Text = Convert.ToString(String.Format(LinkButton_CustomTask, DataBinder.Eval(container, "DataItem.Name")), CultureInfo.CurrentCulture)
            ' Visible only when the action has prompt variables and the theme is not MVC, which is
            ' the theme complement of the parameters link bound below.
            link.Visible = CBool(DataBinder.Eval(container, "DataItem.PromptVariables")) And Not SolneZa.SDK.Web.Theme.SelectedThemeIsMVC()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control113() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                        ")
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 29814, 26, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control114() As SolneZa.SDK.Web.UI.HyperLink
            Dim link As New SolneZa.SDK.Web.UI.HyperLink()
            link.TemplateControl = Me
            link.SkinID = "HyperLinkCommand"
            link.ApplyStyleSheetSkin(Me.Page)
            link.ID = "HyperLinkCustomActionParameters"
            ' With _parent, the browser opens the parameters page in the parent frame or window
            ' rather than in the frame that holds this control.
            link.Target = "_parent"
            AddHandler link.DataBinding, AddressOf __DataBinding__control114
            Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 29840, 703, False})
            Return link
        End Function

        ''' <summary>
        ''' Binds the MVC-theme link for actions with prompt variables. It points at the
        ''' ScriptParameters route instead of the Script route used by the confirming link.
        ''' </summary>
        Public Sub __DataBinding__control114(sender As Object, e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim link As SolneZa.SDK.Web.UI.HyperLink = CType(sender, SolneZa.SDK.Web.UI.HyperLink)
            container = CType(link.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            link.NavigateUrl = Convert.ToString(String.Format("~/../Service/ScriptParameters/{0}?scriptid={1}&modid={2}&global={3}", SolneZa.GameHosting.SDK.Objects.Service.GetSelectedService().ServiceId, DataBinder.Eval(container, "DataItem.ScriptId"), DataBinder.Eval(container, "DataItem.ModId"), IIf(CInt(DataBinder.Eval(container, "DataItem.GameId")) = 0, 1, 0)), CultureInfo.CurrentCulture)
            link.Text = Convert.ToString(String.Format(LinkButton_CustomTask, DataBinder.Eval(container, "DataItem.Name")), CultureInfo.CurrentCulture)
            ' Together with the confirming link, this splits MVC rows by PromptVariables: false
            ' shows the confirming link, and true shows this one.
            link.Visible = CBool(DataBinder.Eval(container, "DataItem.PromptVariables")) And SolneZa.SDK.Web.Theme.SelectedThemeIsMVC()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control115() As LiteralControl
            ' Closes the action cell and opens the FieldValue Top cell, so the description label
            ' added next renders in the row's second column.
            Dim literal As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue Top"">" & vbCrLf & "                        ")
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 30543, 102, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control116() As SolneZa.SDK.Web.UI.Label
            Dim descriptionLabel As New SolneZa.SDK.Web.UI.Label()
            descriptionLabel.TemplateControl = Me
            descriptionLabel.SkinID = "Label"
            descriptionLabel.ApplyStyleSheetSkin(Me.Page)
            descriptionLabel.ID = "LabelCustomActionDescription"
            AddHandler descriptionLabel.DataBinding, AddressOf __DataBinding__control116
            Me.__PageInspector_SetTraceData(New Object() {descriptionLabel, Nothing, 30645, 166, False})
            Return descriptionLabel
        End Function

        Public Sub __DataBinding__control116(sender As Object, e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim descriptionLabel As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
            container = CType(descriptionLabel.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' Convert.ToString turns a null Description into an empty string, so the label never
            ' receives a null text.
            descriptionLabel.Text = Convert.ToString(DataBinder.Eval(container, "DataItem.Description"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control117() As LiteralControl
            ' Ends the row and appends a spacer row whose single cell spans both columns, which
            ' puts vertical space between consecutive actions.
            Dim literal As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            ")
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 30811, 205, True})
            Return literal
        End Function

        ''' <summary>
        ''' Builds one Repeater row. The Repeater calls this through its template once per data item
        ''' and passes the item container. Children are added in render order, alternating HTML
        ''' literals with the action link button, three hyperlinks and the description label, so
        ''' reordering these calls changes the table markup.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control106(__ctrl As Control)
            Dim literalStart As LiteralControl = __BuildControl__control107()
            Dim labelDescription As SolneZa.SDK.Web.UI.Label
            Dim literalEnd As LiteralControl
            Dim linkButtonAction As SolneZa.SDK.Web.UI.LinkButton
            Dim literalAfterButton As LiteralControl
            Dim linkCustomAction As SolneZa.SDK.Web.UI.HyperLink
            Dim literalAfterCustomAction As LiteralControl
            Dim linkExecuteScript As SolneZa.SDK.Web.UI.HyperLink
            Dim literalAfterExecuteScript As LiteralControl
            Dim linkParameters As SolneZa.SDK.Web.UI.HyperLink
            Dim literalBeforeDescription As LiteralControl
            ' AddParsedSubObject through IParserAccessor adds each object as a child in the same
            ' way parsed markup would, placing it in the container's control collection.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literalStart)
            linkButtonAction = __BuildControl__control108()
            parser.AddParsedSubObject(linkButtonAction)
            literalAfterButton = __BuildControl__control109()
            parser.AddParsedSubObject(literalAfterButton)
            linkCustomAction = __BuildControl__control110()
            parser.AddParsedSubObject(linkCustomAction)
            literalAfterCustomAction = __BuildControl__control111()
            parser.AddParsedSubObject(literalAfterCustomAction)
            linkExecuteScript = __BuildControl__control112()
            parser.AddParsedSubObject(linkExecuteScript)
            literalAfterExecuteScript = __BuildControl__control113()
            parser.AddParsedSubObject(literalAfterExecuteScript)
            linkParameters = __BuildControl__control114()
            parser.AddParsedSubObject(linkParameters)
            literalBeforeDescription = __BuildControl__control115()
            parser.AddParsedSubObject(literalBeforeDescription)
            labelDescription = __BuildControl__control116()
            parser.AddParsedSubObject(labelDescription)
            literalEnd = __BuildControl__control117()
            parser.AddParsedSubObject(literalEnd)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRepeaterCustomActions() As System.Web.UI.WebControls.Repeater
            Dim repeater As New System.Web.UI.WebControls.Repeater()
            ' Assigning the instance to RepeaterCustomActions gives the rest of the class a
            ' reference to the same repeater that goes into the tree.
            RepeaterCustomActions = repeater
            ' CompiledTemplateBuilder wraps __BuildControl__control106, so the repeater can create
            ' a fresh set of row controls for each item.
            repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control106))
            repeater.ID = "RepeaterCustomActions"
            Me.__PageInspector_SetTraceData(New Object() {repeater, Nothing, 27030, 4026, False})
            Return repeater
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPlaceHolderCustomActions() As SolneZa.SDK.Web.UI.PlaceHolder
            Dim holder As New SolneZa.SDK.Web.UI.PlaceHolder()
            ' The field lets the class show or hide the whole custom-actions section, repeater
            ' included, as one unit through the placeholder.
            PlaceHolderCustomActions = holder
            holder.ID = "PlaceHolderCustomActions"
            Dim repeater As System.Web.UI.WebControls.Repeater = __BuildControlRepeaterCustomActions()
            Dim parser As IParserAccessor = holder
            parser.AddParsedSubObject(repeater)
            Me.__PageInspector_SetTraceData(New Object() {holder, Nothing, 26951, 4136, False})
            Return holder
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlMessage1() As SolneZa.SDK.Web.UI.Message
            Dim messageControl As New SolneZa.SDK.Web.UI.Message()
            Message1 = messageControl
            messageControl.SkinID = "Message"
            messageControl.ApplyStyleSheetSkin(Me.Page)
            messageControl.ID = "Message1"
            Me.__PageInspector_SetTraceData(New Object() {messageControl, Nothing, 31154, 87, False})
            Return messageControl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadScriptBlock() As Telerik.Web.UI.RadScriptBlock
            Dim scriptBlock As New Telerik.Web.UI.RadScriptBlock()
            RadScriptBlock = scriptBlock
            scriptBlock.ID = "RadScriptBlock"
            ' The render delegate replaces the script block's default child rendering with
            ' __RenderRadScriptBlock, which writes the script text directly.
            scriptBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderRadScriptBlock))
            Me.__PageInspector_SetTraceData(New Object() {scriptBlock, Nothing, 31353, 992, False})
            Return scriptBlock
        End Function

        ''' <summary>
        ''' Writes the inline script that defines slotsChanged. The pieces are written in sequence
        ''' so that the client IDs of the two slot reminder labels land inside jQuery selectors,
        ''' producing labelmax = $('#id'); and labelmin = $('#id');. Using ClientID keeps these
        ''' selectors matching the IDs actually rendered when naming containers prefix them.
        ''' </summary>
        Private Sub __RenderRadScriptBlock(__w As HtmlTextWriter, parameterContainer As Control)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 31412, 113, True})
            __w.Write(vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        function slotsChanged(sender, args) {" & vbCrLf & "            labelmax = $('#")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 31525, 39, False})
            __w.Write(LabelMaxSlotsReminder.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 31564, 32, True})
            __w.Write("');" & vbCrLf & "            labelmin = $('#")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 31596, 39, False})
            __w.Write(LabelMinSlotsReminder.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 31635, 685, True})
            ' The rest of the script is written from the control's UTF-8 resource data instead of
            ' from an inline string.
            Me.WriteUTF8ResourceString(__w, 0, 685, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
        End Sub

        ''' <summary>
        ''' Assembles the control's top-level children. Each placeholder is built and added in turn,
        ''' and the add order sets the render order: the custom-actions section comes after the
        ''' detach-service section and before the message and the script block.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As interface_gamehosting_usercontrols_serviceactions_ascx)
            Dim holderSendEmail As SolneZa.SDK.Web.UI.PlaceHolder = __BuildControlPlaceHolderSendEmail()
            Dim holderDeleteService, holderDetachService, holderCustomActions As SolneZa.SDK.Web.UI.PlaceHolder
            Dim messageControl As SolneZa.SDK.Web.UI.Message
            Dim scriptBlock As Telerik.Web.UI.RadScriptBlock
            Dim holderSuspendEnable, holderAdvancedSettings, holderChangeSlots, holderChangeOwner, holderBillingInfo, holderReinstall, holderRepairPermissions, holderMoveService As SolneZa.SDK.Web.UI.PlaceHolder
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(holderSendEmail)
            holderSuspendEnable = __BuildControlPlaceHolderSuspendEnable()
            parser.AddParsedSubObject(holderSuspendEnable)
            holderAdvancedSettings = __BuildControlPlaceHolderAdvancedSettings()
            parser.AddParsedSubObject(holderAdvancedSettings)
            holderChangeSlots = __BuildControlPlaceHolderChangeSlots()
            parser.AddParsedSubObject(holderChangeSlots)
            holderChangeOwner = __BuildControlPlaceHolderChangeOwner()
            parser.AddParsedSubObject(holderChangeOwner)
            holderBillingInfo = __BuildControlPlaceHolderSetBillindInfo()
            parser.AddParsedSubObject(holderBillingInfo)
            holderReinstall = __BuildControlPlaceHolderReinstall()
            parser.AddParsedSubObject(holderReinstall)
            holderRepairPermissions = __BuildControlPlaceHolderRepairPermissions()
            parser.AddParsedSubObject(holderRepairPermissions)
            holderMoveService = __BuildControlPlaceHolderMoveService()
            parser.AddParsedSubObject(holderMoveService)
            holderDeleteService = __BuildControlPlaceHolderDeleteService()
            parser.AddParsedSubObject(holderDeleteService)
            holderDetachService = __BuildControlPlaceHolderDetachService()
            parser.AddParsedSubObject(holderDetachService)
            holderCustomActions = __BuildControlPlaceHolderCustomActions()
            parser.AddParsedSubObject(holderCustomActions)
            messageControl = __BuildControlMessage1()
            parser.AddParsedSubObject(messageControl)
            scriptBlock = __BuildControlRadScriptBlock()
            parser.AddParsedSubObject(scriptBlock)
            ' A render delegate hands the rendering of the control's children to
            ' __Render__control1 instead of the default loop over the Controls collection.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control1))
        End Sub

    End Class
End Namespace
