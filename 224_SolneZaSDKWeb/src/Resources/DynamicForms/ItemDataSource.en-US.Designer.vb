Option Strict On
Option Explicit On


Namespace Resources.DynamicForms
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class ItemDataSource
        
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        
        Private Shared _internalSyncObject As Object
        
        Private Shared _fullClassName As String = Global.SolneZa.Language.Utilities.GetClassName(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.FullName)
        
        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture
        
        Public Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the object used to synchronize access to the ResourceManager.
        '''</summary>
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
                    Global.System.Threading.Monitor.Enter(Global.SolneZa.SDK.Web.Resources.DynamicForms.ItemDataSource.InternalSyncObject)
                    Try
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager("SolneZa.SDK.Web.Resources.DynamicForms.ItemDataSource", GetType(ItemDataSource).Assembly))
                        End If
                    Finally
                        Global.System.Threading.Monitor.Exit(Global.SolneZa.SDK.Web.Resources.DynamicForms.ItemDataSource.InternalSyncObject)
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
        '''  Looks up a localized string similar to Custom List.
        '''</summary>
        Public Shared ReadOnly Property CustomList() As String
            Get
                Const resourceName As String = "CustomList"
                Dim translated As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, resourceName, System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translated, Nothing) Then
                    Return ResourceManager.GetString(resourceName, _resourceCulture)
                Else
                    Return translated
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to File System.
        '''</summary>
        Public Shared ReadOnly Property FileSystem() As String
            Get
                Const resourceName As String = "FileSystem"
                Dim translated As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, resourceName, System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translated, Nothing) Then
                    Return ResourceManager.GetString(resourceName, _resourceCulture)
                Else
                    Return translated
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Defines convenient constants for use as resource names.
        '''</summary>
        Public Class ResourceNames
            
            '''<summary>
            '''  The resource name for localization and translation: Custom List
            '''</summary>
            Public Const CustomList As String = "CustomList"
            
            '''<summary>
            '''  The resource name for localization and translation: File System
            '''</summary>
            Public Const FileSystem As String = "FileSystem"
            
            '''<summary>
            '''  Creates a new ResourceNames object.
            '''</summary>
            Public Sub New()
                MyBase.New
            End Sub
        End Class
    End Class
End Namespace
