Option Strict On
Option Explicit On

Namespace ASP
    Partial Public Class interface_support_usercontrols_supportticketdetails_ascx
        Inherits Web.Support.SupportTicketDetails

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlPanelDetailsContainer() As SolneZa.SDK.Web.UI.Panel
            Dim __ctrl As SolneZa.SDK.Web.UI.Panel
            Dim __parser As System.Web.UI.IParserAccessor

            __ctrl = New SolneZa.SDK.Web.UI.Panel
            Me.PanelDetailsContainer = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "PanelDetailsContainer"
            __parser = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(Me.__BuildControl__control9)
            Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl2 = Me.__BuildControlTRTicketUser
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl
            __ctrl3 = Me.__BuildControl__control17
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As SolneZa.SDK.Web.UI.Label
            __ctrl4 = Me.__BuildControlLabelDepartment
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As System.Web.UI.LiteralControl
            __ctrl5 = Me.__BuildControl__control18
            __parser.AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As SolneZa.SDK.Web.UI.DropDownList
            __ctrl6 = Me.__BuildControlDropDownListDepartment
            __parser.AddParsedSubObject(__ctrl6)
            Dim __ctrl7 As SolneZa.SDK.Web.UI.Label
            __ctrl7 = Me.__BuildControlLabelDepartmentDisplay
            __parser.AddParsedSubObject(__ctrl7)
            Dim __ctrl8 As System.Web.UI.LiteralControl
            __ctrl8 = Me.__BuildControl__control19
            __parser.AddParsedSubObject(__ctrl8)
            Dim __ctrl9 As SolneZa.SDK.Web.UI.Label
            __ctrl9 = Me.__BuildControlLabelPriority
            __parser.AddParsedSubObject(__ctrl9)
            Dim __ctrl10 As System.Web.UI.LiteralControl
            __ctrl10 = Me.__BuildControl__control20
            __parser.AddParsedSubObject(__ctrl10)
            Dim __ctrl11 As SolneZa.SDK.Web.UI.DropDownList
            __ctrl11 = Me.__BuildControlDropDownListPriority
            __parser.AddParsedSubObject(__ctrl11)
            Dim __ctrl12 As System.Web.UI.LiteralControl
            __ctrl12 = Me.__BuildControl__control21
            __parser.AddParsedSubObject(__ctrl12)
            Dim __ctrl13 As SolneZa.SDK.Web.UI.Label
            __ctrl13 = Me.__BuildControlLabelPriorityDisplay
            __parser.AddParsedSubObject(__ctrl13)
            Dim __ctrl14 As System.Web.UI.LiteralControl
            __ctrl14 = Me.__BuildControl__control22
            __parser.AddParsedSubObject(__ctrl14)
            Dim __ctrl15 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl15 = Me.__BuildControlTRStatus
            __parser.AddParsedSubObject(__ctrl15)
            Dim __ctrl16 As System.Web.UI.LiteralControl
            __ctrl16 = Me.__BuildControl__control30
            __parser.AddParsedSubObject(__ctrl16)
            Dim __ctrl17 As SolneZa.SDK.Web.UI.Label
            __ctrl17 = Me.__BuildControlLabelRelatedService
            __parser.AddParsedSubObject(__ctrl17)
            Dim __ctrl18 As System.Web.UI.LiteralControl
            __ctrl18 = Me.__BuildControl__control31
            __parser.AddParsedSubObject(__ctrl18)
            Dim __ctrl19 As SolneZa.SDK.Web.UI.DropDownList
            __ctrl19 = Me.__BuildControlDropDownListRelatedService
            __parser.AddParsedSubObject(__ctrl19)
            Dim __ctrl20 As System.Web.UI.LiteralControl
            __ctrl20 = Me.__BuildControl__control32
            __parser.AddParsedSubObject(__ctrl20)
            Dim __ctrl21 As SolneZa.SDK.Web.UI.Label
            __ctrl21 = Me.__BuildControlLabelRelatedServiceDisplay
            __parser.AddParsedSubObject(__ctrl21)
            Dim __ctrl22 As System.Web.UI.LiteralControl
            __ctrl22 = Me.__BuildControl__control33
            __parser.AddParsedSubObject(__ctrl22)
            Dim __ctrl23 As SolneZa.SDK.Web.UI.HyperLink
            __ctrl23 = Me.__BuildControlHyperLinkRelatedService
            __parser.AddParsedSubObject(__ctrl23)
            Dim __ctrl24 As System.Web.UI.LiteralControl
            __ctrl24 = Me.__BuildControl__control34
            __parser.AddParsedSubObject(__ctrl24)
            Dim __ctrl25 As SolneZa.SDK.Web.UI.Label
            __ctrl25 = Me.__BuildControlLabelSubject
            __parser.AddParsedSubObject(__ctrl25)
            Dim __ctrl26 As System.Web.UI.LiteralControl
            __ctrl26 = Me.__BuildControl__control35
            __parser.AddParsedSubObject(__ctrl26)
            Dim __ctrl27 As SolneZa.SDK.Web.UI.TextBox
            __ctrl27 = Me.__BuildControlTextBoxSubject
            __parser.AddParsedSubObject(__ctrl27)
            Dim __ctrl28 As System.Web.UI.LiteralControl
            __ctrl28 = Me.__BuildControl__control36
            __parser.AddParsedSubObject(__ctrl28)
            Dim __ctrl29 As SolneZa.SDK.Web.UI.RequiredFieldValidator
            __ctrl29 = Me.__BuildControlRequiredFieldValidatorSubject
            __parser.AddParsedSubObject(__ctrl29)
            Dim __ctrl30 As System.Web.UI.LiteralControl
            __ctrl30 = Me.__BuildControl__control37
            __parser.AddParsedSubObject(__ctrl30)
            Dim __ctrl31 As SolneZa.SDK.Web.UI.Label
            __ctrl31 = Me.__BuildControlLabelSubjectDisplay
            __parser.AddParsedSubObject(__ctrl31)
            Dim __ctrl32 As System.Web.UI.LiteralControl
            __ctrl32 = Me.__BuildControl__control38
            __parser.AddParsedSubObject(__ctrl32)
            Dim __ctrl33 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl33 = Me.__BuildControlTRMessage
            __parser.AddParsedSubObject(__ctrl33)
            Dim __ctrl34 As System.Web.UI.LiteralControl
            __ctrl34 = Me.__BuildControl__control47
            __parser.AddParsedSubObject(__ctrl34)
            Dim __ctrl35 As System.Web.UI.HtmlControls.HtmlTableRow
            __ctrl35 = Me.__BuildControlTRAttachment
            __parser.AddParsedSubObject(__ctrl35)
            Dim __ctrl36 As System.Web.UI.LiteralControl
            __ctrl36 = Me.__BuildControl__control56
            __parser.AddParsedSubObject(__ctrl36)
            Dim __ctrl37 As System.Web.UI.WebControls.Repeater
            __ctrl37 = Me.__BuildControlRepeaterTicketHistory
            __parser.AddParsedSubObject(__ctrl37)
            Dim __ctrl38 As System.Web.UI.LiteralControl
            __ctrl38 = Me.__BuildControl__control95
            __parser.AddParsedSubObject(__ctrl38)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1661, 11848, False})
            __BuildControlPanelDetailsContainer = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control96() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13509, 10, True})
            __BuildControl__control96 = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlPageViewSupportTicketDetails() As Telerik.Web.UI.RadPageView
            Dim __ctrl As Telerik.Web.UI.RadPageView
            Dim __parser As System.Web.UI.IParserAccessor

            __ctrl = New Telerik.Web.UI.RadPageView
            Me.PageViewSupportTicketDetails = __ctrl
            __ctrl.SkinID = "RadPageView"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "PageViewSupportTicketDetails"
            __ctrl.Selected = True
            __parser = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(Me.__BuildControl__control8)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.Panel
            __ctrl2 = Me.__BuildControlPanelDetailsContainer
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl
            __ctrl3 = Me.__BuildControl__control96
            __parser.AddParsedSubObject(__ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1540, 12001, False})
            __BuildControlPageViewSupportTicketDetails = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control97() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13541, 10, True})
            __BuildControl__control97 = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control98() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13640, 14, True})
            __BuildControl__control98 = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control99() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & _
                    vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & _
                    vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & _
                    vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13712, 237, True})
            __BuildControl__control99 = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control102() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14035, 26, True})
            __BuildControl__control102 = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlLabelPrivateNote() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label
            Me.LabelPrivateNote = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelPrivateNote"
            __ctrl.Text = "Private Note:"
            __ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14061, 134, False})
            __BuildControlLabelPrivateNote = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control103() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14195, 22, True})
            __BuildControl__control103 = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control101() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __parser As System.Web.UI.IParserAccessor

            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName Top")
            __parser = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(Me.__BuildControl__control102)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.Label
            __ctrl2 = Me.__BuildControlLabelPrivateNote
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl
            __ctrl3 = Me.__BuildControl__control103
            __parser.AddParsedSubObject(__ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14009, 213, False})
            __BuildControl__control101 = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control105() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        <div class=""TextAreaLargeWrapper"">" & _
                    vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14267, 86, True})
            __BuildControl__control105 = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlTextBoxPrivateNote() As SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl As SolneZa.SDK.Web.UI.TextBox
            __ctrl = New SolneZa.SDK.Web.UI.TextBox
            Me.TextBoxPrivateNote = __ctrl
            __ctrl.SkinID = "TextAreaLargeText"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "TextBoxPrivateNote"
            __ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14353, 128, False})
            __BuildControlTextBoxPrivateNote = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control106() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        <div class=""Validator"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14481, 49, True})
            __BuildControl__control106 = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlRequiredFieldValidatorPrivateNote() As SolneZa.SDK.Web.UI.RequiredFieldValidator
            Dim __ctrl As SolneZa.SDK.Web.UI.RequiredFieldValidator
            __ctrl = New SolneZa.SDK.Web.UI.RequiredFieldValidator
            Me.RequiredFieldValidatorPrivateNote = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RequiredFieldValidatorPrivateNote"
            __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
            __ctrl.ControlToValidate = "TextBoxPrivateNote"
            __ctrl.ValidationGroup = "TicketNotes"
            __ctrl.ErrorMessage = "The private note is required."
            __ctrl.SetFocusOnError = True
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14530, 246, False})
            __BuildControlRequiredFieldValidatorPrivateNote = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control107() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        </div></div>" & _
                    vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14776, 60, True})
            __BuildControl__control107 = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control104() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __parser As System.Web.UI.IParserAccessor

            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            __parser = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(Me.__BuildControl__control105)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.TextBox
            __ctrl2 = Me.__BuildControlTextBoxPrivateNote
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl
            __ctrl3 = Me.__BuildControl__control106
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As SolneZa.SDK.Web.UI.RequiredFieldValidator
            __ctrl4 = Me.__BuildControlRequiredFieldValidatorPrivateNote
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As System.Web.UI.LiteralControl
            __ctrl5 = Me.__BuildControl__control107
            __parser.AddParsedSubObject(__ctrl5)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14244, 597, False})
            __BuildControl__control104 = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control100(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl1 = Me.__BuildControl__control101
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell
            __ctrl2 = Me.__BuildControl__control104
            __ctrl.Add(__ctrl2)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlTRPrivateNote() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow

            __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow
            Me.TRPrivateNote = __ctrl
            __ctrl.ID = "TRPrivateNote"
            Me.__BuildControl__control100(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13949, 915, False})
            __BuildControlTRPrivateNote = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control108() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl("           " & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & _
                    vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & _
                    vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                    </td>" & _
                    vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14864, 304, True})
            __BuildControl__control108 = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control110() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                    <table  cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table SolneZa_GridTable"">" & _
                    vbCrLf & "                        <tr class=""SolneZa_GridHeader"">" & vbCrLf & "                            <td colspan=""2"" align=""center"">" & _
                    vbCrLf & "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15272, 257, True})
            __BuildControl__control110 = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control111() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label
            __ctrl.TemplateControl = Me
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelTicketNotes"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control111
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15529, 126, False})
            __BuildControl__control111 = __ctrl
        End Function

        Public Sub __DataBinding__control111(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            container = CType(CType(sender, SolneZa.SDK.Web.UI.Label).BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            CType(sender, SolneZa.SDK.Web.UI.Label).Text = System.Convert.ToString(Me.Message_TicketNotes, System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control112() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & _
                    vbCrLf & "                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15655, 84, True})
            __BuildControl__control112 = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control109(ByVal __ctrl As System.Web.UI.Control)
            Dim __parser As System.Web.UI.IParserAccessor

            __parser = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(Me.__BuildControl__control110)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.Label
            __ctrl2 = Me.__BuildControl__control111
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(Me.__BuildControl__control112)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control114() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                    <tr class=""SolneZa_GridHeaderSubHeader"">" & vbCrLf & "                        <td>" & _
                    vbCrLf & "                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15788, 122, True})
            __BuildControl__control114 = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control115() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label
            __ctrl.TemplateControl = Me
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelReplyUser"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control115
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15910, 161, False})
            __BuildControl__control115 = __ctrl
        End Function

        Public Sub __DataBinding__control115(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            container = CType(CType(sender, SolneZa.SDK.Web.UI.Label).BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            CType(sender, SolneZa.SDK.Web.UI.Label).Text = System.Convert.ToString(System.Web.UI.DataBinder.Eval(container, "DataItem.OwnerFullDisplayName"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control116() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td align=""right"">" & _
                    vbCrLf & "                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16071, 105, True})
            __BuildControl__control116 = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control117() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label
            __ctrl.TemplateControl = Me
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelReplyDate"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control117
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16176, 150, False})
            __BuildControl__control117 = __ctrl
        End Function

        Public Sub __DataBinding__control117(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            container = CType(CType(sender, SolneZa.SDK.Web.UI.Label).BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            CType(sender, SolneZa.SDK.Web.UI.Label).Text = System.Convert.ToString(System.Web.UI.DataBinder.Eval(container, "DataItem.CreatedOn"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control118() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & _
                    vbCrLf & "                    <tr class=""SolneZa_GridRow"">" & vbCrLf & "                        <td colspan=""2"">" & _
                    vbCrLf & "                            <div class=""TextAreaLargeWrapper""><pre style=""white-space: pre-wrap;"">")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16326, 250, True})
            __BuildControl__control118 = __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control119() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label
            __ctrl.TemplateControl = Me
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelReplyMessage"
            __ctrl.EnableViewState = True
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control119
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16576, 174, False})
            __BuildControl__control119 = __ctrl
        End Function

    End Class
End Namespace
