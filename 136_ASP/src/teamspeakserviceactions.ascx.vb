' Builds the control tree for two permission-gated action blocks on a Teamspeak service: one to
' change the service owner and one to set its billing id and billing status. Each private builder
' creates one control, stores it in the instance field of the same name so the inherited class can
' reach it, applies theme skin and fixed property values, and returns it. Container builders call
' their child builders in sequence and add each result with AddParsedSubObject, so the call order
' is the render order. Literal controls hold fragments of HTML table markup that only form
' balanced tables when emitted in that order. Each block puts its form in a Panel that starts
' hidden, inside a PlaceHolder carrying the same RequiredPermissions string.
Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_teamspeakserviceactions_ascx
    Inherits Global.Web.GameHosting.TeamSpeakServiceActions

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this builder, as it does for every builder
    ''' below. Breakpoints inside these methods are skipped unless Just My Code is turned off.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control63() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        ' Opens the change-owner table, a spacer row, a new row and a FieldName cell, and leaves
        ' that cell open. The text of __BuildControl__control64 closes it, so the two literals
        ' must stay adjacent around LabelChangeOwner or the table nesting breaks.
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                    <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")

        ' The trace call gets the finished control plus fixed values. In this file the last array
        ' element is True for every LiteralControl and False for every other control.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10519, 375, True})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelChangeOwner() As SolneZa.SDK.Web.UI.Label

        Dim __ctrl As SolneZa.SDK.Web.UI.Label

        __ctrl = New SolneZa.SDK.Web.UI.Label()

        ' The field is assigned before configuration, so it refers to the same instance that is
        ' later added to PanelChangeOwner. Code using the field therefore sees the skinned, named
        ' control.
        Me.LabelChangeOwner = __ctrl

        ' SkinID has to be set before ApplyStyleSheetSkin, which looks the skin up by SkinID in
        ' the page's stylesheet theme. Values assigned afterwards, such as Text, override whatever
        ' the skin supplies.
        __ctrl.SkinID = "Label"
        CType(__ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelChangeOwner"
        ' With view state off, Text is not persisted between requests. Text is reassigned here on
        ' every build, so the label still shows "Owner:" after a postback, but any change made at
        ' runtime would be lost.
        __ctrl.EnableViewState = False
        __ctrl.Text = "Owner:"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10894, 127, False})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control64() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        ' Closes the FieldName cell and opens the FieldValue cell that holds the user selector.
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11021, 122, True})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlUsersServiceOwner() As interface_base_usercontrols_objectselection_users_ascx

        Dim __ctrl As interface_base_usercontrols_objectselection_users_ascx

        __ctrl = New interface_base_usercontrols_objectselection_users_ascx()

        Me.UsersServiceOwner = __ctrl

        ' A nested user control is initialised against the page here instead of being skinned with
        ' ApplyStyleSheetSkin, so the selector gets no SkinID or theme step in this method.
        CType(__ctrl, System.Web.UI.UserControl).InitializeAsUserControl(Me.Page)
        __ctrl.ID = "UsersServiceOwner"
        ' These four selector settings are fixed and are reapplied on every build. Changing them
        ' here changes them for every request that renders this block.
        __ctrl.EnableShowAll = False
        __ctrl.ShowCurrentUser = True
        __ctrl.SkipSecurityOnBind = True
        __ctrl.AutoDataBind = False

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11143, 143, False})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control65() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        ' Closes the FieldValue cell and its row, adds a spacer row, and opens a centred
        ' two-column cell for ButtonChangeOwner.
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""Centered"" colspan=""2"">" & vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11286, 366, True})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButtonChangeOwner() As SolneZa.SDK.Web.UI.Button

        Dim __ctrl As SolneZa.SDK.Web.UI.Button

        __ctrl = New SolneZa.SDK.Web.UI.Button()

        Me.ButtonChangeOwner = __ctrl

        __ctrl.SkinID = "OKButton"
        CType(__ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ButtonChangeOwner"
        __ctrl.Text = "Change"
        ' ConfirmMessage is set only on this button. ButtonSetBillingInfo sets none, so the two
        ' actions differ here.
        __ctrl.ConfirmMessage = "Are you sure you want to change the owner of this Teamspeak service?"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11652, 178, False})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control66() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        ' Closes the centred cell, its row and the table. After this literal, every tag opened by
        ' __BuildControl__control63 is closed.
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11830, 114, True})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelChangeOwner() As SolneZa.SDK.Web.UI.Panel

        Dim __ctrl As SolneZa.SDK.Web.UI.Panel

        __ctrl = New SolneZa.SDK.Web.UI.Panel()

        Me.PanelChangeOwner = __ctrl

        ' No SkinID is set, so ApplyStyleSheetSkin can only apply a default skin for the Panel
        ' type, if the theme defines one.
        CType(__ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PanelChangeOwner"
        ' The panel starts hidden. A hidden parent renders none of its children, so the whole
        ' owner form produces no HTML until Visible is set to True. The child controls are still
        ' created and their fields still assigned.
        __ctrl.Visible = False

        Dim __ctrl__control63 = Me.__BuildControl__control63()
        ' Child controls are added through IParserAccessor in the exact order of the markup: open
        ' table, label, close cell, selector, close row and open button cell, button, close table.
        ' Reordering these calls would reorder the HTML.
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl__control63)
        Dim __ctrlLabelChangeOwner = Me.__BuildControlLabelChangeOwner()
        __parser.AddParsedSubObject(__ctrlLabelChangeOwner)
        Dim __ctrl__control64 = Me.__BuildControl__control64()
        __parser.AddParsedSubObject(__ctrl__control64)
        Dim __ctrlUsersServiceOwner = Me.__BuildControlUsersServiceOwner()
        __parser.AddParsedSubObject(__ctrlUsersServiceOwner)
        Dim __ctrl__control65 = Me.__BuildControl__control65()
        __parser.AddParsedSubObject(__ctrl__control65)
        Dim __ctrlButtonChangeOwner = Me.__BuildControlButtonChangeOwner()
        __parser.AddParsedSubObject(__ctrlButtonChangeOwner)
        Dim __ctrl__control66 = Me.__BuildControl__control66()
        __parser.AddParsedSubObject(__ctrl__control66)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10448, 1515, False})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control67() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        ' Closes a cell and row that were opened before the Panel, then adds a spacer row. It
        ' mirrors __BuildControl__control78 in the billing block and must stay the last child of
        ' PlaceHolderChangeOwner.
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            </td>    " & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11963, 153, True})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderChangeOwner() As SolneZa.SDK.Web.UI.PlaceHolder

        Dim __ctrl As SolneZa.SDK.Web.UI.PlaceHolder

        __ctrl = New SolneZa.SDK.Web.UI.PlaceHolder()

        Me.PlaceHolderChangeOwner = __ctrl

        __ctrl.ID = "PlaceHolderChangeOwner"
        ' The same permission string is set on PlaceHolderSetBillindInfo. It is read by the SDK
        ' PlaceHolder, so both blocks are gated by identical requirements. Changing one without
        ' the other would let the two blocks diverge.
        __ctrl.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,0})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,3,0,256})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,21,16,4})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,21,32,260})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,3,0,8196})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,21,32,16388})"

        ' Children of the owner block are added in this order: __BuildControl__control59,
        ' LinkButtonChangeOwner, __BuildControl__control61, LabelChangeOwnerHint,
        ' PanelChangeOwner, then the closing literal. The hidden panel sits after the hint, inside
        ' the same enclosing markup.
        Dim __ctrl__control59 = Me.__BuildControl__control59()
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl__control59)
        Dim __ctrlLinkButtonChangeOwner = Me.__BuildControlLinkButtonChangeOwner()
        __parser.AddParsedSubObject(__ctrlLinkButtonChangeOwner)
        Dim __ctrl__control61 = Me.__BuildControl__control61()
        __parser.AddParsedSubObject(__ctrl__control61)
        Dim __ctrlLabelChangeOwnerHint = Me.__BuildControlLabelChangeOwnerHint()
        __parser.AddParsedSubObject(__ctrlLabelChangeOwnerHint)
        Dim __ctrlPanelChangeOwner = Me.__BuildControlPanelChangeOwner()
        __parser.AddParsedSubObject(__ctrlPanelChangeOwner)
        Dim __ctrl__control67 = Me.__BuildControl__control67()
        __parser.AddParsedSubObject(__ctrl__control67)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9579, 2562, False})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control68() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        ' Opens a row and its first "FieldValue Top" cell for the billing link. The row stays open
        ' until __BuildControl__control78 closes it: this literal opens the row and cell,
        ' __BuildControl__control70 closes the cell and opens another, and
        ' __BuildControl__control78 closes that cell and the row.
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldValue Top"">" & vbCrLf & "                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12531, 73, True})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control69() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        ' The link caption is a child literal instead of a Text value, so LinkButtonSetBillingInfo
        ' renders it as content between its tags.
        __ctrl = New System.Web.UI.LiteralControl("[ Set Billing Info ]")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12716, 20, True})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonSetBillingInfo() As SolneZa.SDK.Web.UI.LinkButton

        Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton

        __ctrl = New SolneZa.SDK.Web.UI.LinkButton()

        Me.LinkButtonSetBillingInfo = __ctrl

        __ctrl.SkinID = "LinkButton"
        CType(__ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonSetBillingInfo"
        ' View state is off for the link. Its content comes from the child literal rebuilt on
        ' every request, so nothing the link needs has to be persisted.
        __ctrl.EnableViewState = False

        Dim __ctrl__control69 = Me.__BuildControl__control69()
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        ' The caption literal is the link's only child.
        __parser.AddParsedSubObject(__ctrl__control69)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12604, 156, False})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control70() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        ' Closes the link cell and opens the second cell, which receives both the hint label and
        ' the hidden PanelSetBillingInfo.
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue Top"">" & vbCrLf & "                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12760, 78, True})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control71() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        ' The hint text is supplied as a child literal of LabelSetBillingInfoHint rather than
        ' through its Text property.
        __ctrl = New System.Web.UI.LiteralControl("Set the billing id and status of this Teamspeak service.")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12939, 56, True})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelSetBillingInfoHint() As SolneZa.SDK.Web.UI.Label

        Dim __ctrl As SolneZa.SDK.Web.UI.Label

        __ctrl = New SolneZa.SDK.Web.UI.Label()

        Me.LabelSetBillingInfoHint = __ctrl

        __ctrl.SkinID = "Label"
        CType(__ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelSetBillingInfoHint"
        __ctrl.EnableViewState = False

        Dim __ctrl__control71 = Me.__BuildControl__control71()
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl__control71)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12838, 176, False})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control72() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        ' Same opening markup as __BuildControl__control63, but for the billing table.
        ' __BuildControl__control77 closes it.
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                    <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13106, 375, True})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelBillingId() As SolneZa.SDK.Web.UI.Label

        Dim __ctrl As SolneZa.SDK.Web.UI.Label

        __ctrl = New SolneZa.SDK.Web.UI.Label()

        Me.LabelBillingId = __ctrl

        __ctrl.SkinID = "Label"
        CType(__ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelBillingId"
        ' As with the other labels, Text is assigned after the skin is applied, so the caption
        ' wins over any text in the "Label" skin.
        __ctrl.Text = "Billing Id:"
        __ctrl.EnableViewState = False

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13481, 130, False})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control73() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13611, 122, True})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxBillingId() As SolneZa.SDK.Web.UI.TextBox

        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox

        __ctrl = New SolneZa.SDK.Web.UI.TextBox()

        ' The field lets the inherited class read the entered billing id after a postback. The
        ' text box keeps its default view state, unlike the labels.
        Me.TextBoxBillingId = __ctrl

        __ctrl.SkinID = "TextBox"
        CType(__ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxBillingId"
        ' MaxLength renders as the input's maxlength attribute, which the browser enforces. A
        ' posted value is not cut to 200 characters on the server by this setting.
        __ctrl.MaxLength = 200
        __ctrl.ToolTip = "The Teamspeak service's id in your billing software."

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13733, 174, False})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control74() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        ' Closes the billing id row and opens the FieldName cell for the status label.
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13907, 182, True})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelBillingStatus() As SolneZa.SDK.Web.UI.Label

        Dim __ctrl As SolneZa.SDK.Web.UI.Label

        __ctrl = New SolneZa.SDK.Web.UI.Label()

        Me.LabelBillingStatus = __ctrl

        __ctrl.SkinID = "Label"
        CType(__ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelBillingStatus"
        __ctrl.Text = "Billing Status:"
        __ctrl.EnableViewState = False

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14089, 138, False})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control75() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        ' Closes the status label cell and opens the FieldValue cell for the status drop-down.
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14227, 122, True})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListBillingStatus() As SolneZa.SDK.Web.UI.DropDownList

        Dim __ctrl As SolneZa.SDK.Web.UI.DropDownList

        __ctrl = New SolneZa.SDK.Web.UI.DropDownList()

        Me.DropDownListBillingStatus = __ctrl

        __ctrl.SkinID = "DropDownList"
        CType(__ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListBillingStatus"
        ' The enum type and its assembly are given as strings. A rename or move of
        ' SolneZa.SDK.Resources.Objects.BillingStatus would not be caught at compile time here.
        __ctrl.EnumType = "SolneZa.SDK.Resources.Objects.BillingStatus"
        __ctrl.EnumAssembly = "SolneZa.SDK"
        __ctrl.ToolTip = "The Teamspeak service's status in your billing software."

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14349, 302, False})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control76() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        ' Closes the status row, adds a spacer row, and opens the centred cell for
        ' ButtonSetBillingInfo.
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""Centered"" colspan=""2"">" & vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14651, 366, True})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButtonSetBillingInfo() As SolneZa.SDK.Web.UI.Button

        Dim __ctrl As SolneZa.SDK.Web.UI.Button

        __ctrl = New SolneZa.SDK.Web.UI.Button()

        Me.ButtonSetBillingInfo = __ctrl

        ' The "SaveButton" skin is used here, where the owner block uses "OKButton". Both are
        ' applied before Text, so the caption "Save" overrides any skin text.
        __ctrl.SkinID = "SaveButton"
        CType(__ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ButtonSetBillingInfo"
        __ctrl.Text = "Save"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15017, 94, False})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control77() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        ' Closes the centred cell, its row and the billing table, balancing
        ' __BuildControl__control72.
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15111, 114, True})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelSetBillingInfo() As SolneZa.SDK.Web.UI.Panel

        Dim __ctrl As SolneZa.SDK.Web.UI.Panel

        __ctrl = New SolneZa.SDK.Web.UI.Panel()

        Me.PanelSetBillingInfo = __ctrl

        ' Like PanelChangeOwner, this panel gets only a type-default skin and starts hidden.
        CType(__ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PanelSetBillingInfo"
        ' While hidden, the billing id box, the status list and the Save button render nothing,
        ' although their fields are set and they remain in the control tree.
        __ctrl.Visible = False

        Dim __ctrl__control72 = Me.__BuildControl__control72()
        ' Order of the billing children: open table, id label, cell switch, id text box, row
        ' switch, status label, cell switch, status list, spacer and button cell, button, close
        ' table. Each literal assumes the one before it left exactly one cell open.
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl__control72)
        Dim __ctrlLabelBillingId = Me.__BuildControlLabelBillingId()
        __parser.AddParsedSubObject(__ctrlLabelBillingId)
        Dim __ctrl__control73 = Me.__BuildControl__control73()
        __parser.AddParsedSubObject(__ctrl__control73)
        Dim __ctrlTextBoxBillingId = Me.__BuildControlTextBoxBillingId()
        __parser.AddParsedSubObject(__ctrlTextBoxBillingId)
        Dim __ctrl__control74 = Me.__BuildControl__control74()
        __parser.AddParsedSubObject(__ctrl__control74)
        Dim __ctrlLabelBillingStatus = Me.__BuildControlLabelBillingStatus()
        __parser.AddParsedSubObject(__ctrlLabelBillingStatus)
        Dim __ctrl__control75 = Me.__BuildControl__control75()
        __parser.AddParsedSubObject(__ctrl__control75)
        Dim __ctrlDropDownListBillingStatus = Me.__BuildControlDropDownListBillingStatus()
        __parser.AddParsedSubObject(__ctrlDropDownListBillingStatus)
        Dim __ctrl__control76 = Me.__BuildControl__control76()
        __parser.AddParsedSubObject(__ctrl__control76)
        Dim __ctrlButtonSetBillingInfo = Me.__BuildControlButtonSetBillingInfo()
        __parser.AddParsedSubObject(__ctrlButtonSetBillingInfo)
        Dim __ctrl__control77 = Me.__BuildControl__control77()
        __parser.AddParsedSubObject(__ctrl__control77)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13032, 2212, False})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control78() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        ' Closes the second cell and the row opened by __BuildControl__control68, then adds a
        ' spacer row. This leaves the markup of the billing block balanced.
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            </td>    " & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15244, 153, True})

        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderSetBillindInfo() As SolneZa.SDK.Web.UI.PlaceHolder

        Dim __ctrl As SolneZa.SDK.Web.UI.PlaceHolder

        __ctrl = New SolneZa.SDK.Web.UI.PlaceHolder()

        ' The field name and ID keep the spelling PlaceHolderSetBillindInfo. Any code that finds
        ' this control by ID has to use the same string.
        Me.PlaceHolderSetBillindInfo = __ctrl

        __ctrl.ID = "PlaceHolderSetBillindInfo"
        ' Identical to the RequiredPermissions string of PlaceHolderChangeOwner, so the billing
        ' and owner actions share one permission gate.
        __ctrl.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,0})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,3,0,256})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,21,16,4})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,21,32,260})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,3,0,8196})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,21,32,16388})"

        ' The billing block follows the same layout as the owner block: link cell, hint cell
        ' containing the hidden panel, then the closing literal. The panel is added after the
        ' hint, so the form appears below the hint text when shown.
        Dim __ctrl__control68 = Me.__BuildControl__control68()
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl__control68)
        Dim __ctrlLinkButtonSetBillingInfo = Me.__BuildControlLinkButtonSetBillingInfo()
        __parser.AddParsedSubObject(__ctrlLinkButtonSetBillingInfo)
        Dim __ctrl__control70 = Me.__BuildControl__control70()
        __parser.AddParsedSubObject(__ctrl__control70)
        Dim __ctrlLabelSetBillingInfoHint = Me.__BuildControlLabelSetBillingInfoHint()
        __parser.AddParsedSubObject(__ctrlLabelSetBillingInfoHint)
        Dim __ctrlPanelSetBillingInfo = Me.__BuildControlPanelSetBillingInfo()
        __parser.AddParsedSubObject(__ctrlPanelSetBillingInfo)
        Dim __ctrl__control78 = Me.__BuildControl__control78()
        __parser.AddParsedSubObject(__ctrl__control78)

        ' The placeholder is traced last, after all of its children have been built and added.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12147, 3275, False})

        Return __ctrl
    End Function

End Class
End Namespace
