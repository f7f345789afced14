Option Strict On
Option Explicit On


Namespace Resources.DynamicForms
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class ItemViewBase
        
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        
        Private Shared _internalSyncObject As Object
        
        Private Shared _fullClassName As String = "SolneZa.SDK.Web.Resources.DynamicForms.ItemViewBase"
        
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
                            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("SolneZa.SDK.Web.Resources.DynamicForms.ItemViewBase", GetType(ItemViewBase).Assembly)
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
        Public Shared ReadOnly Property Message_DefaultRequiredMessage As String
            Get
                Dim translated As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_DefaultRequiredMessage", System.Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(translated, Nothing) Then
                    Return ResourceManager.GetString("Message_DefaultRequiredMessage", _resourceCulture)
                Else
                    Return translated
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string and formats it.
        '''</summary>
        Public Shared Function Message_DefaultRequiredMessageFormat(ByVal arg0 As Object) As String
            Dim translated As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_DefaultRequiredMessage", System.Globalization.CultureInfo.CurrentCulture)
            If object.ReferenceEquals(translated, Nothing) Then
                translated = Message_DefaultRequiredMessage
            End If
            Return String.Format(_resourceCulture, Message_DefaultRequiredMessage, arg0)
        End Function
        
        Public Class ResourceNames
            
            Public Const Message_DefaultRequiredMessage As String = "Message_DefaultRequiredMessage"
        End Class
    End Class
End Namespace
