Imports System.Web
Imports SolneZa.Helper
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Security

Namespace Objects
''' <summary>An user package model.</summary>
Public Class UserPackage
	Inherits ObjectBase

	Private m_UserName As String = Nothing
	Private m_PackageName As String = Nothing

	''' <summary>Initializes a new instance of the <see cref="UserPackage"/> class.</summary>
	Public Sub New()
		TableName = GetTableName(CommonObjectTable.UserPackages)
		SelectTables.Add(GetTableName(CommonObjectTable.UserPackages))
		SelectTables.Add(GetTableName(CommonObjectTable.Packages))
		SelectTables.Add(GetTableName(CommonObjectTable.Users))

		SelectColumns.Add(ColumnName(UserPackageOption.PACKAGEID))
		SelectColumns.Add(GetTableName(CommonObjectTable.Users).ColumnName(CommonObjectColumn.UserName), SqlFunction.None, A.a(392265498))
		SelectColumns.Add(GetTableName(CommonObjectTable.Packages).ColumnName(PackageOption.NAME), SqlFunction.None, A.a(392259743))

		SelectWhere.Add(ColumnName(UserPackageOption.USERID), ColumnOperator.TableEqual, GetTableName(CommonObjectTable.Users).ColumnName(CommonObjectColumn.UserId))
		SelectWhere.Add(ColumnName(UserPackageOption.PACKAGEID), ColumnOperator.TableEqual, GetTableName(CommonObjectTable.Packages).ColumnName(PackageOption.PACKAGEID))

		KeyColumns = GetKeyColumns(CommonObjectTable.UserPackages).Split
		SetValue(ColumnName(UserPackageOption.USERPACKAGEID), -1)
		SetValue(ColumnName(UserPackageOption.USERID), -1)
		SetValue(ColumnName(UserPackageOption.PACKAGEID), -1)
		DefaultSortColumn = ColumnName(UserPackageOption.USERID)
		UseApplicationDataField = True
		RowStatus = RowStatus.New
	End Sub

	''' <summary>Initializes a new instance of the <see cref="UserPackage"/> class.</summary>
	''' <param name="userPackageId">The user package identifier.</param>
	Public Sub New(userPackageId As Integer)
		Me.New()
		SetValue(ColumnName(UserPackageOption.USERPACKAGEID), userPackageId)
		ValidateKeys()
		If Not Find() Then Throw New Exception(Resources.Objects.Package.Message_NotFoundFormat(UserPackageId))
	End Sub

	''' <summary>Gets or sets the user package identifier.</summary>
	''' <value>The user package identifier.</value>
	Public Property UserPackageId() As Integer
		Get
			Return GetIntegerValue(ColumnName(UserPackageOption.USERPACKAGEID), -1)
		End Get
		Set
			SetValue(ColumnName(UserPackageOption.USERPACKAGEID), Value)
		End Set
	End Property

	''' <summary>Gets or sets the user identifier.</summary>
	''' <value>The user identifier.</value>
	Public Property UserId() As Integer
		Get
			Return GetIntegerValue(ColumnName(UserPackageOption.USERID), -1)
		End Get
		Set
			SetValue(ColumnName(UserPackageOption.USERID), Value)
		End Set
	End Property

	''' <summary>Gets or sets the package identifier.</summary>
	''' <value>The package identifier.</value>
	Public Property PackageId() As Integer
		Get
			Return GetIntegerValue(ColumnName(UserPackageOption.PACKAGEID), -1)
		End Get
		Set
			SetValue(ColumnName(UserPackageOption.PACKAGEID), Value)
		End Set
	End Property

	''' <summary>Gets or sets the package status.</summary>
	''' <value>The package status.</value>
	Public Property Status() As PackageStatus
		Get
			Return CType([Enum].Parse(GetType(PackageStatus), GetIntegerValue(ColumnName(UserPackageOption.PACKAGESTATUS), 2).ToString()), PackageStatus)
		End Get
		Set
			Dim v As Integer = Value
			SetValue(ColumnName(UserPackageOption.PACKAGESTATUS), v)
		End Set
	End Property

	''' <summary>Gets or sets the billing identifier.</summary>
	''' <value>The billing identifier.</value>
	Public Property BillingId() As String
		Get
			Return GetStringValue(ColumnName(UserPackageOption.BILLINGID))
		End Get
		Set
			SetValue(ColumnName(UserPackageOption.BILLINGID), Value)
		End Set
	End Property

	''' <summary>Gets or sets the billing status.</summary>
	''' <value>The billing status.</value>
	Public Property BillingStatus() As BillingStatus
		Get
			Return CType(GetIntegerValue(ColumnName(UserPackageOption.BILLINGSTATUS), Objects.BillingStatus.Active), BillingStatus)
		End Get
		Set
			Dim v As Integer = Value
			SetValue(ColumnName(UserPackageOption.BILLINGSTATUS), v)
		End Set
	End Property

	''' <summary>The user name.</summary>
	''' <value><para>This property is only available if the requester is root.</para></value>
	Public ReadOnly Property UserName() As String
		Get
			If ObjectData.Columns.Contains(A.a(392265498)) AndAlso String.IsNullOrEmpty(m_UserName) Then _
				m_UserName = GetStringValue(A.a(392265498))

			Return m_UserName
		End Get
	End Property

	''' <summary>The package name.</summary>
	''' <value><para>This property is only available if the requester is root.</para></value>
	Public ReadOnly Property PackageName() As String
		Get
			If ObjectData.Columns.Contains(A.a(392259743)) AndAlso String.IsNullOrEmpty(m_PackageName) Then _
				m_PackageName = GetStringValue(A.a(392259743))

			Return m_PackageName
		End Get
	End Property

	Protected Overrides Function PreSave() As Boolean
		' Remove the UserName and PackageName fields since they aren't in the database
		If ObjectData.Columns.Contains(A.a(392265498)) Then
			If String.IsNullOrEmpty(m_UserName) Then m_UserName = GetStringValue(A.a(392265498))
			ObjectData.Columns.Remove(A.a(392265498))
		End If

		If ObjectData.Columns.Contains(A.a(392259743)) Then
			If String.IsNullOrEmpty(m_PackageName) Then m_PackageName = GetStringValue(A.a(392259743))
			ObjectData.Columns.Remove(A.a(392259743))
		End If

		Return MyBase.PreSave()
	End Function

	''' <summary>Suspends this UserPackage.</summary>
	Public Sub Suspend(updateBillingStatus As Boolean)
		Status = PackageStatus.Suspended
		If updateBillingStatus Then BillingStatus = BillingStatus.Suspended
		Save()
		ExecuteModuleCommand(A.a(392277771))
	End Sub

	''' <summary>Unsuspends this UserPackage.</summary>
	Public Sub Unsuspend(updateBillingStatus As Boolean)
		Status = PackageStatus.Active
		If updateBillingStatus Then BillingStatus = BillingStatus.Active
		Save()
		ExecuteModuleCommand(A.a(392277821))
	End Sub

	''' <summary>Validates the keys to make sure that the object will return an expected record.</summary>
	Protected Overrides Sub ValidateKeys()
		If UserPackageId < 1 Then Throw New ArgumentOutOfRangeException(A.a(392265400))
	End Sub

	''' <summary>Gets the user's packages.</summary>
	''' <param name="userId">The user identifier.</param>
	''' <returns>An <see cref="ObjectList"/> that has all user packages for the specified user.</returns>
	Public Shared Function GetUserPackages(userId As Integer) As ObjectList
		Dim db As New UserPackage
		Dim where As New WhereList
		where.Add(db.ColumnName(UserPackageOption.USERID), userId)
		Return db.GetObjectList(where)
	End Function

	Public Shared Function GetAllUserPackages() As ObjectList
		Dim db As New UserPackage
		Dim where As New WhereList
		Return db.GetObjectList(where)
	End Function

	''' <summary>Gets the selected user package.</summary>
	''' <returns>The <see cref="UserPackage"/> object that represents the selected user package.</returns>
	Public Shared Function GetSelectedUserPackage() As UserPackage
		If Utility.PageLoadVariables(ObjectType.UserPackage) Is Nothing Then
			Dim userPackageId As String = HttpContext.Current.Request.QueryString(A.a(392259600))
			If userPackageId IsNot Nothing AndAlso IsNumeric(userPackageId) Then
				Dim userPackage As New UserPackage(CInt(userPackageId))
				Utility.PageLoadVariables(ObjectType.UserPackage) = userPackage

				If User.GetSelectedUser() Is Nothing Then
					If Not Session.IsAuthenticated() OrElse userPackage.UserId <> Session.GetCurrentUser().UserId Then _
						Utility.PageLoadVariables(ObjectType.User) = New User(userPackage.UserId)
				End If

				Return DirectCast(Utility.PageLoadVariables(ObjectType.UserPackage), UserPackage)
			Else
				Return Nothing
			End If
		Else
			Return DirectCast(Utility.PageLoadVariables(ObjectType.UserPackage), UserPackage)
		End If
	End Function

	''' <summary>Gets the user packages for a specified billing identifier.</summary>
	''' <param name="billingId">The billing identifier.</param>
	''' <returns>An <see cref="ObjectList" /> that contains the user packages for a specified billing identifier.</returns>
	Public Shared Function GetUserPackagesByBillingId(billingId As String) As ObjectList
		Dim where As New WhereList
		Dim userPackages As New ObjectList
		Dim db As New UserPackage
		where.Add(db.ColumnName(UserPackageOption.BILLINGID), billingId)
		Return db.GetObjectList(where)
	End Function

End Class

''' <summary>Information about a user's service.</summary>
Public Structure UserServiceInfo
	''' <summary>Gets or sets the unique identifier.</summary>
	''' <value>The unique identifier.</value>
	Public Property UniqueId As String

	''' <summary>Gets or sets the name.</summary>
	''' <value>The name.</value>
	Public Property Name As String

	''' <summary>Gets or sets the URL.</summary>
	''' <value>The URL.</value>
	Public Property Url As String

	''' <summary>Gets or sets the billing status.</summary>
	''' <value>The billing status.</value>
	Public Property BillingStatus As BillingStatus

	''' <summary>Gets or sets a value indicating whether or not the service is disabled.</summary>
	''' <value><c>true</c> if the service is disabled; otherwise, <c>false</c>.</value>
	Public Property Disabled As Boolean

	''' <summary>Initializes a new instance of the <see cref="UserServiceInfo"/> structure.</summary>
	''' <param name="uniqueId">The unique identifier.</param>
	''' <param name="name">The name.</param>
	''' <param name="url">The URL.</param>
	''' <param name="billingStatus">The billing status.</param>
	''' <param name="disabled">if set to <c>true</c> then the service is disabled.</param>
	Public Sub New(uniqueId As String, name As String, url As String, billingStatus As BillingStatus, disabled As Boolean)
		Me.UniqueId = uniqueId
		Me.Name = name
		Me.Url = url
		Me.BillingStatus = billingStatus
		Me.Disabled = disabled
	End Sub
End Structure

''' <summary>User statistics.</summary>
Public Class UserStats
	''' <summary>Gets the number of users.</summary>
	Public TotalUsers As Integer

	''' <summary>Gets the number of active users.</summary>
	''' <value>The number of active users.</value>
	Public ActiveUsers As Integer

	''' <summary>Gets the number of suspended users.</summary>
	Public SuspendedUsers As Integer

	''' <summary>The number of users for each role.</summary>
	Public UsersByRole As SortedDictionary(Of String, Integer)

	''' <summary>Initializes a new instance of the <see cref="UserStats"/> class.</summary>
	Public Sub New()
		UsersByRole = New SortedDictionary(Of String, Integer)
	End Sub
End Class


''' <summary>A user widget model.</summary>
Public Class UserWidget
	Inherits ObjectBase
	Private m_UserControlType As String
	Private m_UserControlPath As String
	Private m_UserControlName As String
	Private m_RequiredPermissions As String

	''' <summary>Initializes a new instance of the <see cref="UserWidget"/> class.</summary>
	Public Sub New()
		EnableCacheForObjectList = True

		TableName = GetTableName(CommonObjectTable.UserWidgets)
		DefaultSortColumn = ColumnName(UserWidgetOption.VIEWORDER)
		KeyColumns = GetKeyColumns(CommonObjectTable.UserWidgets).Split(DefaultKeyColumnSplit)

		SetValue(ColumnName(UserWidgetOption.MODULEID), String.Empty)
		SetValue(ColumnName(UserWidgetOption.USERCONTROLID), -1)
		SetValue(ColumnName(UserWidgetOption.USERID), -1)
		SetValue(ColumnName(UserWidgetOption.VIEWORDER), -1)

		' The widget's own row (its keys, view order and app_data), then its user control's information
		SelectColumns.Add(GetTableName(CommonObjectTable.UserWidgets) & ".*")
		SelectColumns.Add(ColumnName(UserWidgetOption.MODULECOMPID))
		SelectColumns.Add(ColumnName(UserWidgetOption.NAME))
		SelectColumns.Add(ColumnName(UserControloption.TABHEADER))

		SelectColumns.Add(ColumnName(UserControloption.TYPE))
		SelectColumns.Add(ColumnName(UserControloption.USERCONTROLPATH))
		SelectColumns.Add(ColumnName(UserControloption.PERMISSION))

		SelectTables.Add(GetTableName(CommonObjectTable.UserWidgets))
		SelectTables.Add(GetTableName(CommonObjectTable.UserControls))

		SelectWhere.Add(GetTableName(CommonObjectTable.UserControls).ColumnName(UserControloption.MODULEID), ColumnOperator.TableEqual, TableName.ColumnName(UserControloption.MODULEID))
		SelectWhere.Add(GetTableName(CommonObjectTable.UserControls).ColumnName(UserControloption.ID), ColumnOperator.TableEqual, TableName.ColumnName(UserControloption.USERCONTROLID))

		RowStatus = RowStatus.New
	End Sub

	''' <summary>Initializes a new instance of the <see cref="UserWidget" /> class.</summary>
	''' <param name="moduleId">The module identifier.</param>
	''' <param name="userControlId">The user control identifier.</param>
	''' <param name="userId">The user identifier.</param>
	''' <param name="widgetId">The widget identifier.</param>
	Public Sub New(moduleId As String, userControlId As Integer, userId As Integer, widgetId As Integer)
		Me.New()
		SetValue(ColumnName(UserWidgetOption.MODULEID), moduleId)
		SetValue(ColumnName(UserWidgetOption.USERCONTROLID), userControlId)
		SetValue(ColumnName(UserWidgetOption.USERID), userId)
		SetValue(ColumnName(UserWidgetOption.VIEWORDER), widgetId)
		Find()
	End Sub

	''' <summary>Gets or sets the module identifier.</summary>
	''' <value>The module identifier.</value>
	Public Property ModuleId() As String
		Get
			Return GetStringValue(ColumnName(UserWidgetOption.MODULEID))
		End Get
		Set(value As String)
			SetValue(ColumnName(UserWidgetOption.MODULEID), value)
		End Set
	End Property

	''' <summary>Gets or sets the user control identifier.</summary>
	''' <value>The user control identifier.</value>
	Public Property UserControlId() As Integer
		Get
			Return GetIntegerValue(ColumnName(UserWidgetOption.USERCONTROLID), -1)
		End Get
		Set(value As Integer)
			SetValue(ColumnName(UserWidgetOption.USERCONTROLID), value)
		End Set
	End Property

	''' <summary>Gets or sets the user identifier.</summary>
	''' <value>The user identifier.</value>
	Public Property UserId() As Integer
		Get
			Return GetIntegerValue(ColumnName(UserWidgetOption.USERID), -1)
		End Get
		Set(value As Integer)
			SetValue(ColumnName(UserWidgetOption.USERID), value)
		End Set
	End Property

	''' <summary>Gets or sets the widget identifier.</summary>
	''' <value>The widget identifier.</value>
	Public Property WidgetId() As Integer
		Get
			Return GetIntegerValue(ColumnName(UserWidgetOption.VIEWORDER))
		End Get
		Set(value As Integer)
			SetValue(ColumnName(UserWidgetOption.VIEWORDER), value)
		End Set
	End Property

	''' <summary>Gets the path of the user control.</summary>
	''' <value>The path of the user control.</value>
	Public ReadOnly Property UserControlPath() As String
		Get
			If ObjectData.Columns.Contains(ColumnName(UserControloption.USERCONTROLPATH)) Then
				m_UserControlPath = GetStringValue(ColumnName(UserControloption.USERCONTROLPATH))
			Else
				If m_UserControlPath Is Nothing Then m_UserControlPath = String.Empty
			End If

			Return m_UserControlPath
		End Get
	End Property

	''' <summary>Gets the type of the user control.</summary>
	''' <value>The type of the user control.</value>
	Public ReadOnly Property UserControlType() As String
		Get
			If ObjectData.Columns.Contains(ColumnName(UserControloption.[TYPE])) Then
				m_UserControlType = GetStringValue(ColumnName(UserControloption.[TYPE]))
			Else
				If m_UserControlType Is Nothing Then m_UserControlType = String.Empty
			End If

			Return m_UserControlType
		End Get
	End Property

	''' <summary>Gets the name of the user control.</summary>
	''' <value>The name of the user control.</value>
	Public ReadOnly Property Name() As String
		Get
			If ObjectData.Columns.Contains(ColumnName(UserControloption.TABHEADER)) Then
				m_UserControlName = GetStringValue(ColumnName(UserControloption.TABHEADER))
			Else
				If m_UserControlName Is Nothing Then m_UserControlName = String.Empty
			End If

			Return m_UserControlName
		End Get
	End Property

	''' <summary>Gets the required permissions.</summary>
	''' <value>The required permissions.</value>
	Public ReadOnly Property RequiredPermissions() As GroupInfo()
		Get
			If ObjectData.Columns.Contains(ColumnName(UserControloption.PERMISSION)) Then
				m_RequiredPermissions = GetStringValue(ColumnName(UserControloption.PERMISSION))
			Else
				If m_RequiredPermissions Is Nothing Then m_RequiredPermissions = String.Empty
			End If

			Return (New PermissionsParser(m_RequiredPermissions)).Groups
		End Get
	End Property

	Protected Overrides Function PreSave() As Boolean
		If ObjectData.Columns.Contains(ColumnName(UserControloption.USERCONTROLPATH)) Then
			m_UserControlPath = GetStringValue(ColumnName(UserControloption.USERCONTROLPATH))
			ObjectData.Columns.Remove(ColumnName(UserControloption.USERCONTROLPATH))
		Else
			If m_UserControlPath Is Nothing Then m_UserControlPath = String.Empty
		End If

		If ObjectData.Columns.Contains(ColumnName(UserControloption.[TYPE])) Then
			m_UserControlType = GetStringValue(ColumnName(UserControloption.[TYPE]))
			ObjectData.Columns.Remove(ColumnName(UserControloption.[TYPE]))
		Else
			If m_UserControlType Is Nothing Then m_UserControlType = String.Empty
		End If

		If ObjectData.Columns.Contains(ColumnName(UserControloption.TABHEADER)) Then
			m_UserControlName = GetStringValue(ColumnName(UserControloption.TABHEADER))
			ObjectData.Columns.Remove(ColumnName(UserControloption.TABHEADER))
		Else
			If m_UserControlName Is Nothing Then m_UserControlName = String.Empty
		End If

		If ObjectData.Columns.Contains(ColumnName(UserControloption.PERMISSION)) Then
			m_RequiredPermissions = GetStringValue(ColumnName(UserControloption.PERMISSION))
			ObjectData.Columns.Remove(ColumnName(UserControloption.PERMISSION))
		Else
			If m_RequiredPermissions Is Nothing Then m_RequiredPermissions = String.Empty
		End If

		If Me.RowStatus = RowStatus.NewModified Then GenerateKey(ColumnName(UserWidgetOption.VIEWORDER))
		Return MyBase.PreSave()
	End Function

	''' <summary>Gets or sets the zone that the widget is located inside.</summary>
	''' <value>The zone.</value>
	Public Property WidgetZone() As String
		Get
			Dim zone As String = CStr(CustomFields(A.a(392261270)))
			If zone Is Nothing Then zone = A.a(392261249)
			Return zone
		End Get
		Set(value As String)
			CustomFields(A.a(392261270)) = value
		End Set
	End Property

	''' <summary>Gets or sets the widget's index (or position within the zone).</summary>
	''' <value>The index.</value>
	Public Property WidgetIndex() As Integer
		Get
			If CustomFields(A.a(392261292)) Is Nothing Then
				Return 1000
			Else
				Return CInt(CustomFields(A.a(392261292)))
			End If
		End Get
		Set(value As Integer)
			CustomFields(A.a(392261292)) = value
		End Set
	End Property

	''' <summary>Gets or sets a value indicating whether or not the widget is collapsed.</summary>
	''' <value><c>true</c> if collapsed; otherwise, <c>false</c>.</value>
	Public Property WidgetCollapsed() As Boolean
		Get
			Return CBool(CustomFields(A.a(392261204)))
		End Get
		Set(value As Boolean)
			CustomFields(A.a(392261204)) = value
		End Set
	End Property

	''' <summary>Gets the user's widgets.</summary>
	''' <param name="userId">The user identifier.</param>
	''' <returns>An <see cref="ObjectList"/> that contains the widgets for the specified user.</returns>
	Public Shared Function GetUserWidgets(userId As Integer) As ObjectList
		Dim db As New UserWidget
		Dim where As New WhereList
		where.Add(db.ColumnName(UserWidgetOption.USERID), userId)
		Dim list As ObjectList = db.GetObjectList(where)
		list.Sort(New Sorting.ClassSorter(A.a(392261240), Sorting.SortByType.Integer, Sorting.SortDirection.Ascending))
		Return list
	End Function

	''' <summary>Gets the current user's widgets for the specified page.</summary>
	''' <param name="moduleId">The module identifier.</param>
	''' <param name="pageId">The page identifier.</param>
	''' <returns>An <see cref="ObjectList"/> that contains the widgets for the specified page.</returns>
	Public Shared Function GetUserWidgetsForPage(moduleId As String, pageId As Integer) As ObjectList
		Return GetUserWidgetsForPage(moduleId, pageId, Session.GetCurrentUser().UserId)
	End Function

	''' <summary>Gets the user's widgets for the specified page.</summary>
	''' <param name="moduleId">The module identifier.</param>
	''' <param name="pageId">The page identifier.</param>
	''' <param name="userId">The user identifier.</param>
	''' <returns>An <see cref="ObjectList"/> that contains the widgets for the specified page.</returns>
	Public Shared Function GetUserWidgetsForPage(moduleId As String, pageId As Integer, userId As Integer) As ObjectList
		Dim page As String = String.Format(A.a(392261222), moduleId, pageId)
		Dim db As New UserWidget
		Dim where As New WhereList
		where.Add(db.ColumnName(UserWidgetOption.[TYPE]), page)
		where.Add(db.ColumnName(UserWidgetOption.USERID), userId)
		Dim widgets As ObjectList = db.GetObjectList(where)
		widgets.Sort(New Sorting.ClassSorter(A.a(392261240), Sorting.SortByType.Integer, Sorting.SortDirection.Ascending))

		For i As Integer = widgets.Count - 1 To 0 Step -1
			If Not SecurityManager.UserHasGroupPermissions(Session.GetCurrentUser(), DirectCast(widgets.Item(i), UserWidget).RequiredPermissions) Then _
				widgets.RemoveAt(i)
		Next

		Return widgets
	End Function
End Class
End Namespace
