' Supplies localized message text for file-system and operating-system errors through two static
' classes built on the same pattern. Each text getter first asks LanguageManager.GetTranslatedText
' for a translation, keyed by the executing assembly's full name, the class's stored name and the
' entry key, in the thread's current culture. Only when that returns Nothing does it read the
' embedded resource through a lazily built ResourceManager, in the class's own Culture. The Format
' functions feed that text to String.Format with one argument. Each class has its own lock object,
' ResourceManager and culture, so changing one class never affects the other.
Namespace Resources
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Class FileSystem
        ''' <summary>
        ''' Passed as the class-name argument to every translation lookup in this class, so
        ''' translations are grouped per class.
        ''' </summary>
        Private Shared _fullClassName As String = ResourceStrings.a(-489404575)
        ''' <summary>
        ''' Defaults to invariant and is used for the ResourceManager fallback and as the format
        ''' provider; the translation lookup ignores it and always uses CurrentCulture.
        ''' </summary>
        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        Private Shared _internalSyncObject As Object

        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    ' CompareExchange stores the new object only if the field is still Nothing, so
                    ' when several threads race on first use they all get back the same instance
                    ' and the extra objects are discarded.
                    Threading.Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
                End If

                Return _internalSyncObject
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                ' The outer check skips the lock entirely once the manager exists, so only the
                ' first calls pay for locking.
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    Threading.Monitor.Enter(InternalSyncObject)

                    Try
                        ' Rechecked under the lock because another thread may have built the
                        ' manager between the outer check and acquiring the lock; this keeps it to
                        ' a single ResourceManager.
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager(ResourceStrings.a(-489404639), GetType(FileSystem).Assembly))

                        End If
                    Finally
                        ' Released in Finally so the lock is freed even if the ResourceManager
                        ' constructor throws; the field then stays Nothing and the next call tries
                        ' again.
                        Threading.Monitor.Exit(InternalSyncObject)
                    End Try
                End If

                Return _resourceManager
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return _resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                ' Affects only this class. A value of Nothing makes ResourceManager.GetString use
                ' the current UI culture and String.Format use the current culture.
                _resourceCulture = value
            End Set
        End Property

        ''' <summary>
        ''' The getters below do not read these constants; they give callers the entry names as
        ''' plain strings.
        ''' </summary>
        Public Class ResourceNames
            Public Const FileExistsCopy As String = "FileExistsCopy"
            Public Const FolderExistsCopy As String = "FolderExistsCopy"
            Public Const MessageZipToLarge As String = "MessageZipToLarge"
        End Class

        Public Shared ReadOnly Property FileExistsCopy() As String
            Get
                Dim translatedText = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceStrings.a(-489404460), Global.System.Globalization.CultureInfo.CurrentCulture)
                ' Only Nothing falls back, so an empty string returned as a translation is passed
                ' on to the caller unchanged.
                If translatedText Is Nothing = False Then
                    Return translatedText
                Else
                    ' GetString returns Nothing when the resource has no entry for the key, and
                    ' the getter passes that Nothing on.
                    Return ResourceManager.GetString(ResourceStrings.a(-489404460), _resourceCulture)

                End If
            End Get
        End Property

        Public Shared ReadOnly Property FolderExistsCopy() As String
            Get
                Dim translatedText = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceStrings.a(-489404479), Global.System.Globalization.CultureInfo.CurrentCulture)
                If translatedText Is Nothing = False Then
                    Return translatedText
                Else
                    Return ResourceManager.GetString(ResourceStrings.a(-489404479), _resourceCulture)

                End If
            End Get
        End Property

        Public Shared ReadOnly Property MessageZipToLarge() As String
            Get
                Dim translatedText = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceStrings.a(-489404424), Global.System.Globalization.CultureInfo.CurrentCulture)
                If translatedText Is Nothing = False Then
                    Return translatedText
                Else
                    Return ResourceManager.GetString(ResourceStrings.a(-489404424), _resourceCulture)

                End If
            End Get
        End Property


        Public Shared Function FileExistsCopyFormat(ByVal arg0 As Object) As String
            Dim translatedText = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceStrings.a(-489404460), Global.System.Globalization.CultureInfo.CurrentCulture)
            If translatedText Is Nothing Then
                Dim str = FileExistsCopy
            End If

            ' The text comes from the FileExistsCopy property, so the translation-first rule
            ' applies here as well. For example, a text of "X {0}" with arg0 = 5 gives "X 5". A
            ' text with no placeholder ignores arg0, a {1} placeholder throws FormatException, and
            ' a Nothing text throws ArgumentNullException.
            Return String.Format(_resourceCulture, FileExistsCopy, arg0)
        End Function


        Public Shared Function FolderExistsCopyFormat(ByVal arg0 As Object) As String
            Dim translatedText = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceStrings.a(-489404479), Global.System.Globalization.CultureInfo.CurrentCulture)
            If translatedText Is Nothing Then
                Dim str = FolderExistsCopy
            End If

            ' Same flow as FileExistsCopyFormat: the property's text, translated if available, is
            ' formatted with arg0 using _resourceCulture as the provider.
            Return String.Format(_resourceCulture, FolderExistsCopy, arg0)
        End Function


        Public Shared Function MessageZipToLargeFormat(ByVal arg0 As Object) As String
            Dim translatedText = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceStrings.a(-489404424), Global.System.Globalization.CultureInfo.CurrentCulture)
            If translatedText Is Nothing Then
                Dim str = MessageZipToLarge
            End If

            ' Same flow again, using the MessageZipToLarge text and the same single-argument
            ' rules.
            Return String.Format(_resourceCulture, MessageZipToLarge, arg0)
        End Function


    End Class


    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Class OperatingSystem
        ''' <summary>
        ''' Separate from FileSystem's field, so translation lookups for this class use their own
        ''' class name.
        ''' </summary>
        Private Shared _fullClassName As String = ResourceStrings.a(-489404528)
        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        Private Shared _internalSyncObject As Object

        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                ' Same race-tolerant lazy creation as in FileSystem, but with a separate lock
                ' object, so the two classes never block each other.
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    Threading.Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
                End If

                Return _internalSyncObject
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    Threading.Monitor.Enter(InternalSyncObject)

                    Try
                        ' Double-checked under this class's own lock; the manager reads a
                        ' different resource base name than FileSystem's.
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager(ResourceStrings.a(-489406371), GetType(OperatingSystem).Assembly))

                        End If
                    Finally
                        Threading.Monitor.Exit(InternalSyncObject)
                    End Try
                End If

                Return _resourceManager
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return _resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                ' Changes the fallback culture and format provider for this class only;
                ' FileSystem.Culture keeps its own value.
                _resourceCulture = value
            End Set
        End Property

        Public Class ResourceNames
            Public Const InvalidIpError As String = "InvalidIpError"
        End Class

        Public Shared ReadOnly Property InvalidIpError() As String
            Get
                ' Translation first with CurrentCulture, then the embedded resource in
                ' _resourceCulture, exactly as in the FileSystem getters.
                Dim translatedText = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceStrings.a(-489406400), Global.System.Globalization.CultureInfo.CurrentCulture)
                If translatedText Is Nothing = False Then
                    Return translatedText
                Else
                    ' Returns Nothing if the embedded resource lacks the entry.
                    Return ResourceManager.GetString(ResourceStrings.a(-489406400), _resourceCulture)

                End If
            End Get
        End Property


        Public Shared Function InvalidIpErrorFormat(ByVal arg0 As Object) As String
            Dim translatedText = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceStrings.a(-489406400), Global.System.Globalization.CultureInfo.CurrentCulture)
            If translatedText Is Nothing Then
                Dim str = InvalidIpError
            End If

            ' Formats the translated or embedded InvalidIpError text with arg0; the same
            ' placeholder and Nothing-text exceptions apply as in the FileSystem functions.
            Return String.Format(_resourceCulture, InvalidIpError, arg0)
        End Function


    End Class

End Namespace
