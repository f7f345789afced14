Imports System.CodeDom.Compiler
Imports System.Threading

Namespace Resources
    <GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Class Site

        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        Private Shared _fullClassName As String = n.a(1787477843)
        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture
        Private Shared _internalSyncObject As Object

        Public Class ResourceNames

            Public Const Home As String = "Home"
            Public Const LogOut As String = "LogOut"
        End Class

        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
                End If
                Return _internalSyncObject
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    Global.System.Threading.Monitor.Enter(InternalSyncObject)
                    Try
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager(n.a(1787477948), GetType(Site).Assembly))
                        End If
                    Finally
                        Global.System.Threading.Monitor.Exit(InternalSyncObject)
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
                _resourceCulture = value
            End Set
        End Property

        Public Shared ReadOnly Property Home() As System.String
            Get
                Dim CustomTranslation As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Global.System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, n.a(1787463352), Global.System.Globalization.CultureInfo.CurrentCulture)
                If CustomTranslation Is Nothing Then
                    Return ResourceManager.GetString(n.a(1787463352), _resourceCulture)
                Else
                    Return CustomTranslation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property LogOut() As System.String
            Get
                Dim CustomTranslation As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Global.System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, n.a(1787477895), Global.System.Globalization.CultureInfo.CurrentCulture)
                If CustomTranslation Is Nothing Then
                    Return ResourceManager.GetString(n.a(1787477895), _resourceCulture)
                Else
                    Return CustomTranslation
                End If
            End Get
        End Property
    End Class
End Namespace
