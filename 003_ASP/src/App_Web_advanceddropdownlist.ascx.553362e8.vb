' Builds the child controls of a user control that derives from Web.Base.AdvancedDropDownList: a
' skinned drop-down list, a line break, a hidden "Validator" div holding a disabled required-field
' validator, and a final line break. FrameworkInitialize calls __BuildControlTree, which runs each
' builder in turn and adds the results in that order, so the order of the calls is the order the
' children render in. Each builder also hands its new control to an optional tracing hook, which
' is looked up once by reflection and does nothing when that lookup fails. A separate factory
' class creates new instances through a shared method.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Web
Imports System.Web.Caching
Imports System.Web.Profile
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebParts

Imports ASP


Namespace ASP
    
    '''<summary>
    '''interface_base_usercontrols_objectselection_advanceddropdownlist_ascx class.
    '''</summary>
    '''<remarks>
    '''Auto-generated class.
    '''</remarks>
    <System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()>  _
    Public Class interface_base_usercontrols_objectselection_advanceddropdownlist_ascx
        Inherits Global.Web.Base.AdvancedDropDownList
        
        ''' <summary>
        ''' Set by the first constructor call; the shown code does nothing else with it.
        ''' </summary>
        Private Shared __initialized As Boolean
        
        ''' <summary>
        ''' Resolved once, when the type is first used. It stays Nothing if the helper type cannot
        ''' be loaded, and then every trace call is skipped.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' ASP.NET resolves relative URLs inside the control against this app-relative markup
            ' path.
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/ObjectSelection/AdvancedDropDownList.ascx"
            ' Only the first instance in the app domain enters this block, and the block only sets
            ' the flag.
            If (Not interface_base_usercontrols_objectselection_advanceddropdownlist_ascx.__initialized) Then
                interface_base_usercontrols_objectselection_advanceddropdownlist_ascx.__initialized = true
            End If
        End Sub
        
        '''<summary>
        '''Profile property.
        '''</summary>
        '''<remarks>
        '''Auto-generated property.
        '''</remarks>
        Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                ' CType throws InvalidCastException if the context profile is not a
                ' DefaultProfile. A Nothing profile passes through as Nothing.
                Return CType(Me.Context.Profile,Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property
        
        '''<summary>
        '''SupportAutoEvents property.
        '''</summary>
        '''<remarks>
        '''Auto-generated property.
        '''</remarks>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                ' False turns off automatic wiring of handlers such as Page_Load by name. Handlers
                ' have to be attached explicitly or supplied as overrides.
                Return false
            End Get
        End Property
        
        '''<summary>
        '''ApplicationInstance property.
        '''</summary>
        '''<remarks>
        '''Auto-generated property.
        '''</remarks>
        Protected ReadOnly Property ApplicationInstance() As Global_asax
            Get
                ' Fails with InvalidCastException unless the running application object is a
                ' Global_asax.
                Return CType(Me.Context.ApplicationInstance,Global_asax)
            End Get
        End Property
        
        ''' <summary>
        ''' Sets up the collapse animation in place: OutQuint easing over 200 ms.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub __BuildControl__control2(ByVal __ctrl As Telerik.Web.UI.AnimationSettings)
            __ctrl.Type = Telerik.Web.UI.AnimationType.OutQuint
            __ctrl.Duration = 200
        End Sub
        
        ''' <summary>
        ''' Sets only the expand easing, so its duration keeps the library default.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub __BuildControl__control3(ByVal __ctrl As Telerik.Web.UI.AnimationSettings)
            __ctrl.Type = Telerik.Web.UI.AnimationType.OutQuart
        End Sub
        
        ''' <summary>
        ''' Stores the new control in the AdvancedDropDownList1 field before setting it up, so code
        ''' reading the field sees this same instance.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlAdvancedDropDownList1() As Global.SolneZa.SDK.Web.UI.AdvancedDropDownList
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.AdvancedDropDownList
            Me.AdvancedDropDownList1 = New Global.SolneZa.SDK.Web.UI.AdvancedDropDownList
            __ctrl = Me.AdvancedDropDownList1
            ' SkinID has to be set before ApplyStyleSheetSkin, because the theme picks the skin by
            ' that ID. Properties set after the call override the skin's values.
            __ctrl.SkinID = "AdvancedDropDownList"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            ' The validator's ControlToValidate refers to this ID, so the two strings must stay
            ' identical.
            __ctrl.ID = "AdvancedDropDownList1"
            __ctrl.Height = New System.Web.UI.WebControls.Unit(250.0R, System.Web.UI.WebControls.UnitType.Pixel)
            __ctrl.MarkFirstMatch = true
            ' The wait limit for item requests, in milliseconds (1000 ms).
            __ctrl.ItemRequestTimeout = 1000
            ' Both animation objects already exist on the list and are changed in place rather
            ' than replaced.
            Me.__BuildControl__control2(__ctrl.CollapseAnimation)
            Me.__BuildControl__control3(__ctrl.ExpandAnimation)
            ' Passes the control to the tracing hook. Nothing happens if the hook was not found.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 137, 329, false})
            Return __ctrl
        End Function
        
        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
            ' throwOnError is False, so a missing assembly gives Nothing here instead of raising
            ' an exception.
            Dim helpersType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", false, false)
            If (Not (helpersType) Is Nothing) Then
                ' GetMethod returns Nothing when no public method has that name, which also leaves
                ' tracing off.
                Return helpersType.GetMethod(helperName)
            End If
            Return Nothing
        End Function
        
        Private Sub __PageInspector_SetTraceData(ByVal parameters() As Object)
            If (Not (__PageInspector_SetTraceDataMethod) Is Nothing) Then
                ' The target is Nothing because the helper is a shared method. The array is used
                ' as its argument list.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control4() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            ' Keeps the line break between the drop-down list and the validator div in the
            ' rendered output.
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 466, 2, true})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlRequiredFieldValidator1() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
            ' Assigns the field before setting up the control, in the same way as the drop-down
            ' builder.
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
            Me.RequiredFieldValidator1 = New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
            __ctrl = Me.RequiredFieldValidator1
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RequiredFieldValidator1"
            __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
            ' Starts out disabled, without client script and invisible, so it does not validate
            ' until something turns it on.
            __ctrl.Enabled = false
            __ctrl.EnableClientScript = false
            __ctrl.Visible = false
            __ctrl.ValidationGroup = "123456"
            __ctrl.ErrorMessage = ""
            __ctrl.SetFocusOnError = true
            ' Resolved by ID among the controls that share the same naming container as this
            ' validator.
            __ctrl.ControlToValidate = "AdvancedDropDownList1"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 547, 264, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlValidationContainer() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl
            ' Creates a plain div that wraps the validator.
            Me.ValidationContainer = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
            __ctrl = Me.ValidationContainer
            ' IAttributeAccessor writes the class attribute straight into the div's rendered
            ' attributes.
            CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Validator")
            __ctrl.ID = "ValidationContainer"
            ' A hidden parent hides its children too, so the validator stays unrendered even if it
            ' is made visible later.
            __ctrl.Visible = false
            Dim __ctrl1 As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator1
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl,Global.System.Web.UI.IParserAccessor)
            ' Makes the validator a child of the div rather than of the user control.
            __parser.AddParsedSubObject(__ctrl1)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 468, 349, false})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control5() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 817, 2, true})
            Return __ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_objectselection_advanceddropdownlist_ascx)
            Dim __ctrl1 As Global.SolneZa.SDK.Web.UI.AdvancedDropDownList = Me.__BuildControlAdvancedDropDownList1
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl,Global.System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control4
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControlValidationContainer
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control5
            __parser.AddParsedSubObject(__ctrl4)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace

Namespace __ASP
   
    ''' <summary>
    ''' The private constructor stops this class from being instantiated. Only the shared Create
    ''' method is used.
    ''' </summary>
    Friend Class FastObjectFactory_app_web_advanceddropdownlist_ascx_553362e8
        
        Private Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Returns a new control typed as Object, so callers cast it to the control type.
        ''' </summary>
        Public Shared Function Create_ASP_interface_base_usercontrols_objectselection_advanceddropdownlist_ascx() As Object
            Dim o As Object
            o = New ASP.interface_base_usercontrols_objectselection_advanceddropdownlist_ascx
            Return o
        End Function
        
    End Class
End Namespace
