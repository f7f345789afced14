Imports SolneZa.SDK.Language

Namespace Resources.Objects
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
Public Class SupportConfig
    Private Shared _resourceManager As Global.System.Resources.ResourceManager
    Private Shared _internalSyncObject As Object
    Private Shared _fullClassName As String = "SolneZa.Support.SDK.Resources.Objects.SupportConfig"
    Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture

    ''' <summary>
    '''   Returns the object used to synchronize access to the ResourceManager.
    ''' </summary>
    Public Shared ReadOnly Property InternalSyncObject() As Object
        Get
            If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
            End If
            Return _internalSyncObject
        End Get
    End Property

    ''' <summary>
    '''   Returns the cached ResourceManager instance used by this class.
    ''' </summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(_resourceManager, Nothing) Then
                SyncLock InternalSyncObject
                    If Object.ReferenceEquals(_resourceManager, Nothing) Then
                        Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("SolneZa.Support.SDK.Resources.Objects.SupportConfig", GetType(SupportConfig).Assembly)
                        Global.System.Threading.Interlocked.Exchange(_resourceManager, temp)
                    End If
                End SyncLock
            End If
            Return _resourceManager
        End Get
    End Property

    ''' <summary>
    '''   Overrides the current thread's CurrentUICulture property for all
    '''   resource lookups using this strongly typed resource class.
    ''' </summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Public Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return _resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            _resourceCulture = value
        End Set
    End Property

    ''' <summary>
    '''   Looks up a localized string similar to Support configuration options saved..
    ''' </summary>
    Public Shared ReadOnly Property Message_Saved() As String
        Get
            Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName,
                                                                         _fullClassName, "Message_Saved",
                                                                         System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translation, Nothing) Then
                Return ResourceManager.GetString("Message_Saved", _resourceCulture)
            Else
                Return translation
            End If
        End Get
    End Property

    Public Class ResourceNames
        Public Const Message_Saved As String = "Message_Saved"
    End Class
End Class
End Namespace
