Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("SolneZa.SDK.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property ArgumentSecurityConfig() As String
            Get
                Return ResourceManager.GetString("ArgumentSecurityConfig", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CannotLoginEmptyPass() As String
            Get
                Return ResourceManager.GetString("CannotLoginEmptyPass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CannotLoginEmptyUser() As String
            Get
                Return ResourceManager.GetString("CannotLoginEmptyUser", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property From() As String
            Get
                Return ResourceManager.GetString("From", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HttpCurrentUserItem() As String
            Get
                Return ResourceManager.GetString("HttpCurrentUserItem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LastLoginIp() As String
            Get
                Return ResourceManager.GetString("LastLoginIp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LastLoginUtc() As String
            Get
                Return ResourceManager.GetString("LastLoginUtc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LoginSaveFailed() As String
            Get
                Return ResourceManager.GetString("LoginSaveFailed", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OnlySupportWeb() As String
            Get
                Return ResourceManager.GetString("OnlySupportWeb", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SessionCookieName() As String
            Get
                Return ResourceManager.GetString("SessionCookieName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SessionId() As String
            Get
                Return ResourceManager.GetString("SessionId", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SessionLastLoginIp() As String
            Get
                Return ResourceManager.GetString("SessionLastLoginIp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SessionLastLoginUtc() As String
            Get
                Return ResourceManager.GetString("SessionLastLoginUtc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SessionLoginIp() As String
            Get
                Return ResourceManager.GetString("SessionLoginIp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SessionSavedUserName() As String
            Get
                Return ResourceManager.GetString("SessionSavedUserName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SessionUserId() As String
            Get
                Return ResourceManager.GetString("SessionUserId", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TwoStepFile() As String
            Get
                Return ResourceManager.GetString("TwoStepFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UserDisabledFailLogin() As String
            Get
                Return ResourceManager.GetString("UserDisabledFailLogin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UserInformationCacheKey() As String
            Get
                Return ResourceManager.GetString("UserInformationCacheKey", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UserKey() As String
            Get
                Return ResourceManager.GetString("UserKey", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UserKeyFieldName() As String
            Get
                Return ResourceManager.GetString("UserKeyFieldName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UserLogout() As String
            Get
                Return ResourceManager.GetString("UserLogout", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UserNameCookieName() As String
            Get
                Return ResourceManager.GetString("UserNameCookieName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UserNotFoundFailLogin() As String
            Get
                Return ResourceManager.GetString("UserNotFoundFailLogin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UserSuccessLogin() As String
            Get
                Return ResourceManager.GetString("UserSuccessLogin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WrongPass() As String
            Get
                Return ResourceManager.GetString("WrongPass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ScriptCreation_NestedScriptFound() As String
            Get
                Return ResourceManager.GetString("ScriptCreation_NestedScriptFound", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
