Option Strict On
Option Explicit On
Imports System
Imports System.Globalization
Namespace Resources.Objects
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Public Class Language
    
    Private Shared _resourceManager As Global.System.Resources.ResourceManager
    
    Private Shared _internalSyncObject As Object
    
    Private Shared _fullClassName As String = "SolneZa.SDK.Resources.Objects.Language"
    
    Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture
    
    Public Shared ReadOnly Property InternalSyncObject() As Object
        Get
            If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
            End If
            Return _internalSyncObject
        End Get
    End Property
    
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(_resourceManager, Nothing) Then
                Global.System.Threading.Monitor.Enter(InternalSyncObject)
                Try 
                    If Object.ReferenceEquals(_resourceManager, Nothing) Then
                        Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager(A.a(392255804), GetType(Language).Assembly))
                    End If
                Finally
                    Global.System.Threading.Monitor.Exit(InternalSyncObject)
                End Try
            End If
            Return _resourceManager
        End Get
    End Property
    
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return _resourceCulture
        End Get
        Set
            _resourceCulture = value
        End Set
    End Property
    
    Public Shared ReadOnly Property Message_CategoryNotFound() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255795), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392255795), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_ColumnNotFound() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255698), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392255698), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_DeleteLanguageConfirm() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255735), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392255735), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_IconNotFound() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255635), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392255635), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_LanguageCreated() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255670), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392255670), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_LanguageExists() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255576), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392255576), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_LanguageImported() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255613), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392255613), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_LanguageImportedUpdated() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255516), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392255516), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_LanguageImportFileRequired() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255542), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392255542), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_LanguageNotFound() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392257487), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392257487), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_LanguageSaved() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392257518), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392257518), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_PageNotFound() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392257426), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392257426), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_WebFormItemPropertyNotFound() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392257465), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392257465), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared Function Message_CategoryNotFoundFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object) As String
        Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255795), CultureInfo.CurrentCulture)
            
        If Object.ReferenceEquals(translatedText, Nothing) Then
            Dim tmpTranslatedText As String = Message_CategoryNotFound
        End If
        
        Return String.Format(_resourceCulture, Message_CategoryNotFound, New Object() {arg0, arg1, arg2})
    End Function
    
    Public Shared Function Message_ColumnNotFoundFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object) As String
        Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255698), CultureInfo.CurrentCulture)
            
        If Object.ReferenceEquals(translatedText, Nothing) Then
            Dim tmpTranslatedText As String = Message_ColumnNotFound
        End If
        
        Return String.Format(_resourceCulture, Message_ColumnNotFound, New Object() {arg0, arg1, arg2})
    End Function
    
    Public Shared Function Message_IconNotFoundFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object) As String
        Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255635), CultureInfo.CurrentCulture)
            
        If Object.ReferenceEquals(translatedText, Nothing) Then
            Dim tmpTranslatedText As String = Message_IconNotFound
        End If
        
        Return String.Format(_resourceCulture, Message_IconNotFound, New Object() {arg0, arg1, arg2, arg3})
    End Function
    
    Public Shared Function Message_LanguageExistsFormat(ByVal arg0 As Object) As String
        Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255576), CultureInfo.CurrentCulture)
            
        If Object.ReferenceEquals(translatedText, Nothing) Then
            Dim tmpTranslatedText As String = Message_LanguageExists
        End If
        
        Return String.Format(_resourceCulture, Message_LanguageExists, New Object() {arg0})
    End Function
    
    Public Shared Function Message_LanguageImportedFormat(ByVal arg0 As Object) As String
        Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255613), CultureInfo.CurrentCulture)
            
        If Object.ReferenceEquals(translatedText, Nothing) Then
            Dim tmpTranslatedText As String = Message_LanguageImported
        End If
        
        Return String.Format(_resourceCulture, Message_LanguageImported, New Object() {arg0})
    End Function
    
    Public Shared Function Message_LanguageImportedUpdatedFormat(ByVal arg0 As Object) As String
        Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255516), CultureInfo.CurrentCulture)
            
        If Object.ReferenceEquals(translatedText, Nothing) Then
            Dim tmpTranslatedText As String = Message_LanguageImportedUpdated
        End If
        
        Return String.Format(_resourceCulture, Message_LanguageImportedUpdated, New Object() {arg0})
    End Function
    
    Public Shared Function Message_LanguageNotFoundFormat(ByVal arg0 As Object) As String
        Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392257487), CultureInfo.CurrentCulture)
            
        If Object.ReferenceEquals(translatedText, Nothing) Then
            Dim tmpTranslatedText As String = Message_LanguageNotFound
        End If
        
        Return String.Format(_resourceCulture, Message_LanguageNotFound, New Object() {arg0})
    End Function
    
    Public Shared Function Message_PageNotFoundFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object) As String
        Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392257426), CultureInfo.CurrentCulture)
            
        If Object.ReferenceEquals(translatedText, Nothing) Then
            Dim tmpTranslatedText As String = Message_PageNotFound
        End If
        
        Return String.Format(_resourceCulture, Message_PageNotFound, New Object() {arg0, arg1, arg2})
    End Function
    
    Public Shared Function Message_WebFormItemPropertyNotFoundFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object) As String
        Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392257465), CultureInfo.CurrentCulture)
            
        If Object.ReferenceEquals(translatedText, Nothing) Then
            Dim tmpTranslatedText As String = Message_WebFormItemPropertyNotFound
        End If
        
        Return String.Format(_resourceCulture, Message_WebFormItemPropertyNotFound, New Object() {arg0, arg1, arg2, arg3})
    End Function
    
    Public Class ResourceNames
        
        Public Const Message_CategoryNotFound As String = "Message_CategoryNotFound"
        
        Public Const Message_ColumnNotFound As String = "Message_ColumnNotFound"
        
        Public Const Message_DeleteLanguageConfirm As String = "Message_DeleteLanguageConfirm"
        
        Public Const Message_IconNotFound As String = "Message_IconNotFound"
        
        Public Const Message_LanguageCreated As String = "Message_LanguageCreated"
        
        Public Const Message_LanguageExists As String = "Message_LanguageExists"
        
        Public Const Message_LanguageImported As String = "Message_LanguageImported"
        
        Public Const Message_LanguageImportedUpdated As String = "Message_LanguageImportedUpdated"
        
        Public Const Message_LanguageImportFileRequired As String = "Message_LanguageImportFileRequired"
        
        Public Const Message_LanguageNotFound As String = "Message_LanguageNotFound"
        
        Public Const Message_LanguageSaved As String = "Message_LanguageSaved"
        
        Public Const Message_PageNotFound As String = "Message_PageNotFound"
        
        Public Const Message_WebFormItemPropertyNotFound As String = "Message_WebFormItemPropertyNotFound"
        
    End Class
    
End Class
End Namespace
