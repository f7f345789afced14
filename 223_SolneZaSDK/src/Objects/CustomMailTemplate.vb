Imports System.Web
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Misc

Namespace Objects
''' <summary>
''' Mail template row keyed by ModuleId, TemplateId and UserId. A row missing for an owner is built
''' from user 1's copy and is not saved until the caller saves it.
''' </summary>
Public Class CustomMailTemplate
    Inherits ObjectBase

    Private _typeName As String
    Private _defaultVariableSources() As String

    Public Sub New()
        TableName = "CustomMailTemplates"
        ' Tell the object to always user the JOIN below
        SelectTables.Add("CustomMailTemplates")
        ' Every select joins System_Modules on ModuleId and TypeId. TypeName and
        ' AdditionalVariableSources come only from this join and its aliases, so PreSave removes
        ' them.
        SelectTables.Add("System_Modules")
        SelectColumns.Add("CustomMailTemplates.*")
        SelectColumns.Add("System_Modules.ModuleName", SqlFunction.None, "TypeName")
        SelectColumns.Add("System_Modules.DefaultVariableSources", SqlFunction.None, "AdditionalVariableSources")
        ' Tell the object to always user the WHERE param below.  The first param is the column name or a vaule (depending on the operator parameter), second param is the operator, the third param is the value
        SelectWhere.Add("CustomMailTemplates.ModuleId", ColumnOperator.TableEqual, "System_Modules.ModuleId")
        SelectWhere.Add("CustomMailTemplates.TypeId", ColumnOperator.TableEqual, "System_Modules.ModuleTypeId")
        ' Default the sort order
        AdvancedSort.Add("UserId DESC")
        ' Identifies the primary key(s) for the table
        KeyColumns = "ModuleId,TemplateId,UserId".Split(",")
        ' Key defaults
        SetValue("ModuleId", String.Empty)
        ' -1 fails ValidateKeys, so the keys must be set before Find or Save.
        SetValue("TemplateId", -1)
        SetValue("UserId", -1)
        ' Allows GetValue and SetValue to call CustomFields automatically
        UseApplicationDataField = True
        ' Set row status to new
        RowStatus = RowStatus.New
    End Sub

    Public Sub New(moduleId As String, templateId As Integer, userId As Integer)
        Me.New()
        ' Validate the module identifier format
        Dim moduleGuid As Guid = New Guid(moduleId)
        ' Templates for user 2 are stored under user 1.
        If userId = 2 Then userId = 1
        ' Set keys
        SetValue("ModuleId", moduleId)
        SetValue("TemplateId", templateId)
        SetValue("UserId", userId)
        ' Validate
        ValidateKeys()
        ' When there is no row, the object stays RowStatus.New with the caller's keys and is
        ' filled from user 1's template.
        If Not Find() Then
            NewCustomMailTemplateInternal(moduleId, templateId)
        End If
    End Sub

    Public Sub New(moduleId As String, templateId As Integer)
        Me.New()

        Dim ownerUserId = 1
        ' Outside a web request, or with no signed-in user, user 1's templates are used.
        If Utility.IsWebEnvironment() AndAlso Session.IsAuthenticated Then
            Dim currentUser = Session.GetCurrentUser
            Select Case currentUser.OwnerId
                Case 1
                    ownerUserId = 1
                Case Else
                    ownerUserId = Security.SecurityManager.GetUserObjectOwner(currentUser.UserId)
            End Select
        End If

        ' Set keys
        SetValue("ModuleId", moduleId)
        SetValue("TemplateId", templateId)
        SetValue("UserId", ownerUserId)
        ' Validate
        ValidateKeys()
        If Not Find() Then
            NewCustomMailTemplateInternal(moduleId, templateId)
        End If
    End Sub

    ''' <summary>
    ''' Copies user 1's template only when it is built in or belongs to the fixed module id.
    ''' Otherwise the object is left with just its keys.
    ''' </summary>
    Private Sub NewCustomMailTemplateInternal(sourceModuleId As String, sourceTemplateId As Integer)
        Dim nObj = New CustomMailTemplate() With {
                .ModuleId = sourceModuleId,
                .TemplateId = sourceTemplateId,
                .UserId = 1
            }
        If nObj.Find Then
            If Not nObj.IsCustom Or nObj.ModuleId = "28CD5337-D4E2-4FBE-88C3-6EC6309BF30F" Then
                TypeId = nObj.TypeId
                Name = nObj.Name
                Enabled = nObj.Enabled
                IsCustom = nObj.IsCustom
                DefaultVariableSources = nObj.DefaultVariableSources
                _typeName = nObj.TypeName
                ' Template is rebuilt from XML on every get, so the recipients are cleared on this
                ' local copy and written back through the setter below.
                Dim t = nObj.Template
                If nObj.IsCustom Then
                    BaseTemplateId = nObj.BaseTemplateId
                End If
                ' Recipient lists are not copied, so a new owner copy starts with no addresses or
                ' roles.
                t.ToEmails.Clear()
                t.ToRoles.Clear()
                t.CcEmails.Clear()
                t.CcRoles.Clear()
                t.BccEmails.Clear()
                t.BccRoles.Clear()
                Template = t
            End If
        End If
    End Sub
    ''' <summary>
    ''' Gets or sets the module ID of the custom mail template.
    ''' </summary>
    ''' <value>
    ''' Unique identifier of the module. This module is "owner" of the template.
    ''' </value>
    ''' <returns>
    ''' String value of the module ID.
    ''' </returns>
    Public Property ModuleId As String
        Get
            Return GetStringValue("ModuleId")
        End Get
        Set(value As String)
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("ModuleId")
            Else
                SetValue("ModuleId", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the template ID of the custom mail template.
    ''' </summary>
    ''' <value>
    ''' Unique identifier of the template.
    ''' </value>
    ''' <returns>
    ''' Integer value of the template ID.
    ''' </returns>
    Public Property TemplateId As Integer
        Get
            Return GetIntegerValue("TemplateId", -1)
        End Get
        Set(value As Integer)
            SetValue("TemplateId", value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the base template ID of the custom mail template.
    ''' </summary>
    ''' <value>
    ''' Unique identifier of the template.
    ''' </value>
    ''' <returns>
    ''' Integer value of the base template ID.
    ''' </returns>
    Public Property BaseTemplateId As Integer
        Get
            Return GetIntegerValue("DefaultTemplateId", -1)
        End Get
        Set(value As Integer)
            SetValue("DefaultTemplateId", value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the user ID.
    ''' </summary>
    ''' <value>
    ''' Unique identifier of the user.
    ''' </value>
    ''' <returns>
    ''' Integer value of the user ID.
    ''' </returns>
    Public Property UserId As Integer
        Get
            Return GetIntegerValue("UserId", -1)
        End Get
        Set(value As Integer)
            SetValue("UserId", value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the template type ID.
    ''' </summary>
    ''' <value>
    ''' Unique identifier of the template type.
    ''' </value>
    ''' <returns>
    ''' Integer value of the template type ID.
    ''' </returns>
    Public Property TypeId As Integer
        Get
            Return GetIntegerValue("TypeId", -1)
        End Get
        Set(value As Integer)
            SetValue("TypeId", value)
        End Set
    End Property

    ''' <summary>
    ''' Gets the template type's name.
    ''' </summary>
    ''' <value>
    ''' Name of the template type.
    ''' </value>
    ''' <returns>
    ''' String value of the template type name.
    ''' </returns>
    Public ReadOnly Property TypeName As String
        Get
            ' _typeName is filled when the object is copied from user 1 and before PreSave drops
            ' the joined column. After that, this value survives the save.
            If _typeName Is Nothing Then
                _typeName = GetStringValue("TypeName")
            End If
            Return _typeName
        End Get
    End Property

    ''' <summary>
    ''' Gets or sets defined default variable sources for the template.
    ''' </summary>
    ''' <value>
    ''' Array of variable sources.
    ''' </value>
    ''' <returns>
    ''' Array of variable sources that are currently assigned to the template.
    ''' </returns>
    Public Property DefaultVariableSources As String()
        Get
            ' Split on commas, e.g. "a,b" gives {"a","b"}. When the column is empty, the joined
            ' alias is used instead, and an empty alias gives a single empty entry.
            If Not String.IsNullOrEmpty(GetStringValue("DefaultVariableSources")) Then _defaultVariableSources = GetStringValue("DefaultVariableSources").Split(",")
            If _defaultVariableSources Is Nothing Then _defaultVariableSources = GetStringValue("AdditionalVariableSources").Split(",")
            Return _defaultVariableSources
        End Get
        Set(value As String())
            _defaultVariableSources = value
            ' Stored joined by commas. Passing Nothing makes String.Join throw
            ' ArgumentNullException.
            SetValue("DefaultVariableSources", String.Join(",", value))
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets name of the mail template.
    ''' </summary>
    ''' <value>
    ''' Name based template.
    ''' </value>
    ''' <returns>
    ''' String value of the template name.
    ''' </returns>
    Public Property Name As String
        Get
            Return GetStringValue("Name")
        End Get
        Set(value As String)
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("Name")
            Else
                SetValue("Name", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets if the template is a custom template or a built in template.
    ''' </summary>
    ''' <value>
    ''' Boolean representation.
    ''' </value>
    ''' <returns>
    ''' Boolean state of if the template is a custom template.
    ''' </returns>
    Public Property IsCustom As Boolean
        Get
            ' Stored as 1 or 0. Any other stored value reads as False.
            Return GetIntegerValue("IsCustom", 0) = 1
        End Get
        Set(value As Boolean)
            SetValue("IsCustom", IIf(value, 1, 0))
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets if the template is Enabled (true) or not (false).
    ''' </summary>
    ''' <value>
    ''' Boolean representation.
    ''' </value>
    ''' <returns>
    ''' Boolean state of if the template is enabled.
    ''' </returns>
    Public Property Enabled As Boolean
        Get
            Return GetIntegerValue("Enabled", 0) = 1
        End Get
        Set(value As Boolean)
            SetValue("Enabled", IIf(value, 1, 0))
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the template message object.
    ''' </summary>
    ''' <value>
    ''' <see cref="SolneZa.SDK.Mail.MailTemplate"/>
    ''' </value>
    ''' <returns>
    ''' Returns a MailTemplate object with the contents of the template.
    ''' </returns>
    Public Property Template As Mail.MailTemplate
        Get
            ' Kept as XML in the application data field. An empty field returns Nothing.
            Dim xmlString As String = CStr(CustomFields("XmlTemplate"))
            If String.IsNullOrEmpty(xmlString) Then Return Nothing
            Return ObjectXml.XmlToObject(xmlString, GetType(Mail.MailTemplate))
        End Get
        Set(value As Mail.MailTemplate)
            Dim xmlString = ObjectXml.ObjectToXml(value)
            CustomFields("XmlTemplate") = xmlString
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets if the template can be created multiple times by the Top Level Owner only.
    ''' </summary>
    ''' <value>
    ''' Boolean representation.
    ''' </value>
    ''' <returns>
    ''' Boolean state.
    ''' </returns>
    Public Property TopLevelOnly As Boolean
        Get
            Return GetIntegerValue("TopLevelOnly", 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue("TopLevelOnly", IIf(value, 1, 0))
        End Set
    End Property

    Protected Overrides Sub ValidateKeys()
        If String.IsNullOrEmpty(ModuleId) Then Throw New ArgumentNullException("ModuleId")
        ' Negative or zero ids are rejected, which includes the -1 defaults.
        If TemplateId <= 0 Then Throw New ArgumentOutOfRangeException("TemplateId")
        If UserId <= 0 Then Throw New ArgumentOutOfRangeException("UserId")
    End Sub

    ''' <summary>
    ''' Values are copied into the fields before the columns are removed, so TypeName and
    ''' DefaultVariableSources still answer after the save.
    ''' </summary>
    Protected Overrides Function PreSave() As Boolean
        If ObjectData.Columns.Contains("TypeName") Then
            If String.IsNullOrEmpty(_typeName) Then
                _typeName = GetStringValue("TypeName")
            End If
            ObjectData.Columns.Remove("TypeName")
        End If
        If ObjectData.Columns.Contains("AdditionalVariableSources") Then
            If _defaultVariableSources Is Nothing Then
                _defaultVariableSources = GetStringValue("AdditionalVariableSources").Split(",")
            End If
            ObjectData.Columns.Remove("AdditionalVariableSources")
        End If
        Return MyBase.PreSave
    End Function

    ''' <summary>
    ''' Built-in templates of user 1, plus every user 1 template of the fixed module, whether custom
    ''' or not.
    ''' </summary>
    Public Shared Function GetDefaultMailTemplates() As ObjectList
        Dim obj = New CustomMailTemplate
        Dim userWhere = New WhereList
        userWhere.Add("UserId", 1)
        Dim enabledWhere = New WhereList With {.Operator = WhereOperator.OR}
        enabledWhere.Add("IsCustom", 0)
        enabledWhere.Add("CustomMailTemplates.ModuleId", "28CD5337-D4E2-4FBE-88C3-6EC6309BF30F")
        Dim whereGroup = New WhereGroup From {userWhere, enabledWhere}
        Return obj.GetObjectList(whereGroup)
    End Function

    ''' <summary>
    ''' Needs a current session user. Unlike the two-argument constructor, there is no web or
    ''' sign-in check.
    ''' </summary>
    Public Shared Function GetCustomMailTemplates() As ObjectList
        Dim ownerUserId = 1
        Dim currentUser = Session.GetCurrentUser
        Select Case currentUser.OwnerId
            Case 1
                ownerUserId = 1
            Case Else
                ownerUserId = Security.SecurityManager.GetUserObjectOwner(currentUser.UserId)
        End Select
        Return GetCustomMailTemplates(ownerUserId)
    End Function

    Public Shared Function GetCustomMailTemplates(userId As Integer) As ObjectList
        Return GetCustomMailTemplates(userId, Nothing, -1)
    End Function

    Public Shared Function GetCustomMailTemplatesBasedOnId(ownerId As Integer, moduleId As String, baseTemplateId As Integer) As ObjectList
        If ownerId <> 1 AndAlso ownerId <> 2 Then
            ' Security checks are skipped only while the owner user loads. Finally restores the
            ' earlier setting even if the load throws.
            Dim oldSkip = GlobalSkipSecurityCheck
            Try
                GlobalSkipSecurityCheck = True
                Dim ownerUser = New User(ownerId)
                Select Case ownerUser.OwnerId
                    Case 1, 2
                        ownerId = 1
                    Case Else
                        ownerId = Security.SecurityManager.GetUserObjectOwner(ownerUser.UserId)
                End Select
            Finally
                GlobalSkipSecurityCheck = oldSkip
            End Try
        End If
        Dim obj = New CustomMailTemplate
        Dim ownerWhere = New WhereList
        ' User 2 maps to user 1 here as in the constructor.
        If ownerId = 2 Then ownerId = 1
        ownerWhere.Add("UserId", ownerId)
        If Not (String.IsNullOrEmpty(moduleId)) Then
            ownerWhere.Add("CustomMailTemplates.ModuleId", moduleId)
        End If
        ' Ids of zero or below add no base template filter.
        If baseTemplateId > 0 Then
            ownerWhere.Add("DefaultTemplateId", baseTemplateId)
        End If
        Return obj.GetObjectList(ownerWhere)
    End Function

    ''' <summary>
    ''' Returns the owner's stored rows plus unsaved copies of defaults the owner lacks. The copies
    ''' are marked NewModified so a save inserts them under userId.
    ''' </summary>
    Public Shared Function GetCustomMailTemplates(userId As Integer, moduleId As String, typeId As Integer) As ObjectList
        Dim obj = New CustomMailTemplate
        Dim ownerWhere = New WhereList
        If userId = 2 Then userId = 1
        ownerWhere.Add("UserId", userId)
        If Not(String.IsNullOrEmpty(moduleId)) Then
            ownerWhere.Add("CustomMailTemplates.ModuleId", moduleId)
        End If
        If typeId > 0 Then
            ownerWhere.Add("CustomMailTemplates.TypeId", typeId)
        End If
        Dim ml As ObjectList = obj.GetObjectList(ownerWhere)
        Dim defaultTemplates = GetDefaultMailTemplates()
        For Each defaultTemplate As CustomMailTemplate In defaultTemplates
            ' TopLevelOnly defaults are never copied to an owner.
            If Not defaultTemplate.TopLevelOnly AndAlso
                    ml.FindByKey(defaultTemplate.ModuleId, defaultTemplate.TemplateId, userId) Is Nothing Then
                ' And binds tighter than OrElse. With no module and no type filter, every missing
                ' default is added. Otherwise a default must match both moduleId and typeId, so a
                ' module filter with typeId below 1 adds none.
                If String.IsNullOrEmpty(moduleId) And typeId < 1 OrElse
                            (defaultTemplate.ModuleId = moduleId And defaultTemplate.TypeId = typeId) Then
                    defaultTemplate.UserId = userId
                    defaultTemplate.RowStatus = RowStatus.NewModified
                    ml.Add(defaultTemplate)
                End If
            End If
        Next
        Return ml
    End Function

    ''' <summary>
    ''' The result is cached per page load in PageLoadVariables. A Nothing result is not cached, so
    ''' the query string is read again on the next call.
    ''' </summary>
    Public Shared Function GetSelectedCustomMailTemplate() As CustomMailTemplate
        Dim pv = Utility.PageLoadVariables

        If pv.Item("SelectedCustomMailTemplate") Is Nothing Then
            Dim queryModuleId = HttpContext.Current.Request.QueryString("ModuleId")
            If Not String.IsNullOrEmpty(queryModuleId) Then
                ' A malformed ModuleId throws FormatException here.
                Dim moduleGuid As New System.Guid(queryModuleId)
            End If
            ' A missing TemplateId converts to 0 and makes the method return Nothing. A
            ' non-numeric value throws InvalidCastException.
            Dim queryTemplateId As Integer = CInt(HttpContext.Current.Request.QueryString("TemplateId"))
            If Not String.IsNullOrEmpty(queryModuleId) And queryTemplateId > 0 Then
                pv.Item("SelectedCustomMailTemplate") = New CustomMailTemplate(queryModuleId, queryTemplateId)
                Return pv.Item("SelectedCustomMailTemplate")
            Else
                Return Nothing
            End If
        Else
            Return pv.Item("SelectedCustomMailTemplate")
        End If
    End Function

End Class
End Namespace
