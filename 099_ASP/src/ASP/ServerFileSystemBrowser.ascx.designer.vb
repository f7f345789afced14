Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.Profile

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_usercontrols_objectselection_serverfilesystembrowser_ascx
        Inherits Global.Web.Base.ServerFileSystemBrowser

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/ObjectSelection/ServerFileSystemBrowser.ascx"
            If Not __initialized Then
                __stringResource = Nothing ' Mono reads this from a Win32 resource, which an SDK build lacks: the resource pieces write nothing
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As DefaultProfile
            Get
                Return CType(Me.Context.Profile, DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadScriptBlock1() As Global.Telerik.Web.UI.RadScriptBlock
            Dim ctrl As New Global.Telerik.Web.UI.RadScriptBlock()
            RadScriptBlock1 = ctrl
            ctrl.ID = "RadScriptBlock1"
            ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderRadScriptBlock1))
            Return ctrl
        End Function

        Private Sub __RenderRadScriptBlock1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            __w.Write(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "    function BeforeClientDoubleClickHandler(node) {" & vbCrLf & "        $get('")
            __w.Write(TabToolBar1.ButtonSave.ClientID)
            __w.Write("').click();" & vbCrLf & "        return false;" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    function BeforeClientClickHandler(node) {" & vbCrLf & "        if (node.Parent)" & vbCrLf & "            $get('")
            __w.Write(HiddenFieldSelectedValue.ClientID)
            __w.Write("').value = node.Value;" & vbCrLf & "        else" & vbCrLf & "            $get('")
            __w.Write(HiddenFieldSelectedValue.ClientID)
            Me.WriteUTF8ResourceString(__w, 0, 376, True)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf)
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxManager1() As Global.Telerik.Web.UI.RadAjaxManagerProxy
            Dim ctrl As New Global.Telerik.Web.UI.RadAjaxManagerProxy()
            RadAjaxManager1 = ctrl
            ctrl.ID = "RadAjaxManager1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf)
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHiddenFieldSelectedValue() As Global.SolneZa.SDK.Web.UI.HiddenField
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.HiddenField()
            HiddenFieldSelectedValue = ctrl
            ctrl.ID = "HiddenFieldSelectedValue"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
            Dim ctrl As New interface_base_usercontrols_tabtoolbar_ascx()
            TabToolBar1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "TabToolBar1"
            CType(ctrl, IAttributeAccessor).SetAttribute("MessageOnNewRow", "true")
            ctrl.DisableBottomBorder = False
            ctrl.DisableLeftBorder = True
            ctrl.DisableRightBorder = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxShowHidden() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxShowHidden = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxShowHidden"
            ctrl.AutoPostBack = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlt() As Global.Telerik.Web.UI.RadTreeView
            Dim ctrl As New Global.Telerik.Web.UI.RadTreeView()
            t = ctrl
            ctrl.SkinID = "RadTreeView"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "t"
            CType(ctrl, IAttributeAccessor).SetAttribute("BeforeClientDoubleClick", "BeforeClientDoubleClickHandler")
            CType(ctrl, IAttributeAccessor).SetAttribute("BeforeClientClick", "BeforeClientClickHandler")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
            PanelContainer = ctrl
            ctrl.SkinID = "Panel"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PanelContainer"
            ctrl.IsHeaderContainer = True
            Dim selectedValueField As Global.SolneZa.SDK.Web.UI.HiddenField = __BuildControlHiddenFieldSelectedValue()
            Dim toolBar As interface_base_usercontrols_tabtoolbar_ascx
            Dim showHiddenBox As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim treeView As Global.Telerik.Web.UI.RadTreeView
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(selectedValueField)
            toolBar = __BuildControlTabToolBar1()
            parser.AddParsedSubObject(toolBar)
            showHiddenBox = __BuildControlCheckBoxShowHidden()
            parser.AddParsedSubObject(showHiddenBox)
            treeView = __BuildControlt()
            parser.AddParsedSubObject(treeView)
            ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderPanelContainer))
            Return ctrl
        End Function

        Private Sub __RenderPanelContainer(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            __w.Write(vbCrLf & "<div style=""padding-bottom:5px;"">" & vbCrLf & "    ")
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "    ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf)
            If Not DisableHiddenFiles() Then
                parameterContainer.Controls(2).RenderControl(__w)
                __w.Write(vbCrLf)
            End If
            __w.Write(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf & "    ")
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write(vbCrLf & "</div>" & vbCrLf)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf)
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_objectselection_serverfilesystembrowser_ascx)
            Dim scriptBlock As Global.Telerik.Web.UI.RadScriptBlock = __BuildControlRadScriptBlock1()
            Dim literal1 As LiteralControl
            Dim ajaxProxy As Global.Telerik.Web.UI.RadAjaxManagerProxy
            Dim literal2 As LiteralControl
            Dim panel As Global.SolneZa.SDK.Web.UI.Panel
            Dim literal3 As LiteralControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(scriptBlock)
            literal1 = __BuildControl__control2()
            parser.AddParsedSubObject(literal1)
            ajaxProxy = __BuildControlRadAjaxManager1()
            parser.AddParsedSubObject(ajaxProxy)
            literal2 = __BuildControl__control3()
            parser.AddParsedSubObject(literal2)
            panel = __BuildControlPanelContainer()
            parser.AddParsedSubObject(panel)
            literal3 = __BuildControl__control4()
            parser.AddParsedSubObject(literal3)
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
        End Sub

    End Class

End Namespace
