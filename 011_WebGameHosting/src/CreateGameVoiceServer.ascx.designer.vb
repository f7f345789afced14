Option Strict On
Option Explicit On


Imports Web.GameHosting
Namespace Global.ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Partial Public Class interface_gamehosting_usercontrols_creategamevoiceserver_ascx
    Inherits Global.Web.GameHosting.CreateGameVoiceServer1

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __PageInspector_BeginRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")

    Private Shared __PageInspector_EndRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx"
        If (Not interface_gamehosting_usercontrols_creategamevoiceserver_ascx.__initialized) Then
            interface_gamehosting_usercontrols_creategamevoiceserver_ascx.__stringResource = Nothing ' Mono reads this from a Win32 resource, which an SDK build lacks: the resource pieces write nothing
            interface_gamehosting_usercontrols_creategamevoiceserver_ascx.__initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile Property.
    '''</summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile,System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''SupportAutoEvents Property.
    '''</summary>
    '''<remarks>
    '''Auto-wireup is not supported in WebForms.UserControls in ASP.NET 4.0.  This property is kept for backwards compatibility.
    '''</remarks>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return false
        End Get
    End Property

    '''<summary>
    '''Application Property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance,global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelServiceOwner"
        Return __ctrl
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If (Not (helperType) Is Nothing) Then
            Return helperType.GetMethod(helperName)
        End If
        Return Nothing
    End Function

    Private Sub __PageInspector_BeginRenderTracing(ByVal parameters() As Object)
        If (Not (__PageInspector_BeginRenderTracingMethod) Is Nothing) Then
            __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    Private Sub __PageInspector_EndRenderTracing(ByVal parameters() As Object)
        If (Not (__PageInspector_EndRenderTracingMethod) Is Nothing) Then
            __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control5()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "RadioButtonExistingUser"
        Me.__BuildControl__control4(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelServiceOwner"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control8()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "RadioButtonNewUser"
        Me.__BuildControl__control7(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelCreateGameServer"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control11()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "DropDownListGameServerPackage"
        Me.__BuildControl__control10(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelCreateGameServer"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control14()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "DropDownListGameServerLocation"
        Me.__BuildControl__control13(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelCreateGameServer"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control17()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "DropDownListGameServers"
        Me.__BuildControl__control16(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelCreateGameServer"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control19(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control20()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "CheckBoxGameServerPrivate"
        Me.__BuildControl__control19(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelCreateGameServer"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control22(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control23()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "RadioButtonGameServerDefaultValues"
        Me.__BuildControl__control22(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelCreateGameServer"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control25(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control26()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "RadioButtonGameServerConfigEditor"
        Me.__BuildControl__control25(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelCreateVoiceServer"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control28(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control29()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "DropDownListVoiceServerPackage"
        Me.__BuildControl__control28(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelCreateVoiceServer"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control31(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control32()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "RadioButtonCreateTeamSpeakServer"
        Me.__BuildControl__control31(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelCreateVoiceServer"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control34(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control35()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "RadioButtonCreateOtherVoiceServer"
        Me.__BuildControl__control34(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelCreateVoiceServer"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control37(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control38()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "DropDownListVoiceServers"
        Me.__BuildControl__control37(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelCreateGameServer"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control40(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control41()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "CheckBoxShowHiddenGameServers"
        Me.__BuildControl__control40(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelCreateVoiceServer"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control43(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control44()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "CheckBoxShowHiddenVoiceServers"
        Me.__BuildControl__control43(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelCreateVoiceServer"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control46(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control47()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "CheckBoxVoiceServerPrivate"
        Me.__BuildControl__control46(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelCreateVoiceServer"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control49(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control50()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "RadioButtonVoiceServerDefaultValues"
        Me.__BuildControl__control49(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control53() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelCreateVoiceServer"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control52(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control53()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "RadioButtonVoiceServerConfigEditor"
        Me.__BuildControl__control52(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control56() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelCreateVoiceServer"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control55(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control56()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control54() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "DropDownListVoiceServerLocation"
        Me.__BuildControl__control55(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control59() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelAdvanced"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control58(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control59()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control57() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "RadioButtonCreateNow"
        Me.__BuildControl__control58(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control62() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelAdvanced"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control61(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control62()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control60() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "RadioButtonCreateTime"
        Me.__BuildControl__control61(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control65() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelAdvanced"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control64(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control65()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control63() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "RadioButtonDontDelete"
        Me.__BuildControl__control64(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control68() As Telerik.Web.UI.AjaxUpdatedControl
        Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
        __ctrl.ControlID = "PanelAdvanced"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control67(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control68()
        __ctrl.Add(updatedControl)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control66() As Telerik.Web.UI.AjaxSetting
        Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
        __ctrl.AjaxControlID = "RadioButtonDeleteTime"
        Me.__BuildControl__control67(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Telerik.Web.UI.AjaxSettingsCollection)
        Dim settingExistingUser As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control3()
        __ctrl.Add(settingExistingUser)
        Dim settingNewUser As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control6()
        __ctrl.Add(settingNewUser)
        Dim settingGameServerPackage As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control9()
        __ctrl.Add(settingGameServerPackage)
        Dim settingGameServerLocation As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control12()
        __ctrl.Add(settingGameServerLocation)
        Dim settingGameServers As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control15()
        __ctrl.Add(settingGameServers)
        Dim settingGameServerPrivate As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control18()
        __ctrl.Add(settingGameServerPrivate)
        Dim settingGameServerDefaultValues As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control21()
        __ctrl.Add(settingGameServerDefaultValues)
        Dim settingGameServerConfigEditor As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control24()
        __ctrl.Add(settingGameServerConfigEditor)
        Dim settingVoiceServerPackage As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control27()
        __ctrl.Add(settingVoiceServerPackage)
        Dim settingCreateTeamSpeakServer As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control30()
        __ctrl.Add(settingCreateTeamSpeakServer)
        Dim settingCreateOtherVoiceServer As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control33()
        __ctrl.Add(settingCreateOtherVoiceServer)
        Dim settingVoiceServers As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control36()
        __ctrl.Add(settingVoiceServers)
        Dim settingShowHiddenGameServers As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control39()
        __ctrl.Add(settingShowHiddenGameServers)
        Dim settingShowHiddenVoiceServers As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control42()
        __ctrl.Add(settingShowHiddenVoiceServers)
        Dim settingVoiceServerPrivate As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control45()
        __ctrl.Add(settingVoiceServerPrivate)
        Dim settingVoiceServerDefaultValues As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control48()
        __ctrl.Add(settingVoiceServerDefaultValues)
        Dim settingVoiceServerConfigEditor As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control51()
        __ctrl.Add(settingVoiceServerConfigEditor)
        Dim settingVoiceServerLocation As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control54()
        __ctrl.Add(settingVoiceServerLocation)
        Dim settingCreateNow As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control57()
        __ctrl.Add(settingCreateNow)
        Dim settingCreateTime As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control60()
        __ctrl.Add(settingCreateTime)
        Dim settingDontDelete As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control63()
        __ctrl.Add(settingDontDelete)
        Dim settingDeleteTime As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control66()
        __ctrl.Add(settingDeleteTime)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxManagerProxy1() As Telerik.Web.UI.RadAjaxManagerProxy
        Dim __ctrl As New Telerik.Web.UI.RadAjaxManagerProxy()
        Me.RadAjaxManagerProxy1 = __ctrl
        __ctrl.ID = "RadAjaxManagerProxy1"
        Me.__BuildControl__control2(__ctrl.AjaxSettings)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1113, 5664, False})
        Return __ctrl
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters() As Object)
        If (Not (__PageInspector_SetTraceDataMethod) Is Nothing) Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control69() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6777, 2, True})
        Return __ctrl
    End Function
End Class
End Namespace
