' Builds, one control at a time, the part of the service actions user control that offers changing
' a service's slots, changing its owner and setting billing info. Each builder function creates
' one control, assigns it to the matching member inherited from Web.GameHosting.ServiceActions,
' applies the stylesheet skin and fixed properties, and returns it. Container builders (the
' placeholders and panels) call their child builders and add each result with AddParsedSubObject,
' so render order equals call order. The HTML in the literal controls only nests correctly in that
' sequence. Each action sits in a PlaceHolder carrying a RequiredPermissions string, with a link
' button and hint in its tree and a Panel that starts hidden.
Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_serviceactions_ascx
    Inherits Web.GameHosting.ServiceActions

#Region "Web Form Designer Generated Code"

    ''' <summary>
    ''' Creates the minimum-slots warning label. The member is assigned before any property is set,
    ''' so code in ServiceActions that reads LabelMinSlotsReminder sees this exact instance. Visible
    ''' is False, Text is empty and view state is off. The warning therefore shows only on a request
    ''' in which other code both fills Text and sets Visible to True, and that state is not kept for
    ''' the next postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelMinSlotsReminder() As SolneZa.SDK.Web.UI.Label
        Dim ctrl1 As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label
        ctrl = New SolneZa.SDK.Web.UI.Label
        Me.LabelMinSlotsReminder = ctrl
        ' ApplyStyleSheetSkin runs before ID and the other properties, so the values set below
        ' override any the stylesheet theme supplies. No SkinID is set, so the default skin for
        ' the Label type is the one used.
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.EnableViewState = False
        ctrl.ID = "LabelMinSlotsReminder"
        ctrl.CssClass = "LabelWarning"
        ctrl.Text = ""
        ctrl.Visible = False
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 9414, 151, False)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Closes the value cell holding the slot count and reminders and ends that row. It then opens
    ''' a new row whose FieldName cell is empty, leaving a FieldValue cell open for the two radio
    ''' buttons added next; control41 closes that cell and row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control40() As System.Web.UI.LiteralControl
        Dim ctrl1 As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "                            </td>" & _
            vbCrLf & "                        </tr>" & _
            vbCrLf & "                        <tr>" & _
            vbCrLf & "                            <td class=""FieldName"">" & _
            vbCrLf & "                            </td>" & _
            vbCrLf & "                            <td class=""FieldValue"">" & _
            vbCrLf & "                                "
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 9565, 270, True)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Creates the Public choice. Checked is True, and both radio buttons share GroupName
    ''' "Private", so only one of the pair can be selected and a fresh render starts with Public
    ''' chosen. View state is not turned off here, unlike the labels, so the selection is kept
    ''' across postbacks.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadioButtonPublic() As SolneZa.SDK.Web.UI.RadioButton
        Dim ctrl1 As SolneZa.SDK.Web.UI.RadioButton
        Dim ctrl As SolneZa.SDK.Web.UI.RadioButton
        ctrl = New SolneZa.SDK.Web.UI.RadioButton
        Me.RadioButtonPublic = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadioButtonPublic"
        ctrl.Text = "Public"
        ctrl.Checked = True
        ctrl.GroupName = "Private"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 9835, 113, False)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Creates the Private choice, unchecked at first. It must keep the same GroupName as
    ''' RadioButtonPublic, since renaming either group would let both be checked at once. The group
    ''' name "Private" is only a shared key for the pair, not a tie to this button in particular.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadioButtonPrivate() As SolneZa.SDK.Web.UI.RadioButton
        Dim ctrl1 As SolneZa.SDK.Web.UI.RadioButton
        Dim ctrl As SolneZa.SDK.Web.UI.RadioButton
        ctrl = New SolneZa.SDK.Web.UI.RadioButton
        Me.RadioButtonPrivate = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadioButtonPrivate"
        ctrl.Text = "Private"
        ctrl.GroupName = "Private"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 9948, 100, False)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Closes the radio-button cell and row and inserts a spacer row spanning both columns. It then
    ''' opens a centered two-column cell that ButtonChangeSlots fills; control42 must close this
    ''' cell, its row and the table.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control41() As System.Web.UI.LiteralControl
        Dim ctrl1 As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "                            </td>" & _
            vbCrLf & "                        </tr>" & _
            vbCrLf & "                        <tr>" & _
            vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & _
            vbCrLf & "                            </td>" & _
            vbCrLf & "                        </tr>" & _
            vbCrLf & "                        <tr>" & _
            vbCrLf & "                            <td class=""Centered"" colspan=""2"">" & _
            vbCrLf & "                                "
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 10048, 366, True)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Creates the button that submits the slot change. SkinID is set before ApplyStyleSheetSkin so
    ''' the "OKButton" skin is the one looked up; setting it afterwards would leave the default skin
    ''' applied. Text and ConfirmMessage are set after the skin, so they replace any values the skin
    ''' carries.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlButtonChangeSlots() As SolneZa.SDK.Web.UI.Button
        Dim ctrl1 As SolneZa.SDK.Web.UI.Button
        Dim ctrl As SolneZa.SDK.Web.UI.Button
        ctrl = New SolneZa.SDK.Web.UI.Button
        Me.ButtonChangeSlots = ctrl
        ctrl.SkinID = "OKButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "ButtonChangeSlots"
        ctrl.Text = "Change"
        ctrl.ConfirmMessage = "Are you sure you want to change the slots assigned to this service?"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 10414, 177, False)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Closes the centered cell, its row and the inner table. This must stay the last child added
    ''' to PanelChangeSlots, because any child added after it would render outside that table.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control42() As System.Web.UI.LiteralControl
        Dim ctrl1 As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "                            </td>" & _
            vbCrLf & "                        </tr>" & _
            vbCrLf & "                    </table>" & _
            vbCrLf & "                "
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 10591, 114, True)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Assembles the slot-change form. The panel starts with Visible False, so nothing in it
    ''' renders until other code shows it. Its children still exist, and their members are set,
    ''' because each child builder runs here regardless of visibility. Literal fragments alternate
    ''' with the slots label, numeric input, package-slots label, the two reminders, the radio
    ''' buttons and the change button. Each fragment closes or opens the table cells its neighbours
    ''' expect.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPanelChangeSlots() As SolneZa.SDK.Web.UI.Panel
        Dim ctrl1 As SolneZa.SDK.Web.UI.Panel
        Dim ctrl As SolneZa.SDK.Web.UI.Panel
        ctrl = New SolneZa.SDK.Web.UI.Panel
        Me.PanelChangeSlots = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelChangeSlots"
        ctrl.Visible = False
        Dim ctrl2 As System.Web.UI.LiteralControl
        ctrl2 = Me.__BuildControl__control35
        ' AddParsedSubObject appends to the panel's child controls, so the order of these calls is
        ' the order they render in.
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl2)
        Dim ctrl3 As SolneZa.SDK.Web.UI.Label
        ctrl3 = Me.__BuildControlLabelSlots
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl3)
        Dim ctrl4 As System.Web.UI.LiteralControl
        ctrl4 = Me.__BuildControl__control36
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl4)
        Dim ctrl5 As SolneZa.SDK.Web.UI.NumericTextBox
        ctrl5 = Me.__BuildControlNumericTextBoxSlots
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl5)
        Dim ctrl6 As System.Web.UI.LiteralControl
        ctrl6 = Me.__BuildControl__control38
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl6)
        Dim ctrl7 As SolneZa.SDK.Web.UI.Label
        ctrl7 = Me.__BuildControlLabelPackageSlots
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl7)
        Dim ctrl8 As System.Web.UI.LiteralControl
        ctrl8 = Me.__BuildControl__control39
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl8)
        Dim ctrl9 As SolneZa.SDK.Web.UI.Label
        ctrl9 = Me.__BuildControlLabelMaxSlotsReminder
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl9)
        ' The max and min reminder labels are added back to back with no fragment between them, so
        ' both render inside the same cell that control40 later closes.
        Dim ctrl10 As SolneZa.SDK.Web.UI.Label
        ctrl10 = Me.__BuildControlLabelMinSlotsReminder
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl10)
        Dim ctrl11 As System.Web.UI.LiteralControl
        ctrl11 = Me.__BuildControl__control40
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl11)
        Dim ctrl12 As SolneZa.SDK.Web.UI.RadioButton
        ctrl12 = Me.__BuildControlRadioButtonPublic
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl12)
        Dim ctrl13 As SolneZa.SDK.Web.UI.RadioButton
        ctrl13 = Me.__BuildControlRadioButtonPrivate
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl13)
        Dim ctrl14 As System.Web.UI.LiteralControl
        ctrl14 = Me.__BuildControl__control41
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl14)
        Dim ctrl15 As SolneZa.SDK.Web.UI.Button
        ctrl15 = Me.__BuildControlButtonChangeSlots
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl15)
        Dim ctrl16 As System.Web.UI.LiteralControl
        ctrl16 = Me.__BuildControl__control42
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl16)
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 8106, 2618, False)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Closes the outer cell and row that hold the slot action, then adds a spacer row spanning two
    ''' columns. This separates the slot action from the next action.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control43() As System.Web.UI.LiteralControl
        Dim ctrl1 As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "            </td>    " & _
            vbCrLf & "        </tr>" & _
            vbCrLf & "        <tr>" & _
            vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & _
            vbCrLf & "            </td>" & _
            vbCrLf & "        </tr>" & _
            vbCrLf & "    "
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 10724, 153, True)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Builds the whole change-slots action from control33, the link button, control34, the hint,
    ''' the hidden PanelChangeSlots and control43, in that order. The panel follows the hint with no
    ''' fragment between them, so the form renders in the hint's cell. control43 comes last because
    ''' it closes the row these children sit in.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPlaceHolderChangeSlots() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl1 As SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As SolneZa.SDK.Web.UI.PlaceHolder
        ctrl = New SolneZa.SDK.Web.UI.PlaceHolder
        Me.PlaceHolderChangeSlots = ctrl
        ctrl.ID = "PlaceHolderChangeSlots"
        ' The string is split across concatenated literals only for line length; the breaks inside
        ' a GUID do not change the joined value. Edit it as one string, keeping each group's
        ' parentheses, braces and commas intact, since the PlaceHolder type interprets it, not
        ' this code.
        ctrl.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,0})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,3,0,128})({d3b2aa93-7e2b-4e0d-8080-67d14" & _
            "b2fa8a9,15,16,1})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,17,16,2})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,15,32,129})({d3b2aa93-7e2b-4e0d-8080-67" & _
            "d14b2fa8a9,17,32,130})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,-1,64,1024})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,15,32,2049})({d3b2aa93-7e2b-4e" & _
            "0d-8080-67d14b2fa8a9,17,32,2050})"
        Dim ctrl2 As System.Web.UI.LiteralControl
        ctrl2 = Me.__BuildControl__control33
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl2)
        Dim ctrl3 As SolneZa.SDK.Web.UI.LinkButton
        ctrl3 = Me.__BuildControlLinkButtonChangeSlots
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl3)
        Dim ctrl4 As System.Web.UI.LiteralControl
        ctrl4 = Me.__BuildControl__control34
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl4)
        Dim ctrl5 As SolneZa.SDK.Web.UI.Label
        ctrl5 = Me.__BuildControlLabelChangeSlotsHint
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl5)
        Dim ctrl6 As SolneZa.SDK.Web.UI.Panel
        ctrl6 = Me.__BuildControlPanelChangeSlots
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl6)
        Dim ctrl7 As System.Web.UI.LiteralControl
        ctrl7 = Me.__BuildControl__control43
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl7)
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 7082, 3820, False)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Opens the outer row for the owner action and its first top-aligned FieldValue cell, which
    ''' holds LinkButtonChangeOwner.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control44() As System.Web.UI.LiteralControl
        Dim ctrl1 As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "        <tr>" & _
            vbCrLf & "            <td class=""FieldValue Top"">" & _
            vbCrLf & "                "
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 11372, 73, True)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Creates the link that opens the change-owner action. With view state off, any property
    ''' changed at run time, such as Text, is not kept between postbacks, so code that alters it
    ''' must do so on every request.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLinkButtonChangeOwner() As SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl1 As SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As SolneZa.SDK.Web.UI.LinkButton
        ctrl = New SolneZa.SDK.Web.UI.LinkButton
        Me.LinkButtonChangeOwner = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonChangeOwner"
        ctrl.EnableViewState = False
        ctrl.Text = "[ Change Owner ]"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 11445, 157, False)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Closes the link's cell and opens the second top-aligned cell. That cell takes the hint label
    ''' and then the hidden owner panel.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control45() As System.Web.UI.LiteralControl
        Dim ctrl1 As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "            </td>" & _
            vbCrLf & "            <td class=""FieldValue Top"">" & _
            vbCrLf & "                "
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 11602, 78, True)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Creates the hint shown beside the change-owner link. SkinID "Label" is assigned before
    ''' ApplyStyleSheetSkin so that skin is applied, and the fixed Text set afterwards wins over any
    ''' text the skin might carry.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelChangeOwnerHint() As SolneZa.SDK.Web.UI.Label
        Dim ctrl1 As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label
        ctrl = New SolneZa.SDK.Web.UI.Label
        Me.LabelChangeOwnerHint = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelChangeOwnerHint"
        ctrl.EnableViewState = False
        ctrl.Text = "Change the owner of this service."
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 11680, 158, False)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Opens a nested table inside the hint's cell: a spacer row spanning two columns, then a row
    ''' whose FieldName cell is left open for LabelChangeOwner. This table is closed only by
    ''' control49, the last child of PanelChangeOwner, so the two fragments must stay paired.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control46() As System.Web.UI.LiteralControl
        Dim ctrl1 As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "                    <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & _
            vbCrLf & "                        <tr>" & _
            vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & _
            vbCrLf & "                            </td>" & _
            vbCrLf & "                        </tr>" & _
            vbCrLf & "                        <tr>" & _
            vbCrLf & "                            <td class=""FieldName"">" & _
            vbCrLf & "                                "
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 11927, 375, True)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Creates the caption for the owner selector. Like the other labels here, it has view state
    ''' off and takes its look from the "Label" skin.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelChangeOwner() As SolneZa.SDK.Web.UI.Label
        Dim ctrl1 As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label
        ctrl = New SolneZa.SDK.Web.UI.Label
        Me.LabelChangeOwner = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelChangeOwner"
        ctrl.EnableViewState = False
        ctrl.Text = "Owner:"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 12302, 127, False)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Ends the caption cell and opens the FieldValue cell that hosts the user selector.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control47() As System.Web.UI.LiteralControl
        Dim ctrl1 As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "                            </td>" & _
            vbCrLf & "                            <td class=""FieldValue"">" & _
            vbCrLf & "                                "
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 12429, 122, True)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Creates the user-selection control used to pick the new owner. Because it is created in
    ''' code, InitializeAsUserControl(Me.Page) is called first so the control is set up against this
    ''' page before any property is assigned. The UsersServiceOwner member is set right after
    ''' creation so ServiceActions can read the selection.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlUsersServiceOwner() As interface_base_usercontrols_objectselection_users_ascx
        Dim ctrl1 As interface_base_usercontrols_objectselection_users_ascx
        Dim ctrl As interface_base_usercontrols_objectselection_users_ascx
        ctrl = New interface_base_usercontrols_objectselection_users_ascx
        Me.UsersServiceOwner = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "UsersServiceOwner"
        ' These four flags are plain property assignments whose effect is defined by the
        ' user-selection control. EnableShowAll and AutoDataBind are off, and ShowCurrentUser and
        ' SkipSecurityOnBind are on.
        ctrl.EnableShowAll = False
        ctrl.ShowCurrentUser = True
        ctrl.SkipSecurityOnBind = True
        ctrl.AutoDataBind = False
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 12551, 144, False)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Closes the selector cell and row, adds a spacer row spanning both columns, then opens the
    ''' centered cell for ButtonChangeOwner. Its text matches control41, which plays the same role
    ''' in the slots panel.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control48() As System.Web.UI.LiteralControl
        Dim ctrl1 As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "                            </td>" & _
            vbCrLf & "                        </tr>" & _
            vbCrLf & "                        <tr>" & _
            vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & _
            vbCrLf & "                            </td>" & _
            vbCrLf & "                        </tr>" & _
            vbCrLf & "                        <tr>" & _
            vbCrLf & "                            <td class=""Centered"" colspan=""2"">" & _
            vbCrLf & "                                "
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 12695, 366, True)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Creates the submit button for the owner change. It uses the same "OKButton" skin as
    ''' ButtonChangeSlots, with its own confirmation prompt in ConfirmMessage.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlButtonChangeOwner() As SolneZa.SDK.Web.UI.Button
        Dim ctrl1 As SolneZa.SDK.Web.UI.Button
        Dim ctrl As SolneZa.SDK.Web.UI.Button
        ctrl = New SolneZa.SDK.Web.UI.Button
        Me.ButtonChangeOwner = ctrl
        ctrl.SkinID = "OKButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "ButtonChangeOwner"
        ctrl.Text = "Change"
        ctrl.ConfirmMessage = "Are you sure you want to change the owner of this service?"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 13061, 168, False)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Closes the centered cell, its row and the nested table opened by control46. It has to remain
    ''' the last child of PanelChangeOwner.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control49() As System.Web.UI.LiteralControl
        Dim ctrl1 As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "                            </td>" & _
            vbCrLf & "                        </tr>" & _
            vbCrLf & "                    </table>" & _
            vbCrLf & "                "
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 13229, 114, True)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Assembles the owner-change form, hidden at first through Visible False. Its seven children
    ''' are added in markup order: control46, LabelChangeOwner, control47, UsersServiceOwner,
    ''' control48, ButtonChangeOwner and control49. Building the panel also runs each child builder,
    ''' so the label, selector and button members are set even while the panel stays hidden.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPanelChangeOwner() As SolneZa.SDK.Web.UI.Panel
        Dim ctrl1 As SolneZa.SDK.Web.UI.Panel
        Dim ctrl As SolneZa.SDK.Web.UI.Panel
        ctrl = New SolneZa.SDK.Web.UI.Panel
        Me.PanelChangeOwner = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelChangeOwner"
        ctrl.Visible = False
        Dim ctrl2 As System.Web.UI.LiteralControl
        ctrl2 = Me.__BuildControl__control46
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl2)
        Dim ctrl3 As SolneZa.SDK.Web.UI.Label
        ctrl3 = Me.__BuildControlLabelChangeOwner
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl3)
        Dim ctrl4 As System.Web.UI.LiteralControl
        ctrl4 = Me.__BuildControl__control47
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl4)
        Dim ctrl5 As interface_base_usercontrols_objectselection_users_ascx
        ctrl5 = Me.__BuildControlUsersServiceOwner
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl5)
        Dim ctrl6 As System.Web.UI.LiteralControl
        ctrl6 = Me.__BuildControl__control48
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl6)
        Dim ctrl7 As SolneZa.SDK.Web.UI.Button
        ctrl7 = Me.__BuildControlButtonChangeOwner
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl7)
        Dim ctrl8 As System.Web.UI.LiteralControl
        ctrl8 = Me.__BuildControl__control49
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl8)
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 11856, 1506, False)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Closes the outer cell holding the hint and owner panel and ends that row. It then adds the
    ''' spacer row that separates this action from the next.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control50() As System.Web.UI.LiteralControl
        Dim ctrl1 As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "            </td>    " & _
            vbCrLf & "        </tr>" & _
            vbCrLf & "        <tr>" & _
            vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & _
            vbCrLf & "            </td>" & _
            vbCrLf & "        </tr>" & _
            vbCrLf & "    "
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 13362, 153, True)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Builds the change-owner action in the order control44, LinkButtonChangeOwner, control45,
    ''' LabelChangeOwnerHint, PanelChangeOwner, control50. The result is one outer row with the link
    ''' in the first cell and the hint plus the hidden form in the second.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPlaceHolderChangeOwner() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl1 As SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As SolneZa.SDK.Web.UI.PlaceHolder
        ctrl = New SolneZa.SDK.Web.UI.PlaceHolder
        Me.PlaceHolderChangeOwner = ctrl
        ctrl.ID = "PlaceHolderChangeOwner"
        ' Uses the same bracketed-group layout as the slots placeholder, but has six groups
        ' instead of nine. Two of these groups hold two brace entries side by side inside one pair
        ' of parentheses, so the two actions carry separate requirements. As with the slots
        ' string, the pieces join into a single value.
        ctrl.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,0})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,3,0,128})({d3b2aa93-7e2b-4e0d-8080-67d14" & _
            "b2fa8a9,15,16,1}{07405876-e8c2-4b24-a774-4ef57f596384,2,16})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,17,16,2})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa" & _
            "8a9,15,32,129}{07405876-e8c2-4b24-a774-4ef57f596384,2,16})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,17,32,130})"
        Dim ctrl2 As System.Web.UI.LiteralControl
        ctrl2 = Me.__BuildControl__control44
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl2)
        Dim ctrl3 As SolneZa.SDK.Web.UI.LinkButton
        ctrl3 = Me.__BuildControlLinkButtonChangeOwner
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl3)
        Dim ctrl4 As System.Web.UI.LiteralControl
        ctrl4 = Me.__BuildControl__control45
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl4)
        Dim ctrl5 As SolneZa.SDK.Web.UI.Label
        ctrl5 = Me.__BuildControlLabelChangeOwnerHint
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl5)
        Dim ctrl6 As SolneZa.SDK.Web.UI.Panel
        ctrl6 = Me.__BuildControlPanelChangeOwner
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl6)
        Dim ctrl7 As System.Web.UI.LiteralControl
        ctrl7 = Me.__BuildControl__control50
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ctrl7)
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 10908, 2632, False)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Opens the outer row for the billing action and its first top-aligned cell, in the same shape
    ''' as control44 so this row lines up with the owner row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control51() As System.Web.UI.LiteralControl
        Dim ctrl1 As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "        <tr>" & _
            vbCrLf & "            <td class=""FieldValue Top"">" & _
            vbCrLf & "                "
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 13976, 73, True)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Creates the link for the billing action, configured like LinkButtonChangeOwner. The
    ''' "LinkButton" skin is applied before the ID and text are set, and view state is off.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLinkButtonSetBillingInfo() As SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl1 As SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As SolneZa.SDK.Web.UI.LinkButton
        ctrl = New SolneZa.SDK.Web.UI.LinkButton
        Me.LinkButtonSetBillingInfo = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonSetBillingInfo"
        ctrl.EnableViewState = False
        ctrl.Text = "[ Set Billing Info ]"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 14049, 164, False)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Closes the billing link's cell and opens the second top-aligned cell for
    ''' LabelSetBillingInfoHint.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control52() As System.Web.UI.LiteralControl
        Dim ctrl1 As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "            </td>" & _
            vbCrLf & "            <td class=""FieldValue Top"">" & _
            vbCrLf & "                "
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 14213, 78, True)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Creates the hint for the billing action. Its Text is fixed here, and with view state off,
    ''' any run-time change has to be redone on each request.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelSetBillingInfoHint() As SolneZa.SDK.Web.UI.Label
        Dim ctrl1 As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label
        ctrl = New SolneZa.SDK.Web.UI.Label
        Me.LabelSetBillingInfoHint = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelSetBillingInfoHint"
        ctrl.EnableViewState = False
        ctrl.Text = "Set the billing id and status of this service."
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 14291, 174, False)
        ctrl1 = ctrl
        Return ctrl1
    End Function

    ''' <summary>
    ''' Opens a nested table for the billing form, with a spacer row and an open FieldName cell, in
    ''' the same shape as control46. Every tag it opens must be closed by fragments added after it
    ''' in the same container, otherwise the rest of the layout nests inside this table.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control53() As System.Web.UI.LiteralControl
        Dim ctrl1 As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl
        ctrl = New System.Web.UI.LiteralControl
        ctrl.Text = vbCrLf & "                    <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & _
            vbCrLf & "                        <tr>" & _
            vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & _
            vbCrLf & "                            </td>" & _
            vbCrLf & "                        </tr>" & _
            vbCrLf & "                        <tr>" & _
            vbCrLf & "                            <td class=""FieldName"">" & _
            vbCrLf & "                                "
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 14557, 375, True)
        ctrl1 = ctrl
        Return ctrl1
    End Function

#End Region

End Class
End Namespace
