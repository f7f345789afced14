Option Strict On
Option Explicit On

Imports System

Namespace Resources.Objects


    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Class CustomVariable

        Private Shared _resourceManager As Global.System.Resources.ResourceManager

        Private Shared _internalSyncObject As Object

        Private Shared _fullClassName As String = A.a(392254561)

        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture

        Public Shared ReadOnly Property InternalSyncObject() As Object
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
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    Global.System.Threading.Monitor.Enter(InternalSyncObject)
                    Try
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager(A.a(392254508), GetType(CustomVariable).Assembly))
                        End If
                    Finally
                        Global.System.Threading.Monitor.Exit(InternalSyncObject)
                    End Try
                End If
                Return _resourceManager
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return _resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                _resourceCulture = value
            End Set
        End Property

        Public Shared ReadOnly Property Message_DeleteConfirm() As String
            Get
                Dim tempString As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, A.a(392254551), Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(tempString, Nothing) Then
                    Return ResourceManager.GetString(A.a(392254551), _resourceCulture)
                Else
                    Return tempString
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_DeleteError() As String
            Get
                Dim tempString As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, A.a(392254587), Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(tempString, Nothing) Then
                    Return ResourceManager.GetString(A.a(392254587), _resourceCulture)
                Else
                    Return tempString
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_NameNotValid() As String
            Get
                Dim tempString As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, A.a(392254499), Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(tempString, Nothing) Then
                    Return ResourceManager.GetString(A.a(392254499), _resourceCulture)
                Else
                    Return tempString
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_NotFound() As String
            Get
                Dim tempString As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, A.a(392256454), Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(tempString, Nothing) Then
                    Return ResourceManager.GetString(A.a(392256454), _resourceCulture)
                Else
                    Return tempString
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_Saved() As String
            Get
                Dim tempString As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, A.a(392255139), Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(tempString, Nothing) Then
                    Return ResourceManager.GetString(A.a(392255139), _resourceCulture)
                Else
                    Return tempString
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_SaveError() As String
            Get
                Dim tempString As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, A.a(392254731), Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(tempString, Nothing) Then
                    Return ResourceManager.GetString(A.a(392254731), _resourceCulture)
                Else
                    Return tempString
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_VariableNameRequired() As String
            Get
                Dim tempString As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, A.a(392256497), Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(tempString, Nothing) Then
                    Return ResourceManager.GetString(A.a(392256497), _resourceCulture)
                Else
                    Return tempString
                End If
            End Get
        End Property

        Public Shared Function Message_NameNotValidFormat(ByVal arg0 As Object) As String
            If Object.ReferenceEquals(SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, A.a(392254499), Globalization.CultureInfo.CurrentCulture), Nothing) Then
                Dim messageNameNotValid = Message_NameNotValid
            End If
            Return String.Format(_resourceCulture, Message_NameNotValid, arg0)
        End Function

        Public Class ResourceNames
            Public Const Message_DeleteConfirm As String = "Message_DeleteConfirm"
            Public Const Message_DeleteError As String = "Message_DeleteError"
            Public Const Message_NameNotValid As String = "Message_NameNotValid"
            Public Const Message_NotFound As String = "Message_NotFound"
            Public Const Message_Saved As String = "Message_Saved"
            Public Const Message_SaveError As String = "Message_SaveError"
            Public Const Message_VariableNameRequired As String = "Message_VariableNameRequired"
        End Class

    End Class
End Namespace
