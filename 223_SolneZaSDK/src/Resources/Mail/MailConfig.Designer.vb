Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Globalization
Imports System.Reflection
Imports System.Resources
Imports System.Threading
Imports SolneZa.SDK.Language

Namespace Resources.Mail
    ''' <summary>
    '''   A strongly-typed resource class, for looking up localized strings, etc.
    ''' </summary>
    <GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"), _
     DebuggerNonUserCodeAttribute()> _
    Public Class MailConfig

        Private Shared _resourceManager As ResourceManager
        Private Shared _internalSyncObject As Object
        Private Shared _resourceCulture As CultureInfo = CultureInfo.InvariantCulture
        Private Shared _fullClassName As String = A.a(392255128)

        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
                End If
                Return _internalSyncObject
            End Get
        End Property

        ''' <summary>
        '''   Returns the cached ResourceManager instance used by this class.
        ''' </summary>
        <EditorBrowsableAttribute(EditorBrowsableState.Advanced)>
        Public Shared ReadOnly Property ResourceManager() As ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    SyncLock (InternalSyncObject)
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Interlocked.Exchange(_resourceManager, New ResourceManager(A.a(392255148), GetType(MailConfig).Assembly))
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
        <EditorBrowsableAttribute(EditorBrowsableState.Advanced)>
        Public Shared Property Culture() As CultureInfo
            Get
                Return _resourceCulture
            End Get
            Set(ByVal value As CultureInfo)
                _resourceCulture = value
            End Set
        End Property

        Public Shared ReadOnly Property Message_Saved() As String
            Get
                Dim key As String = A.a(392255139)
                Dim text As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, key, If(_resourceCulture Is Nothing OrElse _resourceCulture.Equals(CultureInfo.InvariantCulture), CultureInfo.CurrentCulture, _resourceCulture))

                If text Is Nothing Then
                    Return ResourceManager.GetString(key, _resourceCulture)
                Else
                    Return text
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_TestSent() As String
            Get
                Dim key As String = A.a(392255055)
                Dim text As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, key, If(_resourceCulture Is Nothing OrElse _resourceCulture.Equals(CultureInfo.InvariantCulture), CultureInfo.CurrentCulture, _resourceCulture))

                If text Is Nothing Then
                    Return ResourceManager.GetString(key, _resourceCulture)
                Else
                    Return text
                End If
            End Get
        End Property

        Public Shared Function Message_TestSentFormat(ByVal arg0 As Object) As String
            Dim val As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, A.a(392255055), If(_resourceCulture Is Nothing OrElse _resourceCulture.Equals(CultureInfo.InvariantCulture), CultureInfo.CurrentCulture, _resourceCulture))

            If val Is Nothing Then
                Dim temp As String = Message_TestSent
            End If
            Return String.Format(_resourceCulture, Message_TestSent, arg0)
        End Function

        ''' <summary>
        '''   Provides a list of resource names as strings that can be used in
        '''   the GetObject and GetString methods of the ResourceManager class.
        ''' </summary>
        Public Class ResourceNames

            Public Const Message_Saved As String = "Message_Saved"
            Public Const Message_TestSent As String = "Message_TestSent"
        End Class
    End Class
End Namespace
