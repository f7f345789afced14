Imports SolneZa.SDK.Language

Namespace Resources.Objects
<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0")>
Public Class SupportTicket
    Private Shared _resourceManager As Global.System.Resources.ResourceManager
    Private Shared _internalSyncObject As Object
    Private Shared _fullClassName As String = "SolneZa.Support.SDK.Resources.Objects.SupportTicket"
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
                        Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("SolneZa.Support.SDK.Resources.Objects.SupportTicket", GetType(SupportTicket).Assembly)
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
    '''   Looks up a localized string similar to Ticket created..
    ''' </summary>
    Public Shared ReadOnly Property Message_Created() As String
        Get
            Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName,
                                                                         _fullClassName, "Message_Created",
                                                                         System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translation, Nothing) Then
                Return ResourceManager.GetString("Message_Created", _resourceCulture)
            Else
                Return translation
            End If
        End Get
    End Property

    ''' <summary>
    '''   Looks up a localized string similar to Are you sure you want to delete this ticket?.
    ''' </summary>
    Public Shared ReadOnly Property Message_DeleteConfirm() As String
        Get
            Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName,
                                                                         _fullClassName, "Message_DeleteConfirm",
                                                                         System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translation, Nothing) Then
                Return ResourceManager.GetString("Message_DeleteConfirm", _resourceCulture)
            Else
                Return translation
            End If
        End Get
    End Property

    ''' <summary>
    '''   Looks up a localized string similar to The request ticket could not be found..
    ''' </summary>
    Public Shared ReadOnly Property Message_NotFound() As String
        Get
            Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName,
                                                                         _fullClassName, "Message_NotFound",
                                                                         System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translation, Nothing) Then
                Return ResourceManager.GetString("Message_NotFound", _resourceCulture)
            Else
                Return translation
            End If
        End Get
    End Property

    ''' <summary>
    '''   Looks up a localized string similar to Ticket options saved..
    ''' </summary>
    Public Shared ReadOnly Property Message_OptionsSaved() As String
        Get
            Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName,
                                                                         _fullClassName, "Message_OptionsSaved",
                                                                         System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translation, Nothing) Then
                Return ResourceManager.GetString("Message_OptionsSaved", _resourceCulture)
            Else
                Return translation
            End If
        End Get
    End Property

    ''' <summary>
    '''   Looks up a localized string similar to Ticket updated..
    ''' </summary>
    Public Shared ReadOnly Property Message_Updated() As String
        Get
            Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName,
                                                                         _fullClassName, "Message_Updated",
                                                                         System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translation, Nothing) Then
                Return ResourceManager.GetString("Message_Updated", _resourceCulture)
            Else
                Return translation
            End If
        End Get
    End Property

    Public Shared Function Message_NotFoundFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        If Object.ReferenceEquals(
            LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName,
                                              "Message_NotFound", System.Globalization.CultureInfo.CurrentCulture),
            Nothing) Then
            Dim s = Message_NotFound
        End If
        Return String.Format(_resourceCulture, Message_NotFound, arg0, arg1)
    End Function

    Public Class ResourceNames
        Public Const Message_Created As String = "Message_Created"
        Public Const Message_DeleteConfirm As String = "Message_DeleteConfirm"
        Public Const Message_NotFound As String = "Message_NotFound"
        Public Const Message_OptionsSaved As String = "Message_OptionsSaved"
        Public Const Message_Updated As String = "Message_Updated"
    End Class
End Class
End Namespace
