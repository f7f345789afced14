Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized string similar to *.
        '''</summary>
        Friend ReadOnly Property Column_Rows() As String
            Get
                Return ResourceManager.GetString("Column_Rows", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to ComponentId.
        '''</summary>
        Friend ReadOnly Property ComponentId_Field() As String
            Get
                Return ResourceManager.GetString("ComponentId_Field", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to en-US.
        '''</summary>
        Friend ReadOnly Property DefaultLang() As String
            Get
                Return ResourceManager.GetString("DefaultLang", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to DynamicTabsTabStrip.
        '''</summary>
        Friend ReadOnly Property DynamicTabsTabStrip() As String
            Get
                Return ResourceManager.GetString("DynamicTabsTabStrip", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to DynamicTabState.
        '''</summary>
        Friend ReadOnly Property DynamicTabState() As String
            Get
                Return ResourceManager.GetString("DynamicTabState", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to DynamicTabsType.
        '''</summary>
        Friend ReadOnly Property DynamicTabsType() As String
            Get
                Return ResourceManager.GetString("DynamicTabsType", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to DynamicTabsTabStrip.
        '''</summary>
        Friend ReadOnly Property Exception_DynamicTabsTabStrip_Null() As String
            Get
                Return ResourceManager.GetString("Exception_DynamicTabsTabStrip_Null", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to DynamicTabsType.
        '''</summary>
        Friend ReadOnly Property Exception_DynamicTabsType_Null() As String
            Get
                Return ResourceManager.GetString("Exception_DynamicTabsType_Null", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to key.
        '''</summary>
        Friend ReadOnly Property Exception_GetLocalResourceMessage_Key_Null() As String
            Get
                Return ResourceManager.GetString("Exception_GetLocalResourceMessage_Key_Null", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to key.
        '''</summary>
        Friend ReadOnly Property Exception_GetVariable_Key_Null() As String
            Get
                Return ResourceManager.GetString("Exception_GetVariable_Key_Null", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to controlType.
        '''</summary>
        Friend ReadOnly Property Exception_LoadDynamicControls_Type_Null() As String
            Get
                Return ResourceManager.GetString("Exception_LoadDynamicControls_Type_Null", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Resources can only be written under the en-US culture, not {0}..
        '''</summary>
        Friend ReadOnly Property Exception_NotEnUS() As String
            Get
                Return ResourceManager.GetString("Exception_NotEnUS", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to key.
        '''</summary>
        Friend ReadOnly Property Exception_RemoveVariable_Key_Null() As String
            Get
                Return ResourceManager.GetString("Exception_RemoveVariable_Key_Null", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to key.
        '''</summary>
        Friend ReadOnly Property Exception_SetVariable_Key_Null() As String
            Get
                Return ResourceManager.GetString("Exception_SetVariable_Key_Null", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to .bak.
        '''</summary>
        Friend ReadOnly Property Extension_BAK() As String
            Get
                Return ResourceManager.GetString("Extension_BAK", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to .resx.
        '''</summary>
        Friend ReadOnly Property Extension_ResX() As String
            Get
                Return ResourceManager.GetString("Extension_ResX", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to __EVENTARGUMENT.
        '''</summary>
        Friend ReadOnly Property Form_EventArg() As String
            Get
                Return ResourceManager.GetString("Form_EventArg", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to __EVENTTARGET.
        '''</summary>
        Friend ReadOnly Property Form_EventTarget() As String
            Get
                Return ResourceManager.GetString("Form_EventTarget", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Form_TabstripTabEnd() As String
            Get
                Return ResourceManager.GetString("Form_TabstripTabEnd", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Form_TabstripTabIndicator() As String
            Get
                Return ResourceManager.GetString("Form_TabstripTabIndicator", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Header.
        '''</summary>
        Friend ReadOnly Property Item_Header() As String
            Get
                Return ResourceManager.GetString("Item_Header", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to HeaderText.
        '''</summary>
        Friend ReadOnly Property Item_HeaderText() As String
            Get
                Return ResourceManager.GetString("Item_HeaderText", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to ..
        '''</summary>
        Friend ReadOnly Property Item_Terminator() As String
            Get
                Return ResourceManager.GetString("Item_Terminator", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Text.
        '''</summary>
        Friend ReadOnly Property Item_Text() As String
            Get
                Return ResourceManager.GetString("Item_Text", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to App_LocalResources.
        '''</summary>
        Friend ReadOnly Property Lang_Folder() As String
            Get
                Return ResourceManager.GetString("Lang_Folder", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property LocalResourceNotFound_Prefix() As String
            Get
                Return ResourceManager.GetString("LocalResourceNotFound_Prefix", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property LocalResourceNotFound_Suffix() As String
            Get
                Return ResourceManager.GetString("LocalResourceNotFound_Suffix", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to ModuleId.
        '''</summary>
        Friend ReadOnly Property ModuleId_Field() As String
            Get
                Return ResourceManager.GetString("ModuleId_Field", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to SolneZa.
        '''</summary>
        Friend ReadOnly Property Namespace_SolneZa() As String
            Get
                Return ResourceManager.GetString("Namespace_SolneZa", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to _PageView.
        '''</summary>
        Friend ReadOnly Property PageView_Postfix() As String
            Get
                Return ResourceManager.GetString("PageView_Postfix", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Enabled.
        '''</summary>
        Friend ReadOnly Property Property_Enabled() As String
            Get
                Return ResourceManager.GetString("Property_Enabled", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to EnableViewState.
        '''</summary>
        Friend ReadOnly Property Property_EnableViewState() As String
            Get
                Return ResourceManager.GetString("Property_EnableViewState", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Visible.
        '''</summary>
        Friend ReadOnly Property Property_Visible() As String
            Get
                Return ResourceManager.GetString("Property_Visible", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to tblServerEnabledComponentSettings.
        '''</summary>
        Friend ReadOnly Property Table_ServerEnabledComponentSettings() As String
            Get
                Return ResourceManager.GetString("Table_ServerEnabledComponentSettings", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to RadPageView.
        '''</summary>
        Friend ReadOnly Property TelerikSkinName() As String
            Get
                Return ResourceManager.GetString("TelerikSkinName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to _.
        '''</summary>
        Friend ReadOnly Property UserControlId_Terminator() As String
            Get
                Return ResourceManager.GetString("UserControlId_Terminator", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
