Imports System.Runtime.CompilerServices

Namespace Objects
    ''' <summary>
    ''' Table, key and column names of the tables behind User, Package, UserPackage, UserWidget,
    ''' UserControl and UserMessage, and the PageLoadVariables keys of the current objects.
    ''' </summary>
    Friend Module CommonObjects

        Friend Const DefaultKeyColumnSplit As Char = ","c
        Friend Const CUROBJ As String = "CurrentRole"

        ''' <summary>
        ''' Text of a message of this assembly's resources by key; the key itself when none is held.
        ''' </summary>
        Friend Function GetResourceString(key As String) As String
            Dim text As String = My.Resources.ResourceManager.GetString(key)
            Return If(text, key)
        End Function

        Friend Enum CommonObjectTable
            Users
            Packages
            UserPackages
            UserWidgets
            UserControls
            UserMessages
            ModuleComponents
        End Enum

        Friend Enum CommonObjectColumn
            UserId
            UserName
            UniqueId
        End Enum

        Friend Enum ObjectType
            User
            UserMessage
            UserPackage
        End Enum

        Friend Enum PackageOption
            PACKAGEID
            NAME
        End Enum

        Friend Enum UserPackageOption
            USERPACKAGEID
            USERID
            PACKAGEID
            BILLINGID
            BILLINGSTATUS
            PACKAGESTATUS
        End Enum

        Friend Enum UserWidgetOption
            USERID
            MODULEID
            USERCONTROLID
            VIEWORDER
            MODULECOMPID
            NAME
            TYPE
        End Enum

        Friend Enum UserControloption
            ID
            USERCONTROLID
            MODULEID
            NAME
            USERCONTROLPATH
            TYPE
            TABHEADER
            MODULECOMPID
            ISTAB
            TABPOSTBACK
            ORDERVIEW
            ENABLED
            PERMISSION
        End Enum

        Friend Enum UserMessageOption
            USERID
            MESSAGEID
            SUBJECT
            MESSAGE
            SENTDATE
            ISREAD
            FORCEREAD
        End Enum

        Friend Function GetTableName(table As CommonObjectTable) As String
            Select Case table
                Case CommonObjectTable.Users : Return "tc_users"
                Case CommonObjectTable.Packages : Return "Packages"
                Case CommonObjectTable.UserPackages : Return "tblUserPackages"
                Case CommonObjectTable.UserWidgets : Return "UserWidgets"
                Case CommonObjectTable.UserControls : Return "UserControls"
                Case CommonObjectTable.UserMessages : Return "UserMessages"
                Case Else : Return "ModuleComponents"
            End Select
        End Function

        ''' <summary>
        ''' Key columns of a table, separated by DefaultKeyColumnSplit.
        ''' </summary>
        Friend Function GetKeyColumns(table As CommonObjectTable) As String
            Select Case table
                Case CommonObjectTable.Users : Return "user_id"
                Case CommonObjectTable.Packages : Return "PackageId"
                Case CommonObjectTable.UserPackages : Return "UserPackageId"
                Case CommonObjectTable.UserWidgets : Return "UserId,ModuleId,UserControlId"
                Case CommonObjectTable.UserControls : Return "ModuleId,UserControlId"
                Case CommonObjectTable.UserMessages : Return "UserId,MessageId"
                Case Else : Return "UniqueId"
            End Select
        End Function

        Friend Function ColumnName(column As CommonObjectColumn) As String
            Select Case column
                Case CommonObjectColumn.UserId : Return "user_id"
                Case CommonObjectColumn.UserName : Return "user_name"
                Case Else : Return "UniqueId"
            End Select
        End Function

        Friend Function ColumnName(column As PackageOption) As String
            Return If(column = PackageOption.PACKAGEID, "PackageId", "Name")
        End Function

        Friend Function ColumnName(column As UserPackageOption) As String
            Select Case column
                Case UserPackageOption.USERPACKAGEID : Return "UserPackageId"
                Case UserPackageOption.USERID : Return "UserId"
                Case UserPackageOption.PACKAGEID : Return "PackageId"
                Case UserPackageOption.BILLINGID : Return "BillingId"
                Case UserPackageOption.BILLINGSTATUS : Return "BillingStatus"
                Case Else : Return "PackageStatus"
            End Select
        End Function

        ''' <summary>
        ''' MODULECOMPID, NAME and TYPE are columns of the joined UserControls table.
        ''' </summary>
        Friend Function ColumnName(column As UserWidgetOption) As String
            Select Case column
                Case UserWidgetOption.USERID : Return "UserId"
                Case UserWidgetOption.MODULEID : Return "ModuleId"
                Case UserWidgetOption.USERCONTROLID : Return "UserControlId"
                Case UserWidgetOption.VIEWORDER : Return "ViewOrder"
                Case UserWidgetOption.MODULECOMPID : Return "ComponentId"
                Case UserWidgetOption.TYPE : Return "Type"
                Case Else : Return "Name"
            End Select
        End Function

        Friend Function ColumnName(column As UserControloption) As String
            Select Case column
                Case UserControloption.ID, UserControloption.USERCONTROLID : Return "UserControlId"
                Case UserControloption.MODULEID : Return "ModuleId"
                Case UserControloption.NAME : Return "Name"
                Case UserControloption.USERCONTROLPATH : Return "UserControlPath"
                Case UserControloption.TYPE : Return "Type"
                Case UserControloption.TABHEADER : Return "TabHeader"
                Case UserControloption.MODULECOMPID : Return "ComponentId"
                Case UserControloption.ISTAB : Return "IsTab"
                Case UserControloption.TABPOSTBACK : Return "TabPostBack"
                Case UserControloption.ORDERVIEW : Return "ViewOrder"
                Case UserControloption.ENABLED : Return "Enabled"
                Case Else : Return "RequiredPermissions"
            End Select
        End Function

        Friend Function ColumnName(column As UserMessageOption) As String
            Select Case column
                Case UserMessageOption.USERID : Return "UserId"
                Case UserMessageOption.MESSAGEID : Return "MessageId"
                Case UserMessageOption.SUBJECT : Return "Subject"
                Case UserMessageOption.MESSAGE : Return "Message"
                Case UserMessageOption.SENTDATE : Return "SentDate"
                Case UserMessageOption.ISREAD : Return "IsRead"
                Case Else : Return "ForceRead"
            End Select
        End Function

        Private Function ColumnNameOf(column As [Enum]) As String
            If TypeOf column Is UserControloption Then Return ColumnName(DirectCast(column, UserControloption))
            If TypeOf column Is UserMessageOption Then Return ColumnName(DirectCast(column, UserMessageOption))
            If TypeOf column Is UserWidgetOption Then Return ColumnName(DirectCast(column, UserWidgetOption))
            If TypeOf column Is UserPackageOption Then Return ColumnName(DirectCast(column, UserPackageOption))
            If TypeOf column Is PackageOption Then Return ColumnName(DirectCast(column, PackageOption))
            Return ColumnName(DirectCast(column, CommonObjectColumn))
        End Function

        ''' <summary>
        ''' "table.column" for a column of the given table name.
        ''' </summary>
        <Extension()>
        Friend Function ColumnName(tableName As String, column As [Enum]) As String
            Return tableName & "." & ColumnNameOf(column)
        End Function

        ''' <summary>
        ''' Column name read through an object of the table.
        ''' </summary>
        <Extension()>
        Friend Function ColumnName(obj As ObjectBase, column As [Enum]) As String
            Return ColumnNameOf(column)
        End Function

    End Module

    ''' <summary>
    ''' Keys of the selected objects: the PageLoadVariables entry and the query string parameter.
    ''' </summary>
    Friend NotInheritable Class GlobalMessages
        Friend Const SelectedRole As String = "SelectedRole"
        Friend Const SectionId As String = "section"
    End Class
End Namespace
