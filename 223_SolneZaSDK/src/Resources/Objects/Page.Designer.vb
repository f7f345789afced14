Option Strict On
Option Explicit On

Imports System

Namespace Resources.Objects
    
    '''<summary>
    '''  Provides access to localized strings.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0")>  _
    Public Class Page
        
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        
        Private Shared _internalSyncObject As Object
        
        Private Shared _fullClassName As String = "SolneZa.SDK.Resources.Objects.Page"
        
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
                    Global.System.Threading.Monitor.Enter(Global.SolneZa.SDK.Resources.Objects.Page.InternalSyncObject)
                    Try 
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager("SolneZa.SDK.Resources.Objects.Page", GetType(Page).Assembly))
                        End If
                    Finally
                        Global.System.Threading.Monitor.Exit(Global.SolneZa.SDK.Resources.Objects.Page.InternalSyncObject)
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
        '''  Looks up a localized string similar to Page with id {0} not found on node id {1}..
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
        '''  Looks up a localized string similar to Page with id {0} not found on node id {1}..
        '''</summary>
        Public Shared Function Message_NotFoundFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_NotFound", Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Dim temp As String = Message_NotFound
            End If
            Return String.Format(_resourceCulture, Message_NotFound, arg0, arg1)
        End Function
        
        '''<summary>
        '''  Provides names used by <see cref="Page"/>.
        '''</summary>
        Public Class ResourceNames
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Message_NotFound As String = "Message_NotFound"
            
            Public Sub New()
                MyBase.New
            End Sub
        End Class
    End Class
End Namespace
