Option Strict On
Option Explicit On

Imports System

Namespace Resources.Objects
    
    '''<summary>
    '''  Provides access to localized strings.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class Package
        
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        
        Private Shared _internalSyncObject As Object
        
        Private Shared _fullClassName As String = "SolneZa.SDK.Resources.Objects.Package"
        
        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Sub New()
            MyBase.New
        End Sub
        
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
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    Global.System.Threading.Monitor.Enter(Global.SolneZa.SDK.Resources.Objects.Package.InternalSyncObject)
                    Try 
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager("SolneZa.SDK.Resources.Objects.Package", GetType(Package).Assembly))
                        End If
                    Finally
                        Global.System.Threading.Monitor.Exit(Global.SolneZa.SDK.Resources.Objects.Package.InternalSyncObject)
                    End Try
                End If
                Return _resourceManager
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return _resourceCulture
            End Get
            Set
                _resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Are you sure you want to delete this package?.
        '''</summary>
        Public Shared ReadOnly Property Message_DeleteConfirm() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_DeleteConfirm", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Message_DeleteConfirm", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Invalid package id..
        '''</summary>
        Public Shared ReadOnly Property Message_IdNotValid() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_IdNotValid", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Message_IdNotValid", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Package with id {0} not found..
        '''</summary>
        Public Shared ReadOnly Property Message_NotFound() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_NotFound", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Message_NotFound", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Package saved..
        '''</summary>
        Public Shared ReadOnly Property Message_Saved() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_Saved", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Message_Saved", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Package with id {0} not found..
        '''</summary>
        Public Shared Function Message_NotFoundFormat(ByVal arg0 As Object) As String
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_NotFound", Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Dim temp As String = Message_NotFound
            End If
            Return String.Format(_resourceCulture, Message_NotFound, arg0)
        End Function
        
        '''<summary>
        '''  Provides names used by <see cref="Package"/>.
        '''</summary>
        Public Class ResourceNames
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Message_DeleteConfirm As String = "Message_DeleteConfirm"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Message_IdNotValid As String = "Message_IdNotValid"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Message_NotFound As String = "Message_NotFound"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Message_Saved As String = "Message_Saved"
            
            Public Sub New()
                MyBase.New
            End Sub
        End Class
    End Class
End Namespace
