Namespace Resources.Objects
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0")>  _
    Public Class ExternalDownloadExtractOptions
        
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        
        Private Shared _internalSyncObject As Object
        
        Private Shared _fullClassName As String = "SolneZa.GameHosting.SDK.Objects.ExternalDownloadExtractOptions"
        
        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject,Nothing) Then
                    Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object(),Nothing)
                End If
                Return _internalSyncObject
            End Get
        End Property
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager,Nothing) Then
                        SyncLock  InternalSyncObject
                        If Object.ReferenceEquals(_resourceManager,Nothing) Then
                            Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager("SolneZa.GameHosting.SDK.Resources.Objects.ExternalDownloadExtractOptions", GetType(ExternalDownloadExtractOptions).Assembly))
                        End If
                        End SyncLock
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
        
        Public Shared ReadOnly Property DontExtract() As String
            Get
                Dim temp = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "DontExtract", Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(temp, Nothing) Then
                    Return ResourceManager.GetString("DontExtract", _resourceCulture)
                Else
                    Return temp
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property ExtractToGameInstalls() As String
            Get
                Dim temp = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "ExtractToGameInstalls", Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(temp, Nothing) Then
                    Return ResourceManager.GetString("ExtractToGameInstalls", _resourceCulture)
                Else
                    Return temp
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property ExtractToSubFolder() As String
            Get
                Dim temp = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "ExtractToSubFolder", Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(temp, Nothing) Then
                    Return ResourceManager.GetString("ExtractToSubFolder", _resourceCulture)
                Else
                    Return temp
                End If
            End Get
        End Property
        
        Public Class ResourceNames
            
            Public Const DontExtract As String = "DontExtract"
            
            Public Const ExtractToGameInstalls As String = "ExtractToGameInstalls"
            
            Public Const ExtractToSubFolder As String = "ExtractToSubFolder"
            
            Public Sub New()
                MyBase.New
            End Sub
        End Class
    End Class
End Namespace
