Option Strict On
Option Explicit On
Imports System
Imports System.Globalization
Namespace Resources.Objects
<System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
 System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Public Class DynamicFormItemType
    
    Private Shared _resourceManager As Global.System.Resources.ResourceManager
    
    Private Shared _internalSyncObject As Object
    
    Private Shared _fullClassName As String = "SolneZa.SDK.Resources.Objects.DynamicFormItemType"
    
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
                        Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager(A.a(392256122), GetType(DynamicFormItemType).Assembly))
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
    
    Public Shared ReadOnly Property BlankRow() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392256113), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392256113), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property CheckBox() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392256096), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392256096), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property ComboBox() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392256019), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392256019), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Header() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392256002), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392256002), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property MaskedTextBox() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392256055), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392256055), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property MultiSelectList() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392256035), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392256035), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property NumericTextBox() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255949), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392255949), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property RepeatSection() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255990), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392255990), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property SortableList() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255970), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392255970), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property TextBox() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255889), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392255889), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Class ResourceNames
        
        Public Const BlankRow As String = "BlankRow"
        
        Public Const CheckBox As String = "CheckBox"
        
        Public Const ComboBox As String = "ComboBox"
        
        Public Const Header As String = "Header"
        
        Public Const MaskedTextBox As String = "MaskedTextBox"
        
        Public Const MultiSelectList As String = "MultiSelectList"
        
        Public Const NumericTextBox As String = "NumericTextBox"
        
        Public Const RepeatSection As String = "RepeatSection"
        
        Public Const SortableList As String = "SortableList"
        
        Public Const TextBox As String = "TextBox"
        
    End Class
    
End Class
End Namespace
