Option Strict On
Option Explicit On


Namespace Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class PageSearchProvider
        
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        
        Private Shared _internalSyncObject As Object
        
        Private Shared _fullClassName As String = "SolneZa.SDK.Web.Resources.PageSearchProvider"
        
        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Shared ReadOnly Property InternalSyncObject As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
                End If
                Return _internalSyncObject
            End Get
        End Property
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    SyncLock (InternalSyncObject)
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("SolneZa.SDK.Web.Resources.PageSearchProvider", GetType(PageSearchProvider).Assembly)
                            Global.System.Threading.Interlocked.Exchange(_resourceManager, temp)
                        End If
                    End SyncLock
                End If
                Return _resourceManager
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the culture used for resource lookups
        '''  through this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture As Global.System.Globalization.CultureInfo
            Get
                Return _resourceCulture
            End Get
            Set
                _resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public Shared ReadOnly Property PageDatacenterSearch_EmptyMessage As String
            Get
                Dim translated As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "PageDatacenterSearch_EmptyMessage", System.Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(translated, Nothing) Then
                    Return ResourceManager.GetString("PageDatacenterSearch_EmptyMessage", _resourceCulture)
                Else
                    Return translated
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public Shared ReadOnly Property PageRoleSearch_EmptyMessage As String
            Get
                Dim translated As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "PageRoleSearch_EmptyMessage", System.Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(translated, Nothing) Then
                    Return ResourceManager.GetString("PageRoleSearch_EmptyMessage", _resourceCulture)
                Else
                    Return translated
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public Shared ReadOnly Property PageSearch_NoResults As String
            Get
                Dim translated As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "PageSearch_NoResults", System.Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(translated, Nothing) Then
                    Return ResourceManager.GetString("PageSearch_NoResults", _resourceCulture)
                Else
                    Return translated
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public Shared ReadOnly Property PageSearch_UnknownVirtualCount As String
            Get
                Dim translated As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "PageSearch_UnknownVirtualCount", System.Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(translated, Nothing) Then
                    Return ResourceManager.GetString("PageSearch_UnknownVirtualCount", _resourceCulture)
                Else
                    Return translated
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public Shared ReadOnly Property PageSearch_VirtualCount As String
            Get
                Dim translated As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "PageSearch_VirtualCount", System.Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(translated, Nothing) Then
                    Return ResourceManager.GetString("PageSearch_VirtualCount", _resourceCulture)
                Else
                    Return translated
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public Shared ReadOnly Property PageServerIpSearch_EmptyMessage As String
            Get
                Dim translated As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "PageServerIpSearch_EmptyMessage", System.Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(translated, Nothing) Then
                    Return ResourceManager.GetString("PageServerIpSearch_EmptyMessage", _resourceCulture)
                Else
                    Return translated
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public Shared ReadOnly Property PageServerSearch_EmptyMessage As String
            Get
                Dim translated As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "PageServerSearch_EmptyMessage", System.Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(translated, Nothing) Then
                    Return ResourceManager.GetString("PageServerSearch_EmptyMessage", _resourceCulture)
                Else
                    Return translated
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public Shared ReadOnly Property PageUserSearch_EmptyMessage As String
            Get
                Dim translated As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "PageUserSearch_EmptyMessage", System.Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(translated, Nothing) Then
                    Return ResourceManager.GetString("PageUserSearch_EmptyMessage", _resourceCulture)
                Else
                    Return translated
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string and formats it.
        '''</summary>
        Public Shared Function PageSearch_UnknownVirtualCountFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
            Dim translated As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "PageSearch_UnknownVirtualCount", System.Globalization.CultureInfo.CurrentCulture)
            If object.ReferenceEquals(translated, Nothing) Then
                translated = PageSearch_UnknownVirtualCount
            End If
            Return String.Format(_resourceCulture, PageSearch_UnknownVirtualCount, arg0, arg1)
        End Function
        
        '''<summary>
        '''  Looks up a localized string and formats it.
        '''</summary>
        Public Shared Function PageSearch_VirtualCountFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object) As String
            Dim translated As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "PageSearch_VirtualCount", System.Globalization.CultureInfo.CurrentCulture)
            If object.ReferenceEquals(translated, Nothing) Then
                translated = PageSearch_VirtualCount
            End If
            Return String.Format(_resourceCulture, PageSearch_VirtualCount, arg0, arg1, arg2)
        End Function
        
        Public Class ResourceNames
            
            Public Const PageDatacenterSearch_EmptyMessage As String = "PageDatacenterSearch_EmptyMessage"
            
            Public Const PageRoleSearch_EmptyMessage As String = "PageRoleSearch_EmptyMessage"
            
            Public Const PageSearch_NoResults As String = "PageSearch_NoResults"
            
            Public Const PageSearch_UnknownVirtualCount As String = "PageSearch_UnknownVirtualCount"
            
            Public Const PageSearch_VirtualCount As String = "PageSearch_VirtualCount"
            
            Public Const PageServerIpSearch_EmptyMessage As String = "PageServerIpSearch_EmptyMessage"
            
            Public Const PageServerSearch_EmptyMessage As String = "PageServerSearch_EmptyMessage"
            
            Public Const PageUserSearch_EmptyMessage As String = "PageUserSearch_EmptyMessage"
        End Class
    End Class
End Namespace
