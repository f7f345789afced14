Imports System.ComponentModel
Imports System.Globalization
Imports System.Threading
Imports SolneZa.SDK.Language
Imports System.Resources

Namespace Resources.Objects
  '''<summary>
  '''  A strongly-typed resource class, for looking up localized strings, etc.
  '''</summary>
  <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
   Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0")> _
  Public Class GameLink

    Private Shared _resourceManager As Global.System.Resources.ResourceManager
    Private Shared _internalSyncObject As Object
    Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture


    Private Shared _fullClassName As String = "SolneZa.GameHosting.SDK.Resources.Objects.GameLink"

    Public Shared ReadOnly Property InternalSyncObject() As Object
      Get
        If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
          Dim objNewInstance As New Object()
          Interlocked.CompareExchange(_internalSyncObject, objNewInstance, Nothing)
        End If
        Return _internalSyncObject
      End Get
    End Property

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
      Get
        If Object.ReferenceEquals(_resourceManager, Nothing) Then
          SyncLock InternalSyncObject
            If Object.ReferenceEquals(_resourceManager, Nothing) Then
              Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager("SolneZa.GameHosting.SDK.Resources.Objects.GameLink", GetType(GameLink).Assembly))
            End If
          End SyncLock
        End If
        Return _resourceManager
      End Get
    End Property

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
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
        Dim strResourceText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_DeleteConfirm", CultureInfo.CurrentCulture)
        If strResourceText Is Nothing Then
          Return ResourceManager.GetString("Message_DeleteConfirm", _resourceCulture)
        Else
          Return strResourceText
        End If
      End Get
    End Property

    Public Shared ReadOnly Property Message_DeleteError() As String
      Get
        Dim strResourceText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_DeleteError", CultureInfo.CurrentCulture)
        If strResourceText Is Nothing Then
          Return ResourceManager.GetString("Message_DeleteError", _resourceCulture)
        Else
          Return strResourceText
        End If
      End Get
    End Property

    Public Shared ReadOnly Property Message_NotFound() As String
      Get
        Dim strResourceText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_NotFound", CultureInfo.CurrentCulture)
        If strResourceText Is Nothing Then
          Return ResourceManager.GetString("Message_NotFound", _resourceCulture)
        Else
          Return strResourceText
        End If
      End Get
    End Property

    Public Shared ReadOnly Property Message_Saved() As String
      Get
        Dim strResourceText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_Saved", CultureInfo.CurrentCulture)
        If strResourceText Is Nothing Then
          Return ResourceManager.GetString("Message_Saved", _resourceCulture)
        Else
          Return strResourceText
        End If
      End Get
    End Property

    Public Shared ReadOnly Property Message_SaveError() As String
      Get
        Dim strResourceText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_SaveError", CultureInfo.CurrentCulture)
        If strResourceText Is Nothing Then
          Return ResourceManager.GetString("Message_SaveError", _resourceCulture)
        Else
          Return strResourceText
        End If
      End Get
    End Property

    Public Shared Function Message_NotFoundFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
      If Object.ReferenceEquals(SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_NotFound", CultureInfo.CurrentCulture), Nothing) Then
        Dim strTemp As String = Message_NotFound
      End If
      Return String.Format(_resourceCulture, Message_NotFound, arg0, arg1)
    End Function

    Public Shared ReadOnly Property Message_LinkId() As String
        Get
            Dim temp = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_LinkId", Globalization.CultureInfo.CurrentCulture)
            If object.ReferenceEquals(temp, Nothing) Then
                Return ResourceManager.GetString("Message_LinkId", _resourceCulture)
            Else
                Return temp
            End If
        End Get
    End Property

    Public Shared ReadOnly Property Message_ModId() As String
        Get
            Dim temp = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_ModId", Globalization.CultureInfo.CurrentCulture)
            If object.ReferenceEquals(temp, Nothing) Then
                Return ResourceManager.GetString("Message_ModId", _resourceCulture)
            Else
                Return temp
            End If
        End Get
    End Property

    Public Shared ReadOnly Property Validator_CategoryId() As String
        Get
            Dim temp = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Validator_CategoryId", Globalization.CultureInfo.CurrentCulture)
            If object.ReferenceEquals(temp, Nothing) Then
                Return ResourceManager.GetString("Validator_CategoryId", _resourceCulture)
            Else
                Return temp
            End If
        End Get
    End Property

    Public Shared ReadOnly Property Validator_URL() As String
        Get
            Dim temp = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Validator_URL", Globalization.CultureInfo.CurrentCulture)
            If object.ReferenceEquals(temp, Nothing) Then
                Return ResourceManager.GetString("Validator_URL", _resourceCulture)
            Else
                Return temp
            End If
        End Get
    End Property

    Public Class ResourceNames
      Public Const Message_DeleteConfirm As String = "Message_DeleteConfirm"
      Public Const Message_DeleteError As String = "Message_DeleteError"
      Public Const Message_NotFound As String = "Message_NotFound"
      Public Const Message_Saved As String = "Message_Saved"
      Public Const Message_SaveError As String = "Message_SaveError"
    End Class
  End Class
End Namespace
