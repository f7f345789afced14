Option Strict On
Option Explicit On


Namespace Resources.UI
    
    '''<summary>    
    '''  A strongly-typed resource class, for looking up localized strings, etc.    
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class UpdateNotification
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared syncObject As Object
        
        Private Shared resourceFullClassName As String = Global.EncodedStrings.Decode(-1095492059)
        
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
                            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(Global.EncodedStrings.Decode(-1095492109), GetType(UpdateNotification).Assembly)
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
        
        Public Shared ReadOnly Property Html_UpdateNotication() As String
            Get
                Dim descriptionValue As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, resourceFullClassName, Global.EncodedStrings.Decode(-1095492122), Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(descriptionValue, Nothing) Then
                    Return ResourceManager.GetString(Global.EncodedStrings.Decode(-1095492122), resourceCulture)
                End If
                Return descriptionValue
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_ClickToUpdate() As String
            Get
                Dim descriptionValue As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, resourceFullClassName, Global.EncodedStrings.Decode(-1095492214), Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(descriptionValue, Nothing) Then
                    Return ResourceManager.GetString(Global.EncodedStrings.Decode(-1095492214), resourceCulture)
                End If
                Return descriptionValue
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_UpdateAvailable() As String
            Get
                Dim descriptionValue As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, resourceFullClassName, Global.EncodedStrings.Decode(-1095492178), Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(descriptionValue, Nothing) Then
                    Return ResourceManager.GetString(Global.EncodedStrings.Decode(-1095492178), resourceCulture)
                End If
                Return descriptionValue
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_UpdateDetails() As String
            Get
                Dim descriptionValue As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, resourceFullClassName, Global.EncodedStrings.Decode(-1095492276), Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(descriptionValue, Nothing) Then
                    Return ResourceManager.GetString(Global.EncodedStrings.Decode(-1095492276), resourceCulture)
                End If
                Return descriptionValue
            End Get
        End Property
        
        Public Shared Function Html_UpdateNoticationFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object, ByVal arg4 As Object) As String
            Dim descriptionValue As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, resourceFullClassName, Global.EncodedStrings.Decode(-1095492122), Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(descriptionValue, Nothing) Then
                descriptionValue = Html_UpdateNotication
            End If
            Return String.Format(resourceCulture, Html_UpdateNotication, arg0, arg1, arg2, arg3, arg4)
        End Function
        
        Public Shared Function Message_UpdateAvailableFormat(ByVal arg0 As Object) As String
            Dim descriptionValue As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, resourceFullClassName, Global.EncodedStrings.Decode(-1095492178), Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(descriptionValue, Nothing) Then
                descriptionValue = Message_UpdateAvailable
            End If
            Return String.Format(resourceCulture, Message_UpdateAvailable, arg0)
        End Function
        
        Public Class ResourceNames
            
            '''<summary>            
            '''  Name used in code to lookup Html_UpdateNotication.            
            '''</summary>
            Public Const Html_UpdateNotication As String = "Html_UpdateNotication"
            
            '''<summary>            
            '''  Name used in code to lookup Message_ClickToUpdate.            
            '''</summary>
            Public Const Message_ClickToUpdate As String = "Message_ClickToUpdate"
            
            '''<summary>            
            '''  Name used in code to lookup Message_UpdateAvailable.            
            '''</summary>
            Public Const Message_UpdateAvailable As String = "Message_UpdateAvailable"
            
            '''<summary>            
            '''  Name used in code to lookup Message_UpdateDetails.            
            '''</summary>
            Public Const Message_UpdateDetails As String = "Message_UpdateDetails"
        End Class
    End Class
End Namespace
