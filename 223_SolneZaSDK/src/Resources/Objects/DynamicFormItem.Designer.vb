Option Strict On
Option Explicit On

Imports System

Namespace Resources.Objects


    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Class DynamicFormItem

        Private Shared _resourceManager As Global.System.Resources.ResourceManager

        Private Shared _internalSyncObject As Object

        Private Shared _fullClassName As String = A.a(392256217)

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
                            Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager(A.a(392256229), GetType(DynamicFormItem).Assembly))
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

        Public Shared ReadOnly Property Message_DynamicFormItemNotFound() As String
            Get
                Dim tempString As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, A.a(392256152), Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(tempString, Nothing) Then
                    Return ResourceManager.GetString(A.a(392256152), _resourceCulture)
                Else
                    Return tempString
                End If
            End Get
        End Property

        Public Shared Function Message_DynamicFormItemNotFoundFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object) As String
            If Object.ReferenceEquals(SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, A.a(392256152), Globalization.CultureInfo.CurrentCulture), Nothing) Then
                Dim messageDynamicFormItemNotFound = Message_DynamicFormItemNotFound
            End If
            Return String.Format(_resourceCulture, Message_DynamicFormItemNotFound, arg0, arg1, arg2, arg3)
        End Function

        Public Class ResourceNames
            Public Const Message_DynamicFormItemNotFound As String = "Message_DynamicFormItemNotFound"
        End Class

    End Class
End Namespace
