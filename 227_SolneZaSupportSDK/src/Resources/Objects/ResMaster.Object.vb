' Two classes serve localized display strings as shared read-only properties, one for user display
' name formats and one for support ticket states. Each property first asks
' LanguageManager.GetTranslatedText for a translation. That request is keyed by the executing
' assembly's full name, the class's _fullClassName, the resource key and the thread's current
' culture. Only when that call returns Nothing does the property read the same key from the
' class's ResourceManager, in the culture held by the shared Culture property. Every field is
' Shared, so the culture and the lazily built ResourceManager are common to all threads and
' instances.
Imports System.Globalization
Imports System.Threading
Imports SolneZa.SDK.Language

Namespace Resources.Objects

    ''' <summary>
    ''' Has no instance state, so the public constructor yields an empty object and all lookups go
    ''' through the Shared members.
    ''' </summary>
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Class UserDisplayName

        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Controls only the ResourceManager fallback, because the LanguageManager lookup always
        ''' passes CultureInfo.CurrentCulture. The backing field is Shared, so a value set here
        ''' applies to every thread.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode"), _
         Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return _resourceCulture
            End Get
            Set(ByVal value As System.Globalization.CultureInfo)
                _resourceCulture = value
            End Set
        End Property

        ''' <summary>
        ''' These constants equal the literal keys the properties pass to both lookups. Changing one
        ''' here does not change what any property reads, because each getter repeats its own
        ''' literal.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Public Class ResourceNames
            Public Const FirstInitialLastName As String = "FirstInitialLastName"
            Public Const FirstNameLastInitial As String = "FirstNameLastInitial"
            ''' <summary>
            ''' The key is spelled as it stands and must match the resource entry and any stored
            ''' translation exactly.
            ''' </summary>
            Public Const FistName As String = "FistName"
            Public Const FullName As String = "FullName"
            Public Const LastName As String = "LastName"
            Public Const UserName As String = "UserName"
        End Class

        ''' <summary>
        ''' Stays Nothing until the ResourceManager getter first runs, and then holds the single
        ''' instance used by every property of this class.
        ''' </summary>
        Private Shared _resourceManager As Global.System.Resources.ResourceManager

        ''' <summary>
        ''' Lock target for creating _resourceManager, itself created on demand by
        ''' InternalSyncObject.
        ''' </summary>
        Private Shared _internalSyncObject As Object

        ''' <summary>
        ''' Passed as the second argument to every LanguageManager lookup, so stored translations
        ''' must use this exact string together with the key.
        ''' </summary>
        Private Shared _fullClassName As String = "SolneZa.Support.SDK.Resources.Objects.UserDisplayName"

        ''' <summary>
        ''' Starts as the invariant culture, so unless Culture is assigned the fallback reads the
        ''' neutral resources rather than a culture-specific set.
        ''' </summary>
        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = CultureInfo.InvariantCulture

        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                ' If two threads both see Nothing here, each builds an object. CompareExchange
                ' stores only the first, and both return the stored one, so every caller locks the
                ' same object.
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    Dim objTemp As Object = New Object()
                    System.Threading.Interlocked.CompareExchange(_internalSyncObject, objTemp, Nothing)
                End If
                Return _internalSyncObject
            End Get
        End Property

        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode"), _
         Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                ' This is a double check. The unlocked test skips locking once the manager exists,
                ' and the test under the lock stops a thread that waited on the lock from building
                ' a second instance.
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    Monitor.Enter(InternalSyncObject)
                    Try
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            ' The base name is the bare class name, so the assembly must embed a
                            ' resource set with exactly that root name. The constructor does not
                            ' look for it; a missing set shows up later as a
                            ' MissingManifestResourceException from GetString.
                            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("UserDisplayName", GetType(UserDisplayName).Assembly)
                            ' Publishing through Interlocked gives a full fence, so a thread
                            ' taking the unlocked path sees a fully built object.
                            Interlocked.Exchange(_resourceManager, temp)
                        End If
                    Finally
                        ' Releasing in Finally frees the lock even if construction throws.
                        ' InternalSyncObject is fixed by then, so this exits the same monitor that
                        ' was entered.
                        Monitor.Exit(InternalSyncObject)
                    End Try
                End If
                Return _resourceManager
            End Get
        End Property

        Public Shared ReadOnly Property FirstInitialLastName() As String
            Get
                ' A translation is returned as is whenever LanguageManager yields any non-Nothing
                ' value, an empty string included. For example, an empty stored translation hides
                ' the resource text.
                Dim translatedText As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "FirstInitialLastName", CultureInfo.CurrentCulture)

                If translatedText Is Nothing Then
                    ' GetString returns Nothing when the key is absent from the resource set, so
                    ' callers of these properties can receive Nothing.
                    Return ResourceManager.GetString("FirstInitialLastName", _resourceCulture)
                Else
                    Return translatedText
                End If

            End Get
        End Property

        ''' <summary>
        ''' Same two-step lookup as FirstInitialLastName, using the FirstNameLastInitial key in both
        ''' steps.
        ''' </summary>
        Public Shared ReadOnly Property FirstNameLastInitial() As String
            Get
                Dim translatedText As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "FirstNameLastInitial", CultureInfo.CurrentCulture)

                If translatedText Is Nothing Then
                    Return ResourceManager.GetString("FirstNameLastInitial", _resourceCulture)
                Else
                    Return translatedText
                End If

            End Get
        End Property

        ''' <summary>
        ''' Same two-step lookup, with the key spelled FistName in both the translation store and
        ''' the resource set.
        ''' </summary>
        Public Shared ReadOnly Property FistName() As String
            Get
                Dim translatedText As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "FistName", CultureInfo.CurrentCulture)

                If translatedText Is Nothing Then
                    Return ResourceManager.GetString("FistName", _resourceCulture)
                Else
                    Return translatedText
                End If

            End Get
        End Property

        Public Shared ReadOnly Property FullName() As String
            Get
                Dim translatedText As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "FullName", CultureInfo.CurrentCulture)

                If translatedText Is Nothing Then
                    Return ResourceManager.GetString("FullName", _resourceCulture)
                Else
                    Return translatedText
                End If

            End Get
        End Property

        Public Shared ReadOnly Property LastName() As String
            Get
                Dim translatedText As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "LastName", CultureInfo.CurrentCulture)

                If translatedText Is Nothing Then
                    Return ResourceManager.GetString("LastName", _resourceCulture)
                Else
                    Return translatedText
                End If

            End Get
        End Property

        ''' <summary>
        ''' Same two-step lookup, using the UserName key.
        ''' </summary>
        Public Shared ReadOnly Property UserName() As String
            Get
                Dim translatedText As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "UserName", CultureInfo.CurrentCulture)

                If translatedText Is Nothing Then
                    Return ResourceManager.GetString("UserName", _resourceCulture)
                Else
                    Return translatedText
                End If

            End Get
        End Property
    End Class

    ''' <summary>
    '''   A strongly-typed resource class, for looking up localized strings, etc.
    ''' </summary>
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0")> _
    Public Class SupportTicketStatus

        ''' <summary>
        ''' Like UserDisplayName, this class keeps all state in Shared fields, and the constructor
        ''' only creates an empty instance.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' This culture is separate from UserDisplayName.Culture; each class keeps its own Shared
        ''' field.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode"), _
         Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return _resourceCulture
            End Get
            Set(ByVal value As System.Globalization.CultureInfo)
                _resourceCulture = value
            End Set
        End Property

        ''' <summary>
        ''' Holds the four keys the status properties use, with the same caveat that the getters
        ''' repeat their own literals.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Public Class ResourceNames
            Public Const Answered As String = "Answered"
            Public Const ClientReply As String = "ClientReply"
            Public Const Closed As String = "Closed"
            Public Const Open As String = "Open"
        End Class

        Private Shared _resourceManager As Global.System.Resources.ResourceManager

        Private Shared _internalSyncObject As Object

        ''' <summary>
        ''' Stored translations for ticket states must be filed under this exact class string.
        ''' </summary>
        Private Shared _fullClassName As String = "SolneZa.Support.SDK.Resources.Objects.SupportTicketStatus"

        ''' <summary>
        ''' Defaults to the invariant culture, giving neutral resources until Culture is set.
        ''' </summary>
        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = CultureInfo.InvariantCulture

        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    Dim objTemp As Object = New Object()
                    ' Only the first object stored wins, so concurrent first callers share one
                    ' lock.
                    System.Threading.Interlocked.CompareExchange(_internalSyncObject, objTemp, Nothing)
                End If
                Return _internalSyncObject
            End Get
        End Property

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode"), _
         Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    Monitor.Enter(InternalSyncObject)
                    Try
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            ' Looks for an embedded resource set whose root name is exactly
                            ' SupportTicketStatus in this class's assembly.
                            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("SupportTicketStatus", GetType(SupportTicketStatus).Assembly)
                            Interlocked.Exchange(_resourceManager, temp)
                        End If
                    Finally
                        Monitor.Exit(InternalSyncObject)
                    End Try
                End If
                Return _resourceManager
            End Get
        End Property


        Public Shared ReadOnly Property Answered() As String
            Get
                ' Example: with a current culture whose translation of Answered exists, that text
                ' is returned. Otherwise the property reads Answered from the resource set in the
                ' culture given by Culture.
                Dim translatedText As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Answered", CultureInfo.CurrentCulture)

                If translatedText Is Nothing Then
                    Return ResourceManager.GetString("Answered", _resourceCulture)
                Else
                    Return translatedText
                End If

            End Get
        End Property

        Public Shared ReadOnly Property ClientReply() As String
            Get
                Dim translatedText As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "ClientReply", CultureInfo.CurrentCulture)

                If translatedText Is Nothing Then
                    Return ResourceManager.GetString("ClientReply", _resourceCulture)
                Else
                    Return translatedText
                End If

            End Get
        End Property

        Public Shared ReadOnly Property Closed() As String
            Get
                Dim translatedText As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Closed", CultureInfo.CurrentCulture)

                If translatedText Is Nothing Then
                    Return ResourceManager.GetString("Closed", _resourceCulture)
                Else
                    Return translatedText
                End If

            End Get
        End Property

        ''' <summary>
        ''' Same two-step lookup, using the Open key; the other status properties differ only in
        ''' their key.
        ''' </summary>
        Public Shared ReadOnly Property Open() As String
            Get
                Dim translatedText As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Open", CultureInfo.CurrentCulture)

                If translatedText Is Nothing Then
                    Return ResourceManager.GetString("Open", _resourceCulture)
                Else
                    Return translatedText
                End If

            End Get
        End Property
    End Class
End Namespace
