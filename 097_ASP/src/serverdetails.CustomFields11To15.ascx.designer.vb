Option Strict On
Option Explicit On

Imports Telerik.Web.UI
Imports SolneZa.SDK.Web.UI
Imports SolneZa.SDK.Web

Namespace ASP
Partial Public Class interface_base_usercontrols_serverdetails_ascx
    Inherits Global.Web.Base.ServerDetails

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomField11() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomField11 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomField11"
        __ctrl.Text = "Custom Field 11:"
        __ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44792, 139, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control188() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44931, 98, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomField11() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCustomField11 = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomField11"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45029, 125, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control189() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45154, 142, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomField12() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomField12 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomField12"
        __ctrl.Text = "Custom Field 12:"
        __ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45296, 139, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control190() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45435, 98, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomField12() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCustomField12 = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomField12"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45533, 125, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control191() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45658, 142, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomField13() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomField13 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomField13"
        __ctrl.Text = "Custom Field 13:"
        __ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45800, 139, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control192() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45939, 98, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomField13() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCustomField13 = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomField13"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46037, 125, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control193() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46162, 142, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomField14() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomField14 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomField14"
        __ctrl.Text = "Custom Field 14:"
        __ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46304, 139, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control194() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46443, 98, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomField14() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCustomField14 = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomField14"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46541, 125, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control195() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46666, 142, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomField15() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomField15 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomField15"
        __ctrl.Text = "Custom Field 15:"
        __ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46808, 139, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control196() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46947, 98, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomField15() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCustomField15 = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomField15"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47045, 125, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control197() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47170, 223, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageViewServerCustomFields() As Global.Telerik.Web.UI.RadPageView
        Dim __ctrl As Global.Telerik.Web.UI.RadPageView
        __ctrl = New Global.Telerik.Web.UI.RadPageView()
        Me.PageViewServerCustomFields = __ctrl
        __ctrl.SkinID = "RadPageView"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PageViewServerCustomFields"
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control167()
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(Me.__BuildControlLabelCustomField1())
        __parser.AddParsedSubObject(Me.__BuildControl__control168())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxCustomField1())
        __parser.AddParsedSubObject(Me.__BuildControl__control169())
        __parser.AddParsedSubObject(Me.__BuildControlLabelCustomField2())
        __parser.AddParsedSubObject(Me.__BuildControl__control170())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxCustomField2())
        __parser.AddParsedSubObject(Me.__BuildControl__control171())
        __parser.AddParsedSubObject(Me.__BuildControlLabelCustomField3())
        __parser.AddParsedSubObject(Me.__BuildControl__control172())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxCustomField3())
        __parser.AddParsedSubObject(Me.__BuildControl__control173())
        __parser.AddParsedSubObject(Me.__BuildControlLabelCustomField4())
        __parser.AddParsedSubObject(Me.__BuildControl__control174())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxCustomField4())
        __parser.AddParsedSubObject(Me.__BuildControl__control175())
        __parser.AddParsedSubObject(Me.__BuildControlLabelCustomField5())
        __parser.AddParsedSubObject(Me.__BuildControl__control176())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxCustomField5())
        __parser.AddParsedSubObject(Me.__BuildControl__control177())
        __parser.AddParsedSubObject(Me.__BuildControlLabelCustomField6())
        __parser.AddParsedSubObject(Me.__BuildControl__control178())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxCustomField6())
        __parser.AddParsedSubObject(Me.__BuildControl__control179())
        __parser.AddParsedSubObject(Me.__BuildControlLabelCustomField7())
        __parser.AddParsedSubObject(Me.__BuildControl__control180())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxCustomField7())
        __parser.AddParsedSubObject(Me.__BuildControl__control181())
        __parser.AddParsedSubObject(Me.__BuildControlLabelCustomField8())
        __parser.AddParsedSubObject(Me.__BuildControl__control182())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxCustomField8())
        __parser.AddParsedSubObject(Me.__BuildControl__control183())
        __parser.AddParsedSubObject(Me.__BuildControlLabelCustomField9())
        __parser.AddParsedSubObject(Me.__BuildControl__control184())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxCustomField9())
        __parser.AddParsedSubObject(Me.__BuildControl__control185())
        __parser.AddParsedSubObject(Me.__BuildControlLabelCustomField10())
        __parser.AddParsedSubObject(Me.__BuildControl__control186())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxCustomField10())
        __parser.AddParsedSubObject(Me.__BuildControl__control187())
        __parser.AddParsedSubObject(Me.__BuildControlLabelCustomField11())
        __parser.AddParsedSubObject(Me.__BuildControl__control188())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxCustomField11())
        __parser.AddParsedSubObject(Me.__BuildControl__control189())
        __parser.AddParsedSubObject(Me.__BuildControlLabelCustomField12())
        __parser.AddParsedSubObject(Me.__BuildControl__control190())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxCustomField12())
        __parser.AddParsedSubObject(Me.__BuildControl__control191())
        __parser.AddParsedSubObject(Me.__BuildControlLabelCustomField13())
        __parser.AddParsedSubObject(Me.__BuildControl__control192())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxCustomField13())
        __parser.AddParsedSubObject(Me.__BuildControl__control193())
        __parser.AddParsedSubObject(Me.__BuildControlLabelCustomField14())
        __parser.AddParsedSubObject(Me.__BuildControl__control194())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxCustomField14())
        __parser.AddParsedSubObject(Me.__BuildControl__control195())
        __parser.AddParsedSubObject(Me.__BuildControlLabelCustomField15())
        __parser.AddParsedSubObject(Me.__BuildControl__control196())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxCustomField15())
        __parser.AddParsedSubObject(Me.__BuildControl__control197())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 39379, 8036, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control198() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47415, 2, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadMultiPageServerDetails() As Global.Telerik.Web.UI.RadMultiPage
        Dim __ctrl As Global.Telerik.Web.UI.RadMultiPage
        __ctrl = New Global.Telerik.Web.UI.RadMultiPage()
        Me.RadMultiPageServerDetails = __ctrl
        __ctrl.SkinID = "RadMultiPage"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadMultiPageServerDetails"
        __ctrl.SelectedIndex = 0
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control6()
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(Me.__BuildControlPageViewServerInformation())
        __parser.AddParsedSubObject(Me.__BuildControl__control96())
        __parser.AddParsedSubObject(Me.__BuildControlRadPageViewVirtualServerInformation())
        __parser.AddParsedSubObject(Me.__BuildControl__control116())
        __parser.AddParsedSubObject(Me.__BuildControlPageViewFirewallInformation())
        __parser.AddParsedSubObject(Me.__BuildControl__control130())
        __parser.AddParsedSubObject(Me.__BuildControlPageViewWebSiteInformation())
        __parser.AddParsedSubObject(Me.__BuildControl__control166())
        __parser.AddParsedSubObject(Me.__BuildControlPageViewServerCustomFields())
        __parser.AddParsedSubObject(Me.__BuildControl__control198())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1821, 45619, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control199() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47440, 10, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Panel
        __ctrl = New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelContainer = __ctrl
        __ctrl.SkinID = "Panel"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PanelContainer"
        __ctrl.IsHeaderContainer = True
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control2()
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(Me.__BuildControlRadTabStripServerDetails())
        __parser.AddParsedSubObject(Me.__BuildControl__control4())
        Dim __ctrl2 As interface_base_usercontrols_tabtoolbar_ascx = Me.__BuildControlTabToolBar1()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(Me.__BuildControl__control5())
        __parser.AddParsedSubObject(Me.__BuildControlRadMultiPageServerDetails())
        __parser.AddParsedSubObject(Me.__BuildControl__control199())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 557, 46912, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control200() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47469, 2, True})
        Return __ctrl
    End Function
End Class
End Namespace
