Option Strict On
Option Explicit On


Imports Web.GameHosting
Namespace Global.ASP

    <Global.System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Partial Public Class interface_gamehosting_usercontrols_serviceinformation_ascx
        Inherits Global.Web.GameHosting.ServiceInformation

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __PageInspector_SetTraceDataMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        Private Shared __PageInspector_BeginRenderTracingMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")

        Private Shared __PageInspector_EndRenderTracingMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ServiceInformation.ascx"
            If Not __initialized Then
                __stringResource = Nothing ' Mono reads this from a Win32 resource, which an SDK build lacks: the resource pieces write nothing
                __initialized = True
            End If
        End Sub

        '''<summary>
        '''Profile property.
        '''</summary>
        Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile,Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        '''<summary>
        '''SupportAutoEvents property.
        '''</summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        '''<summary>
        '''ApplicationInstance property.
        '''</summary>
        Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
            Get
                Return CType(Me.Context.ApplicationInstance,Global.ASP.global_asax)
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "    <div class=""BottomBorder"">" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 667, 42, True})
            Return __ctrl
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As Global.System.Reflection.MethodInfo
            Dim helperType As Global.System.Type = Global.System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        Private Sub __PageInspector_BeginRenderTracing(ByVal parameters As Object())
            If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
                __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        Private Sub __PageInspector_EndRenderTracing(ByVal parameters As Object())
            If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
                __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTabServiceInfo() As Global.Telerik.Web.UI.RadTab
            Dim __ctrl As Global.Telerik.Web.UI.RadTab = New Global.Telerik.Web.UI.RadTab()
            Me.TabServiceInfo = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabServiceInfo")
            __ctrl.Text = "Service Information"
            __ctrl.PageViewID = "PageViewServiceInfo"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 888, 146, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTabServiceScheduledTasks() As Global.Telerik.Web.UI.RadTab
            Dim __ctrl As Global.Telerik.Web.UI.RadTab = New Global.Telerik.Web.UI.RadTab()
            Me.TabServiceScheduledTasks = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabServiceScheduledTasks")
            __ctrl.Text = "Scheduled Tasks"
            __ctrl.PageViewID = "PageViewScheduledTasks"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1052, 155, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTabServiceActions() As Global.Telerik.Web.UI.RadTab
            Dim __ctrl As Global.Telerik.Web.UI.RadTab = New Global.Telerik.Web.UI.RadTab()
            Me.TabServiceActions = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabServiceActions")
            __ctrl.Text = "Actions"
            __ctrl.PageViewID = "PageViewServiceActions"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1225, 140, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control3(ByVal __ctrl As Global.Telerik.Web.UI.RadTabCollection)
            Dim __tab1 As Global.Telerik.Web.UI.RadTab = Me.__BuildControlTabServiceInfo()
            __ctrl.Add(__tab1)
            Dim __tab2 As Global.Telerik.Web.UI.RadTab = Me.__BuildControlTabServiceScheduledTasks()
            __ctrl.Add(__tab2)
            Dim __tab3 As Global.Telerik.Web.UI.RadTab = Me.__BuildControlTabServiceActions()
            __ctrl.Add(__tab3)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadTabStripServiceHome() As Global.Telerik.Web.UI.RadTabStrip
            Dim __ctrl As Global.Telerik.Web.UI.RadTabStrip = New Global.Telerik.Web.UI.RadTabStrip()
            Me.RadTabStripServiceHome = __ctrl
            __ctrl.SkinID = "RadTabStrip"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadTabStripServiceHome"
            __ctrl.SelectedIndex = 0
            __ctrl.MultiPageID = "RadMultiPageServiceHome"
            Me.__BuildControl__control3(__ctrl.Tabs)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 709, 709, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1418, 18, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1542, 10, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control6() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1613, 14, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control7() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & _
                "                <div style=""float: left;"" class=""ObjectInformationContainer"">" & vbCrLf & _
                "                    <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & _
                "                        <tr>" & vbCrLf & _
                "                            <td class=""SolneZa_VerticalSpacer"" colspan=""1"" id=""Spacer1"">" & vbCrLf & _
                "                            </td>" & vbCrLf & _
                "                        </tr>" & vbCrLf & _
                "                        <tr>" & vbCrLf & _
                "                            <td class=""FieldName"">" & vbCrLf & _
                "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1697, 467, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelDisplayName() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelDisplayName = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelDisplayName"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Name:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2164, 163, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control8() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & _
                "                            </td>" & vbCrLf & _
                "                            <td class=""FieldValue"">" & vbCrLf & _
                "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2327, 122, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control9() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2504, 38, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxLabelDisplayName() As Global.SolneZa.SDK.Web.UI.TextBoxLabel
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBoxLabel = New Global.SolneZa.SDK.Web.UI.TextBoxLabel()
            Me.TextBoxLabelDisplayName = __ctrl
            __ctrl.LabelSkinID = "Label"
            __ctrl.TextBoxSkinID = "TextBox"
            __ctrl.ID = "TextBoxLabelDisplayName"
            __ctrl.MaxLength = 100
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2542, 234, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control10() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2776, 38, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLinkButtonChangeDisplayName() As Global.SolneZa.SDK.Web.UI.LinkButton
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
            Me.LinkButtonChangeDisplayName = __ctrl
            __ctrl.SkinID = "LinkButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LinkButtonChangeDisplayName"
            __ctrl.Text = "[ Change ]"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2814, 174, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control11() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2988, 38, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLinkButtonApplyDisplayName() As Global.SolneZa.SDK.Web.UI.LinkButton
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
            Me.LinkButtonApplyDisplayName = __ctrl
            __ctrl.SkinID = "LinkButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LinkButtonApplyDisplayName"
            __ctrl.Text = "[ Apply ]"
            __ctrl.Visible = False
            __ctrl.ValidationGroup = "DisplayName"
            __ctrl.DisableOnSubmit = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3026, 242, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control12() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3268, 38, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLinkButtonCancelDisplayName() As Global.SolneZa.SDK.Web.UI.LinkButton
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
            Me.LinkButtonCancelDisplayName = __ctrl
            __ctrl.SkinID = "LinkButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LinkButtonCancelDisplayName"
            __ctrl.Text = "[ Cancel ]"
            __ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3306, 190, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control13() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & _
                "                                    <div class=""Validator"">" & vbCrLf & _
                "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3496, 103, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRequiredFieldValidatorDisplayName() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator = New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
            Me.RequiredFieldValidatorDisplayName = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RequiredFieldValidatorDisplayName"
            __ctrl.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
            __ctrl.ControlToValidate = "TextBoxLabelDisplayName"
            __ctrl.ValidationGroup = "DisplayName"
            __ctrl.SetFocusOnError = True
            __ctrl.ErrorMessage = "The name is required."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3599, 333, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control14() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("</div>" & vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3932, 40, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlPanelDisplayName() As Global.SolneZa.SDK.Web.UI.Panel
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Panel = New Global.SolneZa.SDK.Web.UI.Panel()
            Me.PanelDisplayName = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "PanelDisplayName"
            Dim __ctrl1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control9()
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.TextBoxLabel = Me.__BuildControlTextBoxLabelDisplayName()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control10()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As Global.SolneZa.SDK.Web.UI.LinkButton = Me.__BuildControlLinkButtonChangeDisplayName()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control11()
            __parser.AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As Global.SolneZa.SDK.Web.UI.LinkButton = Me.__BuildControlLinkButtonApplyDisplayName()
            __parser.AddParsedSubObject(__ctrl6)
            Dim __ctrl7 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control12()
            __parser.AddParsedSubObject(__ctrl7)
            Dim __ctrl8 As Global.SolneZa.SDK.Web.UI.LinkButton = Me.__BuildControlLinkButtonCancelDisplayName()
            __parser.AddParsedSubObject(__ctrl8)
            Dim __ctrl9 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control13()
            __parser.AddParsedSubObject(__ctrl9)
            Dim __ctrl10 As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidatorDisplayName()
            __parser.AddParsedSubObject(__ctrl10)
            Dim __ctrl11 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control14()
            __parser.AddParsedSubObject(__ctrl11)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2449, 1542, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control15() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & _
                "                            </td>" & vbCrLf & _
                "                        </tr>" & vbCrLf & _
                "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3991, 92, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control16() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & _
                "                            <tr>" & vbCrLf & _
                "                                <td class=""FieldName"">" & vbCrLf & _
                "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4394, 128, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelOwnerId() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelOwnerId = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelOwnerId"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Owner:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4522, 164, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control17() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & _
                "                                </td>" & vbCrLf & _
                "                                <td class=""FieldValue"">" & vbCrLf & _
                "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4686, 134, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelOwnerIdDisplay() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelOwnerIdDisplay = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelOwnerIdDisplay"
            __ctrl.EnableViewState = False
            __ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4820, 173, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlHyperLinkOwnerIdDisplay() As Global.SolneZa.SDK.Web.UI.HyperLink
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.HyperLink = New Global.SolneZa.SDK.Web.UI.HyperLink()
            Me.HyperLinkOwnerIdDisplay = __ctrl
            __ctrl.SkinID = "HyperLink"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "HyperLinkOwnerIdDisplay"
            __ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4993, 177, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control18() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & _
                "                                </td>" & vbCrLf & _
                "                            </tr>" & vbCrLf & _
                "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5170, 100, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlPlaceHolderOwnerInfo() As Global.SolneZa.SDK.Web.UI.PlaceHolder
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.PlaceHolder = New Global.SolneZa.SDK.Web.UI.PlaceHolder()
            Me.PlaceHolderOwnerInfo = __ctrl
            __ctrl.ID = "PlaceHolderOwnerInfo"
            __ctrl.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,-1,8})({07405876-e8c2-4b24-a774-4ef57f596384,2,16})({07405876-e8c2-4b24-a774-4ef57f596384,13,0})({07405876-e8c2-4b24-a774-4ef57f596384,13,4}{07405876-e8c2-4b24-a774-4ef57f596384,2,32})"
            Dim __ctrl1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control16()
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelOwnerId()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control17()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelOwnerIdDisplay()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As Global.SolneZa.SDK.Web.UI.HyperLink = Me.__BuildControlHyperLinkOwnerIdDisplay()
            __parser.AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control18()
            __parser.AddParsedSubObject(__ctrl6)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4083, 1212, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control19() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5295, 26, True})
            Return __ctrl
        End Function
    End Class
End Namespace
