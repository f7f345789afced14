Option Strict On
Option Explicit On


Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_grid_gridcolumns_servicestatus_ascx
    Inherits Global.Web.Base.ServiceStatus

    Private Shared __initialized As Boolean

    Private Shared __PageInspector_SetTraceDataMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/Grid/GridColumns/ServiceStatus.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelStatus() As Global.SolneZa.SDK.Web.UI.Label
        Dim labelControl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelStatus = labelControl
        labelControl.ApplyStyleSheetSkin(Me.Page)
        labelControl.ID = "LabelStatus"
        labelControl.EnumAssembly = "SolneZa.SDK"
        labelControl.EnumType = "SolneZa.SDK.Resources.Objects.ServiceStatus"
        Me.__PageInspector_SetTraceData(New Object() {labelControl, Nothing, 123, 151, False})
        Return labelControl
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

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 274, 2, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHiddenFieldServiceId() As Global.SolneZa.SDK.Web.UI.HiddenField
        Dim hiddenField As Global.SolneZa.SDK.Web.UI.HiddenField = New Global.SolneZa.SDK.Web.UI.HiddenField()
        HiddenFieldServiceId = hiddenField
        hiddenField.ID = "HiddenFieldServiceId"
        AddHandler hiddenField.DataBinding, AddressOf Me.__DataBindingHiddenFieldServiceId
        Me.__PageInspector_SetTraceData(New Object() {hiddenField, Nothing, 276, 100, False})
        Return hiddenField
    End Function

    Public Sub __DataBindingHiddenFieldServiceId(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim bindingContainer As Global.System.Web.UI.Control
        Dim target As Global.SolneZa.SDK.Web.UI.HiddenField = CType(sender, Global.SolneZa.SDK.Web.UI.HiddenField)
        bindingContainer = target.BindingContainer
        target.Value = Global.System.Convert.ToString(Me.Eval("ServiceId"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 376, 2, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHiddenFieldServiceStatus() As Global.SolneZa.SDK.Web.UI.HiddenField
        Dim hiddenField As Global.SolneZa.SDK.Web.UI.HiddenField = New Global.SolneZa.SDK.Web.UI.HiddenField()
        HiddenFieldServiceStatus = hiddenField
        hiddenField.ID = "HiddenFieldServiceStatus"
        Me.__PageInspector_SetTraceData(New Object() {hiddenField, Nothing, 378, 71, False})
        Return hiddenField
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_grid_gridcolumns_servicestatus_ascx)
        Dim labelControl As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelStatus()
        Dim firstLiteral As Global.System.Web.UI.LiteralControl
        Dim serviceIdField As Global.SolneZa.SDK.Web.UI.HiddenField
        Dim secondLiteral As Global.System.Web.UI.LiteralControl
        Dim serviceStatusField As Global.SolneZa.SDK.Web.UI.HiddenField
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(labelControl)
        firstLiteral = Me.__BuildControl__control2()
        parser.AddParsedSubObject(firstLiteral)
        serviceIdField = Me.__BuildControlHiddenFieldServiceId()
        parser.AddParsedSubObject(serviceIdField)
        secondLiteral = Me.__BuildControl__control3()
        parser.AddParsedSubObject(secondLiteral)
        serviceStatusField = Me.__BuildControlHiddenFieldServiceStatus()
        parser.AddParsedSubObject(serviceStatusField)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
