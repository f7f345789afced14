Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class interface_support_usercontrols_supportticketdetails_ascx
    Inherits Global.Web.Support.SupportTicketDetails

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelStatus() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelStatus = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelStatus"
        ctrl.Text = "Status:"
        ctrl.EnableViewState = False
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 4093
        traceData(3) = 123
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 4216
        traceData(3) = 22
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As LiteralControl = __BuildControl__control25()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        label = __BuildControlLabelStatus()
        parser.AddParsedSubObject(label)
        trailingLiteral = __BuildControl__control26()
        parser.AddParsedSubObject(trailingLiteral)
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 4045
        traceData(3) = 198
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 4288
        traceData(3) = 26
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelStatusDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelStatusDisplay = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelStatusDisplay"
        ctrl.EnumAssembly = "SolneZa.Support.SDK"
        ctrl.EnumType = "SolneZa.Support.SDK.Resources.Objects.SupportTicketStatus"
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 4314
        traceData(3) = 195
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 4509
        traceData(3) = 22
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = __BuildControl__control28()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        label = __BuildControlLabelStatusDisplay()
        parser.AddParsedSubObject(label)
        trailingLiteral = __BuildControl__control29()
        parser.AddParsedSubObject(trailingLiteral)
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 4265
        traceData(3) = 271
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control23(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control24()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control27()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRStatus() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim ctrl As HtmlTableRow = New HtmlTableRow()
        TRStatus = ctrl
        ctrl.ID = "TRStatus"
        __BuildControl__control23(ctrl.Cells)
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 3990
        traceData(3) = 569
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 4559
        traceData(3) = 92
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelRelatedService() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelRelatedService = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelRelatedService"
        ctrl.Text = "Related Service:"
        ctrl.EnableViewState = False
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 4651
        traceData(3) = 140
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 4791
        traceData(3) = 98
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListRelatedService() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim result As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As Global.SolneZa.SDK.Web.UI.DropDownList = New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListRelatedService = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListRelatedService"
        ctrl.DataTextField = "Name"
        ctrl.DataValueField = "UniqueId"
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 4889
        traceData(3) = 167
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 5056
        traceData(3) = 26
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelRelatedServiceDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelRelatedServiceDisplay = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelRelatedServiceDisplay"
        ctrl.Visible = False
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 5082
        traceData(3) = 115
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 5197
        traceData(3) = 26
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkRelatedService() As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim result As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim ctrl As Global.SolneZa.SDK.Web.UI.HyperLink = New Global.SolneZa.SDK.Web.UI.HyperLink()
        HyperLinkRelatedService = ctrl
        ctrl.SkinID = "HyperLink"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "HyperLinkRelatedService"
        ctrl.Target = "_blank"
        ctrl.Visible = False
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 5223
        traceData(3) = 140
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 5363
        traceData(3) = 142
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelSubject() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelSubject = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelSubject"
        ctrl.Text = "Subject:"
        ctrl.EnableViewState = False
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 5505
        traceData(3) = 125
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 5630
        traceData(3) = 98
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxSubject() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxSubject = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxSubject"
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 5728
        traceData(3) = 93
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        <div class=""Validator"">")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 5821
        traceData(3) = 49
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidatorSubject() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim result As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim ctrl As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator = New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
        RequiredFieldValidatorSubject = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RequiredFieldValidatorSubject"
        ctrl.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        ctrl.ControlToValidate = "TextBoxSubject"
        ctrl.ValidationGroup = "NewTicket"
        ctrl.ErrorMessage = "The subject is required."
        ctrl.SetFocusOnError = True
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 5870
        traceData(3) = 231
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl("</div>" & vbCrLf & "                        ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 6101
        traceData(3) = 32
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelSubjectDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelSubjectDisplay = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelSubjectDisplay"
        ctrl.Visible = False
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 6133
        traceData(3) = 108
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 6241
        traceData(3) = 68
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 6391
        traceData(3) = 26
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelMessage() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelMessage = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelMessage"
        ctrl.Text = "Message:"
        ctrl.EnableViewState = False
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 6417
        traceData(3) = 125
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 6542
        traceData(3) = 22
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "FieldName Top")
        Dim leadingLiteral As LiteralControl = __BuildControl__control41()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        label = __BuildControlLabelMessage()
        parser.AddParsedSubObject(label)
        trailingLiteral = __BuildControl__control42()
        parser.AddParsedSubObject(trailingLiteral)
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 6365
        traceData(3) = 204
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        <div class=""TextAreaLargeWrapper"">" & vbCrLf & "                        ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 6614
        traceData(3) = 86
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxMessage() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxMessage = ctrl
        ctrl.SkinID = "TextAreaLargeText"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxMessage"
        ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.MultiLine
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 6700
        traceData(3) = 124
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        <div class=""Validator"">")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 6824
        traceData(3) = 49
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidatorMessage() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim result As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim ctrl As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator = New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
        RequiredFieldValidatorMessage = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RequiredFieldValidatorMessage"
        ctrl.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        ctrl.ControlToValidate = "TextBoxMessage"
        ctrl.ValidationGroup = "NewTicket"
        ctrl.ErrorMessage = "The message is required."
        ctrl.SetFocusOnError = True
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 6873
        traceData(3) = 231
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        </div></div>" & vbCrLf & "                    ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 7104
        traceData(3) = 60
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = __BuildControl__control44()
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim validatorLiteral As LiteralControl
        Dim validator As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        textBox = __BuildControlTextBoxMessage()
        parser.AddParsedSubObject(textBox)
        validatorLiteral = __BuildControl__control45()
        parser.AddParsedSubObject(validatorLiteral)
        validator = __BuildControlRequiredFieldValidatorMessage()
        parser.AddParsedSubObject(validator)
        trailingLiteral = __BuildControl__control46()
        parser.AddParsedSubObject(trailingLiteral)
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 6591
        traceData(3) = 578
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control39(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control40()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control43()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRMessage() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim ctrl As HtmlTableRow = New HtmlTableRow()
        TRMessage = ctrl
        ctrl.ID = "TRMessage"
        __BuildControl__control39(ctrl.Cells)
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 6309
        traceData(3) = 883
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As LiteralControl
        Dim result As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 7192
        traceData(3) = 18
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function
End Class
End Namespace
