Option Strict On
Option Explicit On

Imports System

Namespace Resources.Objects
    
    '''<summary>
    '''  Provides access to localized strings.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Partial Public Class Role
        
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        
        Private Shared _internalSyncObject As Object
        
        Private Shared _fullClassName As String = "SolneZa.SDK.Resources.Objects.Role"
        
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
                    Global.System.Threading.Monitor.Enter(Global.SolneZa.SDK.Resources.Objects.Role.InternalSyncObject)
                    Try 
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager("SolneZa.SDK.Resources.Objects.Role", GetType(Role).Assembly))
                        End If
                    Finally
                        Global.System.Threading.Monitor.Exit(Global.SolneZa.SDK.Resources.Objects.Role.InternalSyncObject)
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
        '''  Looks up a localized string similar to Access Denied: {0}.
        '''</summary>
        Public Shared ReadOnly Property Message_AccessDenied() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_AccessDenied", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Message_AccessDenied", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Can&apos;t delete role assigned to users..
        '''</summary>
        Public Shared ReadOnly Property Message_CantDeleteAssignedRole() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_CantDeleteAssignedRole", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Message_CantDeleteAssignedRole", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Can&apos;t delete role with members..
        '''</summary>
        Public Shared ReadOnly Property Message_CantDeleteRoleWithMembers() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_CantDeleteRoleWithMembers", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Message_CantDeleteRoleWithMembers", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Can&apos;t edit role assigned to users..
        '''</summary>
        Public Shared ReadOnly Property Message_CantEditAssignedRole() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_CantEditAssignedRole", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Message_CantEditAssignedRole", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Can&apos;t remove create role permission as long as there are users assigned to this role..
        '''</summary>
        Public Shared ReadOnly Property Message_CantRemoveCreateRolePermission() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_CantRemoveCreateRolePermission", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Message_CantRemoveCreateRolePermission", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Role can&apos;t have create sub administrator permission as long as there are users with it assigned to this role..
        '''</summary>
        Public Shared ReadOnly Property Message_CantRemoveCreateSubAdminPermission() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_CantRemoveCreateSubAdminPermission", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Message_CantRemoveCreateSubAdminPermission", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Role can&apos;t have create user permission as long as there are users with it assigned to this role..
        '''</summary>
        Public Shared ReadOnly Property Message_CantRemoveCreateUserPermission() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_CantRemoveCreateUserPermission", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Message_CantRemoveCreateUserPermission", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Are you sure you want to delete this role?.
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
        '''  Looks up a localized string similar to Error deleting role..
        '''</summary>
        Public Shared ReadOnly Property Message_DeleteError() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_DeleteError", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Message_DeleteError", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Role with id {0} not found..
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
        '''  Looks up a localized string similar to Role saved..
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
        '''  Looks up a localized string similar to Error while saving role..
        '''</summary>
        Public Shared ReadOnly Property Message_SaveError() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_SaveError", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Message_SaveError", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Error while saving role permissions..
        '''</summary>
        Public Shared ReadOnly Property Message_SavePermissionsError() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_SavePermissionsError", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Message_SavePermissionsError", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Access Denied: {0}.
        '''</summary>
        Public Shared Function Message_AccessDeniedFormat(ByVal arg0 As Object) As String
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_AccessDenied", Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Dim temp As String = Message_AccessDenied
            End If
            Return String.Format(_resourceCulture, Message_AccessDenied, arg0)
        End Function
        
        '''<summary>
        '''  Looks up a localized string similar to Role with id {0} not found..
        '''</summary>
        Public Shared Function Message_NotFoundFormat(ByVal arg0 As Object) As String
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_NotFound", Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Dim temp As String = Message_NotFound
            End If
            Return String.Format(_resourceCulture, Message_NotFound, arg0)
        End Function
        
        '''<summary>
        '''  Provides names used by <see cref="Role"/>.
        '''</summary>
        Public Class ResourceNames
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Message_AccessDenied As String = "Message_AccessDenied"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Message_CantDeleteAssignedRole As String = "Message_CantDeleteAssignedRole"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Message_CantDeleteRoleWithMembers As String = "Message_CantDeleteRoleWithMembers"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Message_CantEditAssignedRole As String = "Message_CantEditAssignedRole"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Message_CantRemoveCreateRolePermission As String = "Message_CantRemoveCreateRolePermission"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Message_CantRemoveCreateSubAdminPermission As String = "Message_CantRemoveCreateSubAdminPermission"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Message_CantRemoveCreateUserPermission As String = "Message_CantRemoveCreateUserPermission"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Message_DeleteConfirm As String = "Message_DeleteConfirm"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Message_DeleteError As String = "Message_DeleteError"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Message_NotFound As String = "Message_NotFound"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Message_Saved As String = "Message_Saved"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Message_SaveError As String = "Message_SaveError"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Message_SavePermissionsError As String = "Message_SavePermissionsError"
            
            Public Sub New()
                MyBase.New
            End Sub
        End Class
    End Class
End Namespace
