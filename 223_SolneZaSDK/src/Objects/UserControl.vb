Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Security
Imports SolneZa.SDK.Service

Namespace Objects
''' <summary>A user control model.</summary>
Public Class UserControl
	Inherits ObjectBase
	Private m_RequiredPermissions() As GroupInfo = Nothing

	''' <summary>Initializes a new instance of the <see cref="UserControl"/> class.</summary>
	Public Sub New()
		EnableCacheForObjectList = True

		TableName = GetTableName(CommonObjectTable.UserControls)
		KeyColumns = GetKeyColumns(CommonObjectTable.UserControls).Split(DefaultKeyColumnSplit)
		SetValue(ColumnName(UserControloption.MODULEID), String.Empty)
		SetValue(ColumnName(UserControloption.ID), -1)

		AdvancedSort.Add(ColumnName(UserControloption.ORDERVIEW))
		AdvancedSort.Add(ColumnName(UserControloption.TABHEADER))

		UseApplicationDataField = False

		SelectColumns.Add(ColumnName(UserControloption.NAME))

		SelectTables.Add(GetTableName(CommonObjectTable.ModuleComponents))
		SelectTables.Add(TableName)

		SelectWhere.Add(GetTableName(CommonObjectTable.ModuleComponents).ColumnName(CommonObjectColumn.UniqueId), ColumnOperator.TableEqual, ColumnName(UserControloption.MODULEID))
		SelectWhere.Add(ColumnName(UserControloption.MODULECOMPID), 1)


		RowStatus = RowStatus.New
	End Sub

	''' <summary>Initializes a new instance of the <see cref="UserControl"/> class.</summary>
	''' <param name="moduleId">The module identifier.</param>
	''' <param name="userControlId">The user control identifier.</param>
	Public Sub New(ByVal moduleId As String, ByVal userControlId As Integer)
		Me.New()
		SetValue(ColumnName(UserControloption.MODULEID), moduleId)
		SetValue(ColumnName(UserControloption.ID), userControlId)
		ValidateKeys()
		If Not Find() Then Throw New Exception(Resources.Objects.UserControl.Message_NotFoundFormat(moduleId, userControlId))
	End Sub

	''' <summary>Gets the module identifier.</summary>
	''' <value>The module identifier.</value>
	Public ReadOnly Property ModuleId() As String
		Get
			Return GetStringValue(ColumnName(UserControloption.MODULEID))
		End Get
	End Property

	''' <summary>Gets the user control identifier.</summary>
	''' <value>The user control identifier.</value>
	Public ReadOnly Property UserControlId() As Integer
		Get
			Return GetIntegerValue(ColumnName(UserControloption.ID), -1)
		End Get
	End Property

	''' <summary>Gets the user control path.</summary>
	''' <value>The user control path.</value>
	Public ReadOnly Property UserControlPath() As String
		Get
			Return GetStringValue(ColumnName(UserControloption.USERCONTROLPATH))
		End Get
	End Property

	''' <summary>Gets the type.</summary>
	''' <value>The type.</value>
	Public ReadOnly Property [Type]() As String
		Get
			Return GetStringValue(ColumnName(UserControloption.TYPE))
		End Get
	End Property

	''' <summary>Gets the tab header.</summary>
	''' <value>The tab header.</value>
	Public ReadOnly Property TabHeader() As String
		Get
			Return GetStringValue(ColumnName(UserControloption.TABHEADER))
		End Get
	End Property

	''' <summary>Gets the component identifier.</summary>
	''' <value>The component identifier.</value>
	Public ReadOnly Property ComponentId() As Integer
		Get
			Return GetIntegerValue(ColumnName(UserControloption.MODULECOMPID), 0)
		End Get
	End Property

	''' <summary>Gets a value indicating whether this instance is tab.</summary>
	''' <value><c>true</c> if this instance is tab; otherwise, <c>false</c>.</value>
	Public ReadOnly Property IsTab() As Boolean
		Get
			Return GetIntegerValue(ColumnName(UserControloption.ISTAB), 0).Equals(1)
		End Get
	End Property

	''' <summary>Gets a value indicating whether [tab post back].</summary>
	''' <value><c>true</c> if [tab post back]; otherwise, <c>false</c>.</value>
	Public ReadOnly Property TabPostBack() As Boolean
		Get
			Return GetIntegerValue(ColumnName(UserControloption.TABPOSTBACK), 0).Equals(1)
		End Get
	End Property

	''' <summary>Gets the view order.</summary>
	''' <value>The view order.</value>
	Public ReadOnly Property ViewOrder() As Integer
		Get
			Return GetIntegerValue(ColumnName(UserControloption.ORDERVIEW), -1)
		End Get
	End Property

	''' <summary>Gets a value indicating whether this <see cref="UserControl" /> is enabled.</summary>
	''' <value><c>true</c> if enabled; otherwise, <c>false</c>.</value>
	Public ReadOnly Property Enabled() As Boolean
		Get
			Return GetIntegerValue(ColumnName(UserControloption.ENABLED), 0).Equals(1)
		End Get
	End Property

	''' <summary>Gets the required permissions.</summary>
	''' <value>The required permissions.</value>
	Public ReadOnly Property RequiredPermissions() As GroupInfo()
		Get
			If m_RequiredPermissions Is Nothing Then
				Dim parser As New PermissionsParser(GetStringValue(ColumnName(UserControloption.PERMISSION)))
				m_RequiredPermissions = parser.Groups
			End If
			Return m_RequiredPermissions
		End Get
	End Property

	Public Shared Overloads Function GetUserControls(moduleId As String, type As String) As ObjectList
		Dim db As New UserControl
		Dim where As New WhereList
		where.Add(db.ColumnName(UserControloption.MODULEID), moduleId)
		where.Add(db.ColumnName(UserControloption.TYPE), type)
		Return db.GetObjectList(where)
	End Function

	Public Shared Overloads Function GetUserControls(moduleId As String, type As String, checkPermissions As Boolean) As ObjectList
		Dim userControls As ObjectList = GetUserControls(moduleId, type)
		If checkPermissions Then
			For i As Integer = userControls.Count - 1 To 0 Step -1
				Dim uc As UserControl = DirectCast(userControls.Item(i), UserControl)
				If Not SecurityManager.UserHasGroupPermissions(Session.GetCurrentUser(), uc.RequiredPermissions) Then userControls.RemoveAt(i)
			Next
		End If
		Return userControls
	End Function

	Public Shared Overloads Function GetUserControls(type As String) As ObjectList
		Dim db As New UserControl
		Dim where As New WhereList
		where.Add(db.ColumnName(UserControloption.TYPE), type)
		Return db.GetObjectList(where)
	End Function

	Public Shared Overloads Function GetUserControls(type As String, checkPermissions As Boolean) As ObjectList
		Dim userControls As ObjectList = GetUserControls(type)
		If checkPermissions Then
			For i As Integer = userControls.Count - 1 To 0 Step -1
				Dim uc As UserControl = DirectCast(userControls.Item(i), UserControl)
				If Not SecurityManager.UserHasGroupPermissions(Session.GetCurrentUser(), uc.RequiredPermissions) Then userControls.RemoveAt(i)
			Next
		End If
		Return userControls
	End Function
End Class
End Namespace
