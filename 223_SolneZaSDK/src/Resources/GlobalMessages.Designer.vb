Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Globalization
Imports System.Reflection
Imports System.Resources
Imports System.Threading
Imports SolneZa.SDK.Language

Namespace Resources

    ''' <summary>
    '''   A strongly-typed resource class, for looking up localized strings, etc.
    ''' </summary>
    <GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"), _
     DebuggerNonUserCodeAttribute()> _
    Public Class GlobalMessages

        Private Shared _resourceManager As ResourceManager
        Private Shared _internalSyncObject As Object
        Private Shared _resourceCulture As CultureInfo = CultureInfo.InvariantCulture
        Private Shared _fullClassName As String = A.a(392253547)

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
                            Interlocked.Exchange(_resourceManager, New ResourceManager(A.a(392253502), GetType(GlobalMessages).Assembly))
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

        Public Shared ReadOnly Property __SYSADMIN() As String
            Get
                Dim key As String = A.a(392253493)
                Dim text As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, key, CultureInfo.CurrentCulture)

                If text Is Nothing Then
                    Return ResourceManager.GetString(key, _resourceCulture)
                Else
                    Return text
                End If
            End Get
        End Property

        Public Shared ReadOnly Property __SYSTEM() As String
            Get
                Dim key As String = A.a(392253474)
                Dim text As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, key, CultureInfo.CurrentCulture)

                If text Is Nothing Then
                    Return ResourceManager.GetString(key, _resourceCulture)
                Else
                    Return text
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_AccessDenied() As String
            Get
                Dim key As String = A.a(392255445)
                Dim text As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, key, CultureInfo.CurrentCulture)

                If text Is Nothing Then
                    Return ResourceManager.GetString(key, _resourceCulture)
                Else
                    Return text
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_ActionWasCanceled() As String
            Get
                Dim key As String = A.a(392255480)
                Dim text As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, key, CultureInfo.CurrentCulture)

                If text Is Nothing Then
                    Return ResourceManager.GetString(key, _resourceCulture)
                Else
                    Return text
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_ControlPanel() As String
            Get
                Dim key As String = A.a(392255384)
                Dim text As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, key, CultureInfo.CurrentCulture)

                If text Is Nothing Then
                    Return ResourceManager.GetString(key, _resourceCulture)
                Else
                    Return text
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_CustomVariables() As String
            Get
                Dim key As String = A.a(392255423)
                Dim text As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, key, CultureInfo.CurrentCulture)

                If text Is Nothing Then
                    Return ResourceManager.GetString(key, _resourceCulture)
                Else
                    Return text
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_DefaultVariables() As String
            Get
                Dim key As String = A.a(392255393)
                Dim text As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, key, CultureInfo.CurrentCulture)

                If text Is Nothing Then
                    Return ResourceManager.GetString(key, _resourceCulture)
                Else
                    Return text
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_IpBanned() As String
            Get
                Dim key As String = A.a(392255296)
                Dim text As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, key, CultureInfo.CurrentCulture)

                If text Is Nothing Then
                    Return ResourceManager.GetString(key, _resourceCulture)
                Else
                    Return text
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_No() As String
            Get
                Dim key As String = A.a(392255339)
                Dim text As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, key, CultureInfo.CurrentCulture)

                If text Is Nothing Then
                    Return ResourceManager.GetString(key, _resourceCulture)
                Else
                    Return text
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_NotAvailable() As String
            Get
                Dim key As String = A.a(392255256)
                Dim text As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, key, CultureInfo.CurrentCulture)

                If text Is Nothing Then
                    Return ResourceManager.GetString(key, _resourceCulture)
                Else
                    Return text
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_NotesSaved() As String
            Get
                Dim key As String = A.a(392255295)
                Dim text As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, key, CultureInfo.CurrentCulture)

                If text Is Nothing Then
                    Return ResourceManager.GetString(key, _resourceCulture)
                Else
                    Return text
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_NotesSaveError() As String
            Get
                Dim key As String = A.a(392255268)
                Dim text As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, key, CultureInfo.CurrentCulture)

                If text Is Nothing Then
                    Return ResourceManager.GetString(key, _resourceCulture)
                Else
                    Return text
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_PathIsNotValid() As String
            Get
                Dim key As String = A.a(392255177)
                Dim text As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, key, CultureInfo.CurrentCulture)

                If text Is Nothing Then
                    Return ResourceManager.GetString(key, _resourceCulture)
                Else
                    Return text
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_Yes() As String
            Get
                Dim key As String = A.a(392255210)
                Dim text As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, key, CultureInfo.CurrentCulture)

                If text Is Nothing Then
                    Return ResourceManager.GetString(key, _resourceCulture)
                Else
                    Return text
                End If
            End Get
        End Property

        Public Shared Function Message_PathIsNotValidFormat(ByVal arg0 As Object) As String
            Dim val As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, A.a(392255177), CultureInfo.CurrentCulture)
            If val Is Nothing Then
                Dim temp As String = Message_PathIsNotValid
            End If
            Return String.Format(_resourceCulture, Message_PathIsNotValid, arg0)
        End Function
        ''' <summary>
        '''   Provides a list of resource names as strings that can be used in
        '''   the GetObject and GetString methods of the ResourceManager class.
        ''' </summary>
        Public Class ResourceNames

            Public Const __SYSADMIN As String = "__SYSADMIN"
            Public Const __SYSTEM As String = "__SYSTEM"
            Public Const Message_AccessDenied As String = "Message_AccessDenied"
            Public Const Message_ActionWasCanceled As String = "Message_ActionWasCanceled"
            Public Const Message_ControlPanel As String = "Message_ControlPanel"
            Public Const Message_CustomVariables As String = "Message_CustomVariables"
            Public Const Message_DefaultVariables As String = "Message_DefaultVariables"
            Public Const Message_IpBanned As String = "Message_IpBanned"
            Public Const Message_No As String = "Message_No"
            Public Const Message_NotAvailable As String = "Message_NotAvailable"
            Public Const Message_NotesSaved As String = "Message_NotesSaved"
            Public Const Message_NotesSaveError As String = "Message_NotesSaveError"
            Public Const Message_PathIsNotValid As String = "Message_PathIsNotValid"
            Public Const Message_Yes As String = "Message_Yes"
        End Class
    End Class
End Namespace
