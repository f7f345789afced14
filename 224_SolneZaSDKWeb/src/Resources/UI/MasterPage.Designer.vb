Option Strict On
Option Explicit On


Namespace Resources.UI
    
    '''<summary>    
    '''  A strongly-typed resource class, for looking up localized strings, etc.    
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class MasterPage
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared syncObject As Object
        
        Private Shared resourceFullClassName As String = Global.EncodedStrings.Decode(-1095491865)
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture
        
        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(syncObject, Nothing) Then
                    Dim tempSyncObject As New Object
                    Global.System.Threading.Interlocked.CompareExchange(syncObject, tempSyncObject, Nothing)
                End If
                Return syncObject
            End Get
        End Property
        
        '''<summary>        
        '''  Returns the cached ResourceManager instance used by this class.        
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    SyncLock InternalSyncObject
                        If Object.ReferenceEquals(resourceMan, Nothing) Then
                            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(Global.EncodedStrings.Decode(-1095491915), GetType(MasterPage).Assembly)
                            Global.System.Threading.Interlocked.Exchange(resourceMan, temp)
                        End If
                    End SyncLock
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>        
        '''  Overrides the current thread's CurrentUICulture property for all        
        '''  resource lookups using this strongly typed resource class.        
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Public Shared ReadOnly Property AccountSecurity() As String
            Get
                Dim descriptionValue As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, resourceFullClassName, Global.EncodedStrings.Decode(-1095491928), Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(descriptionValue, Nothing) Then
                    Return ResourceManager.GetString(Global.EncodedStrings.Decode(-1095491928), resourceCulture)
                End If
                Return descriptionValue
            End Get
        End Property
        
        Public Shared ReadOnly Property BreadCrumb_LogOut() As String
            Get
                Dim descriptionValue As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, resourceFullClassName, Global.EncodedStrings.Decode(-1095492010), Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(descriptionValue, Nothing) Then
                    Return ResourceManager.GetString(Global.EncodedStrings.Decode(-1095492010), resourceCulture)
                End If
                Return descriptionValue
            End Get
        End Property
        
        Public Shared ReadOnly Property EmailNotifications() As String
            Get
                Dim descriptionValue As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, resourceFullClassName, Global.EncodedStrings.Decode(-1095491970), Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(descriptionValue, Nothing) Then
                    Return ResourceManager.GetString(Global.EncodedStrings.Decode(-1095491970), resourceCulture)
                End If
                Return descriptionValue
            End Get
        End Property
        
        Public Shared ReadOnly Property MyAccount() As String
            Get
                Dim descriptionValue As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, resourceFullClassName, Global.EncodedStrings.Decode(-1095491993), Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(descriptionValue, Nothing) Then
                    Return ResourceManager.GetString(Global.EncodedStrings.Decode(-1095491993), resourceCulture)
                End If
                Return descriptionValue
            End Get
        End Property
        
        Public Shared ReadOnly Property MyProfile() As String
            Get
                Dim descriptionValue As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, resourceFullClassName, Global.EncodedStrings.Decode(-1095492073), Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(descriptionValue, Nothing) Then
                    Return ResourceManager.GetString(Global.EncodedStrings.Decode(-1095492073), resourceCulture)
                End If
                Return descriptionValue
            End Get
        End Property
        
        Public Shared ReadOnly Property PageSearch_EmptyMessage() As String
            Get
                Dim descriptionValue As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, resourceFullClassName, Global.EncodedStrings.Decode(-1095492089), Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(descriptionValue, Nothing) Then
                    Return ResourceManager.GetString(Global.EncodedStrings.Decode(-1095492089), resourceCulture)
                End If
                Return descriptionValue
            End Get
        End Property
        
        Public Class ResourceNames
            
            '''<summary>            
            '''  Name used in code to lookup AccountSecurity.            
            '''</summary>
            Public Const AccountSecurity As String = "AccountSecurity"
            
            '''<summary>            
            '''  Name used in code to lookup BreadCrumb_LogOut.            
            '''</summary>
            Public Const BreadCrumb_LogOut As String = "BreadCrumb_LogOut"
            
            '''<summary>            
            '''  Name used in code to lookup EmailNotifications.            
            '''</summary>
            Public Const EmailNotifications As String = "EmailNotifications"
            
            '''<summary>            
            '''  Name used in code to lookup MyAccount.            
            '''</summary>
            Public Const MyAccount As String = "MyAccount"
            
            '''<summary>            
            '''  Name used in code to lookup MyProfile.            
            '''</summary>
            Public Const MyProfile As String = "MyProfile"
            
            '''<summary>            
            '''  Name used in code to lookup PageSearch_EmptyMessage.            
            '''</summary>
            Public Const PageSearch_EmptyMessage As String = "PageSearch_EmptyMessage"
        End Class
    End Class
End Namespace
