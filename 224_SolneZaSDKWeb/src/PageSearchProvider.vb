' Supplies the page-level search combo box for several Core admin pages. Initialize sets up the
' combo's empty message and web-service method for the current page, and GetPageSearchItems
' answers each load-on-demand request by choosing one query method from MenuKey and PageID. Each
' query method switches the shared database connection into virtual (paged) mode and sets the row
' window from the items already shown and the page size. It then runs one object lookup, turns
' each result into an item whose attributes carry a target page and link, and restores the
' connection's mode in a Finally block. ProcessResults then fills in the status message, the
' end-of-items flag and the item array, and the page size must be stored in _itemCount before any
' query method runs.
Imports System.Web
Imports System.Web.UI
Imports Telerik.Web.UI
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Language
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Web.UI.Page
Imports User = SolneZa.SDK.Objects.User
Imports Server = SolneZa.SDK.Objects.Server

''' <summary>
''' Implements the page search contract for Core pages. Initialize and GetPageSearchItems test the
''' same page IDs, so adding a page means extending both If chains in step.
''' </summary>
Public Class PageSearchProvider
    Implements IPageSearchProvider

    ''' <summary>
    ''' Page size for the current request. GetPageSearchItems copies it from the context's
    ''' ItemsPerRequest, and every query method reads it as VirtualRowCount, so it only holds a
    ''' meaningful value after that assignment.
    ''' </summary>
    Private _itemCount As Integer

    ''' <summary>
    ''' Reads the module key, page ID and page size from the combo's request context and picks a
    ''' query by page: users for 3 and 13, roles for 6 and 10, servers for 18, server IPs for 21 and
    ''' datacenters for 32. Any other module or page falls through to an empty RadComboBoxData with
    ''' no items and no message.
    ''' </summary>
    Public Function GetPageSearchItems(context As RadComboBoxContext) As RadComboBoxData Implements IPageSearchProvider.GetPageSearchItems
        Dim moduleId As String = CStr(context("MenuKey"))
        Dim pageId As Integer = CInt(context("PageID"))
        ' Stored before dispatch because the query methods take their row count from this field
        ' rather than from the context.
        _itemCount = CInt(context("ItemsPerRequest"))

        If moduleId = "Core" And (pageId = 3 Or pageId = 13) Then
            Return QueryUsers(context)
        ElseIf moduleId = "Core" And (pageId = 6 Or pageId = 10) Then
            Return QueryRoles(context)
        ElseIf moduleId = "Core" And pageId = 18 Then
            Return QueryServers(context)
        ElseIf moduleId = "Core" And pageId = 21 Then
            Return QueryServerIps(context)
        ElseIf moduleId = "Core" And pageId = 32 Then
            Return QueryDatacenters(context)
        End If

        Return New RadComboBoxData
    End Function

    ''' <summary>
    ''' Prepares the combo for a page by setting the prompt text for that page's entity. For the
    ''' user, role and server IP pages it also appends the menu item's query string to the web
    ''' service method, so later item requests carry the page's arguments. The server (18) and
    ''' datacenter (32) pages get only the message.
    ''' </summary>
    Public Sub Initialize(sender As Object, e As PageSearchProviderInitiazeArgs) Implements IPageSearchProvider.Initialize
        If e.ModuleId = "Core" And (e.PageId = 3 Or e.PageId = 13) Then
            e.ComboBox.EmptyMessage = SDK.Web.Resources.PageSearchProvider.PageUserSearch_EmptyMessage
            AddQueryStringToMethod(e.ComboBox, e.MenuItem)
        ElseIf e.ModuleId = "Core" And (e.PageId = 6 Or e.PageId = 10) Then
            e.ComboBox.EmptyMessage = SDK.Web.Resources.PageSearchProvider.PageRoleSearch_EmptyMessage
            AddQueryStringToMethod(e.ComboBox, e.MenuItem)
        ElseIf e.ModuleId = "Core" And e.PageId = 18 Then
            e.ComboBox.EmptyMessage = SDK.Web.Resources.PageSearchProvider.PageServerSearch_EmptyMessage
        ElseIf e.ModuleId = "Core" And e.PageId = 21 Then
            e.ComboBox.EmptyMessage = SDK.Web.Resources.PageSearchProvider.PageServerIpSearch_EmptyMessage
            AddQueryStringToMethod(e.ComboBox, e.MenuItem)
        ElseIf e.ModuleId = "Core" And e.PageId = 32 Then
            e.ComboBox.EmptyMessage = SDK.Web.Resources.PageSearchProvider.PageDatacenterSearch_EmptyMessage
        End If
    End Sub

    ''' <summary>
    ''' Builds one page of user matches for the typed text. With no selected user the search is
    ''' limited to GetMyUsers, and with one it calls GetAllUsers with that user's ID. Each item
    ''' links to the Users page (PageID 2) with the user ID filled into the UserID placeholder.
    ''' </summary>
    Private Function QueryUsers(context As RadComboBoxContext) As RadComboBoxData
        Dim dbConnection As IDatabaseProvider = Utility.Page.DatabaseConnection
        Dim query As SDK.Objects.ObjectList
        Dim i As Integer
        Dim uri As UriBuilder
        Dim objUser As User
        Dim data As RadComboBoxData
        Dim item As RadComboBoxItemData
        Dim items As List(Of RadComboBoxItemData)

        ' The connection is shared with the page, so its virtual mode is saved here and restored
        ' in Finally, even when the query throws.
        Dim originalVirtualMode As Boolean = dbConnection.VirtualMode
        Try
            Utility.Page.DatabaseConnection.VirtualMode = True
            data = New RadComboBoxData
            ' The offset is the number of items the combo already holds. After 10 loaded items
            ' with a page size of 10, the next request asks for rows 10 to 19.
            dbConnection.VirtualRowOffset = CULng(context.NumberOfItems)
            dbConnection.VirtualRowCount = CULng(_itemCount)

            Dim redirectTemplate As String
            Dim redirectUrl As String
            If User.GetSelectedUser Is Nothing Then
                query = User.GetMyUsers(context.Text)
            Else
                query = User.GetAllUsers(context.Text, Objects.User.GetSelectedUser.UserId, False)
            End If

            ' The builder's query holds the format placeholders. It is copied out as the template
            ' and then cleared, so Path alone becomes LinkUrl.
            uri = GetPageUrl()
            With uri
                redirectTemplate = .Query
                .Query = String.Empty
                redirectUrl = .Path
            End With

            ' Capacity equals the returned count. The loop casts every entry to User, so the list
            ' must contain only users.
            items = New List(Of RadComboBoxItemData)(query.Count)
            For i = 0 To query.Count - 1
                objUser = CType(query.Item(i), User)
                item = New RadComboBoxItemData
                item.Text = objUser.UserName
                item.Value = CStr(objUser.UserId)
                item.Attributes("MenuKey") = "Core"
                item.Attributes("PageID") = "2"
                item.Attributes("LinkUrl") = redirectUrl
                ' String.Format replaces {0} in the template with the user ID, so user 42 turns
                ' UserID={0} into UserID=42.
                item.Attributes("QueryArgs") = String.Format(redirectTemplate, objUser.UserId)
                items.Add(item)
            Next

            ' Sets the message, end flag and items on data before it is returned.
            ProcessResults(dbConnection, context, data, items)
            Return data
        Finally
            dbConnection.VirtualMode = originalVirtualMode
        End Try
    End Function

    ''' <summary>
    ''' Chooses the role source by who is searching: roles for the selected user, roles of a
    ''' SubAdmin's users, or the current user's own roles. The branch also decides the link target,
    ''' which is ServerRoles with PageID 11 when a user is selected and Roles with PageID 7
    ''' otherwise.
    ''' </summary>
    Private Function QueryRoles(context As RadComboBoxContext) As RadComboBoxData
        Dim dbConnection As IDatabaseProvider = Utility.Page.DatabaseConnection
        Dim query As SDK.Objects.ObjectList
        Dim uri As UriBuilder
        Dim i As Integer
        Dim objRole As SDK.Objects.Role
        Dim data As RadComboBoxData
        Dim item As RadComboBoxItemData
        Dim items As List(Of RadComboBoxItemData)
        ' Defaults to False, so only the selected-user branch switches the links to the server
        ' role page.
        Dim showServerRole As Boolean

        Dim originalVirtualMode As Boolean = dbConnection.VirtualMode
        Try
            Utility.Page.DatabaseConnection.VirtualMode = True
            data = New RadComboBoxData
            dbConnection.VirtualRowOffset = CULng(context.NumberOfItems)
            dbConnection.VirtualRowCount = CULng(_itemCount)

            Dim redirectTemplate As String
            Dim redirectUrl As String
            If Not User.GetSelectedUser Is Nothing Then
                query = Objects.Role.GetRoles(context.Text, Objects.User.GetSelectedUser.UserId)
                showServerRole = True
            ElseIf Session.GetCurrentUser.UserType = UserType.SubAdmin Then
                query = Objects.Role.GetMyUserRoles(context.Text)
            Else
                query = Objects.Role.GetMyRoles(context.Text)
            End If

            If showServerRole Then
                uri = GetServerRoleUrl()
            Else
                uri = GetRoleUrl()
            End If

            With uri
                redirectTemplate = .Query
                .Query = String.Empty
                redirectUrl = .Path
            End With

            items = New List(Of RadComboBoxItemData)(query.Count)
            For i = 0 To query.Count - 1
                objRole = CType(query.Item(i), Objects.Role)
                item = New RadComboBoxItemData
                item.Text = objRole.Name
                item.Value = CStr(objRole.RoleId)
                item.Attributes("MenuKey") = "Core"
                If showServerRole Then
                    item.Attributes("PageID") = "11"
                Else
                    item.Attributes("PageID") = "7"
                End If
                item.Attributes("LinkUrl") = redirectUrl
                ' Both role templates take the role ID as {0} and the owner ID as {1}. Role 5
                ' owned by 3 gives RoleID=5&OwnerID=3, followed by the template's fixed ViewMode.
                item.Attributes("QueryArgs") = String.Format(redirectTemplate, objRole.RoleId, objRole.OwnerId)
                items.Add(item)
            Next
            ProcessResults(dbConnection, context, data, items)
            Return data
        Finally
            dbConnection.VirtualMode = originalVirtualMode
        End Try
    End Function

    ''' <summary>
    ''' Searches servers by the typed text and links each hit to the Server page with PageID 20.
    ''' Unlike users and roles, this lookup does not depend on a selected user.
    ''' </summary>
    Private Function QueryServers(context As RadComboBoxContext) As RadComboBoxData
        Dim dbConnection As IDatabaseProvider = Utility.Page.DatabaseConnection
        Dim query As SDK.Objects.ObjectList
        Dim uri As UriBuilder
        Dim i As Integer
        Dim objServer As Server
        Dim data As RadComboBoxData
        Dim item As RadComboBoxItemData
        Dim items As List(Of RadComboBoxItemData)

        Dim originalVirtualMode As Boolean = dbConnection.VirtualMode
        Try
            Utility.Page.DatabaseConnection.VirtualMode = True
            data = New RadComboBoxData
            dbConnection.VirtualRowOffset = CULng(context.NumberOfItems)
            dbConnection.VirtualRowCount = CULng(_itemCount)

            ' Called after the virtual row window is set, so the lookup returns only the requested
            ' page.
            query = Server.GetServers(context.Text)

            Dim redirectTemplate As String
            Dim redirectUrl As String
            uri = GetServerUrl()

            With uri
                redirectTemplate = .Query
                .Query = String.Empty
                redirectUrl = .Path
            End With

            items = New List(Of RadComboBoxItemData)(query.Count)
            For i = 0 To query.Count - 1
                objServer = CType(query.Item(i), Server)
                item = New RadComboBoxItemData
                item.Text = objServer.Name
                item.Value = CStr(objServer.ServerId)
                item.Attributes("MenuKey") = "Core"
                item.Attributes("PageID") = "20"
                item.Attributes("LinkUrl") = redirectUrl
                item.Attributes("QueryArgs") = String.Format(redirectTemplate, objServer.ServerId)
                items.Add(item)
            Next

            ProcessResults(dbConnection, context, data, items)
            Return data
        Finally
            dbConnection.VirtualMode = originalVirtualMode
        End Try
    End Function

    ''' <summary>
    ''' Lists the IPs of the currently selected server that match the typed text.
    ''' Server.GetSelectedServer must return a server here, because its ServerId is read directly.
    ''' </summary>
    Private Function QueryServerIps(context As RadComboBoxContext) As RadComboBoxData
        Dim dbConnection As IDatabaseProvider = Utility.Page.DatabaseConnection
        Dim i As Integer
        Dim objServerIp As ServerIp
        Dim query As SDK.Objects.ObjectList
        Dim uri As UriBuilder
        Dim data As RadComboBoxData
        Dim item As RadComboBoxItemData
        Dim items As List(Of RadComboBoxItemData)

        Dim originalVirtualMode As Boolean = dbConnection.VirtualMode
        Try
            Utility.Page.DatabaseConnection.VirtualMode = True
            data = New RadComboBoxData
            dbConnection.VirtualRowOffset = CULng(context.NumberOfItems)
            dbConnection.VirtualRowCount = CULng(_itemCount)
            query = ServerIp.GetIps(context.Text, Server.GetSelectedServer.ServerId, 0)

            uri = GetServerIpUrl()
            Dim redirectTemplate As String
            Dim redirectUrl As String

            With uri
                redirectTemplate = .Query
                .Query = String.Empty
                redirectUrl = .Path
            End With

            items = New List(Of RadComboBoxItemData)(query.Count)
            For i = 0 To query.Count - 1
                objServerIp = CType(query.Item(i), ServerIp)
                item = New RadComboBoxItemData

                item.Text = objServerIp.IpAddress
                ' The IP string serves as both text and value, since the item has no numeric key.
                item.Value = objServerIp.IpAddress
                item.Attributes("MenuKey") = "Core"
                item.Attributes("PageID") = "43"
                item.Attributes("LinkUrl") = redirectUrl
                ' Links use the IP's own ServerId and address, filling ServerID={0}&IpAddress={1}.
                item.Attributes("QueryArgs") = String.Format(redirectTemplate, objServerIp.ServerId, objServerIp.IpAddress)
                items.Add(item)
            Next

            ProcessResults(dbConnection, context, data, items)
            Return data
        Finally
            dbConnection.VirtualMode = originalVirtualMode
        End Try
    End Function

    ''' <summary>
    ''' Searches datacenters by the typed text and links each one to the Datacenter page with PageID
    ''' 31 and the ID in DatacenterID.
    ''' </summary>
    Private Function QueryDatacenters(context As RadComboBoxContext) As RadComboBoxData
        Dim dbConnection As IDatabaseProvider = Utility.Page.DatabaseConnection
        Dim query As SDK.Objects.ObjectList
        Dim uri As UriBuilder
        Dim i As Integer
        Dim objDatacenter As Datacenter
        Dim data As RadComboBoxData
        Dim item As RadComboBoxItemData
        Dim items As List(Of RadComboBoxItemData)

        Dim originalVirtualMode As Boolean = dbConnection.VirtualMode
        Try
            Utility.Page.DatabaseConnection.VirtualMode = True
            data = New RadComboBoxData
            dbConnection.VirtualRowOffset = CULng(context.NumberOfItems)
            dbConnection.VirtualRowCount = CULng(_itemCount)

            query = Datacenter.GetDatacenters(context.Text)

            Dim redirectTemplate As String
            Dim redirectUrl As String
            uri = GetDatacenterUrl()

            With uri
                redirectTemplate = .Query
                .Query = String.Empty
                redirectUrl = .Path
            End With

            items = New List(Of RadComboBoxItemData)(query.Count)
            For i = 0 To query.Count - 1
                objDatacenter = CType(query.Item(i), Datacenter)
                item = New RadComboBoxItemData
                item.Text = objDatacenter.Name
                item.Value = CStr(objDatacenter.DatacenterId)
                item.Attributes("MenuKey") = "Core"
                item.Attributes("PageID") = "31"
                item.Attributes("LinkUrl") = redirectUrl
                item.Attributes("QueryArgs") = String.Format(redirectTemplate, objDatacenter.DatacenterId)
                items.Add(item)
            Next

            ProcessResults(dbConnection, context, data, items)
            Return data
        Finally
            dbConnection.VirtualMode = originalVirtualMode
        End Try
    End Function

    ''' <summary>
    ''' Builds the user detail link. Callers read only Path and Query, so the scheme, host and port
    ''' copied from the current request never reach the items. The query keeps its {0} placeholder
    ''' for String.Format, and HttpContext.Current must be available.
    ''' </summary>
    Private Function GetPageUrl() As UriBuilder
        Dim url As String = Utility.Page.ResolveUrl("~/Core/Users.aspx")
        Dim uri As New UriBuilder
        uri.Scheme = HttpContext.Current.Request.Url.Scheme
        uri.Host = HttpContext.Current.Request.Url.Host
        uri.Port = HttpContext.Current.Request.Url.Port
        uri.Path = url
        uri.Query = "UserID={0}"
        Return uri
    End Function

    ''' <summary>
    ''' Role link template with role ID and owner ID placeholders and ViewMode=Users.
    ''' GetServerRoleUrl differs only in its page and in ViewMode=Servers.
    ''' </summary>
    Private Function GetRoleUrl() As UriBuilder
        Dim url As String = Utility.Page.ResolveUrl("~/Core/Roles.aspx")
        Dim uri As New UriBuilder
        uri.Scheme = HttpContext.Current.Request.Url.Scheme
        uri.Host = HttpContext.Current.Request.Url.Host
        uri.Port = HttpContext.Current.Request.Url.Port
        uri.Path = url
        uri.Query = "RoleID={0}&OwnerID={1}&ViewMode=Users"
        Return uri
    End Function

    Private Function GetServerRoleUrl() As UriBuilder
        Dim url As String = Utility.Page.ResolveUrl("~/Core/ServerRoles.aspx")
        Dim uri As New UriBuilder
        uri.Scheme = HttpContext.Current.Request.Url.Scheme
        uri.Host = HttpContext.Current.Request.Url.Host
        uri.Port = HttpContext.Current.Request.Url.Port
        uri.Path = url
        uri.Query = "RoleID={0}&OwnerID={1}&ViewMode=Servers"
        Return uri
    End Function

    Private Function GetServerUrl() As UriBuilder
        Dim url As String = Utility.Page.ResolveUrl("~/Core/Server.aspx")
        Dim uri As New UriBuilder
        uri.Scheme = HttpContext.Current.Request.Url.Scheme
        uri.Host = HttpContext.Current.Request.Url.Host
        uri.Port = HttpContext.Current.Request.Url.Port
        uri.Path = url
        uri.Query = "ServerID={0}"
        Return uri
    End Function

    ''' <summary>
    ''' Two placeholders, which QueryServerIps fills with the server ID and then the IP address.
    ''' </summary>
    Private Function GetServerIpUrl() As UriBuilder
        Dim url As String = Utility.Page.ResolveUrl("~/Core/ServerIp.aspx")
        Dim uri As New UriBuilder
        uri.Scheme = HttpContext.Current.Request.Url.Scheme
        uri.Host = HttpContext.Current.Request.Url.Host
        uri.Port = HttpContext.Current.Request.Url.Port
        uri.Path = url
        uri.Query = "ServerID={0}&IpAddress={1}"
        Return uri
    End Function

    Private Function GetDatacenterUrl() As UriBuilder
        Dim url As String = Utility.Page.ResolveUrl("~/Core/Datacenter.aspx")
        Dim uri As New UriBuilder
        uri.Scheme = HttpContext.Current.Request.Url.Scheme
        uri.Host = HttpContext.Current.Request.Url.Host
        uri.Port = HttpContext.Current.Request.Url.Port
        uri.Path = url
        uri.Query = "DatacenterID={0}"
        Return uri
    End Function

    ''' <summary>
    ''' Appends the text after '?' in the menu item's NavigateUrl to the combo's web service method
    ''' name. With Method GetItems and NavigateUrl Users.aspx?Mode=1 the result is GetItems_Mode=1,
    ''' or GetItems(Mode=1) when the service path contains js. A URL with no '?' or more than one
    ''' splits into a token count other than two and is left alone.
    ''' </summary>
    Public Shared Sub AddQueryStringToMethod(combo As RadComboBox, menuItem As RadMenuItem)
        If String.IsNullOrEmpty(menuItem.NavigateUrl) = False Then
            Dim tokens() As String = menuItem.NavigateUrl.Split("?"c)
            If tokens.Length = 2 Then
                ' Skips when the query text is already in the method name, so calling this again
                ' for the same combo does not append it twice.
                If combo.WebServiceSettings.Method.IndexOf(tokens(1)) = -1 Then
                    If (combo.WebServiceSettings.Path.IndexOf("js") = -1) Then
                        combo.WebServiceSettings.Method = String.Format(
                                "{0}_{1}" _
                                , combo.WebServiceSettings.Method _
                                , tokens(1))

                    Else
                        combo.WebServiceSettings.Method = String.Format(
                                "{0}({1})" _
                                , combo.WebServiceSettings.Method _
                                , tokens(1))

                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns one page of items into the combo response. When the provider reports a total, the
    ''' message shows processed against found rows, and the list ends once loaded plus new items
    ''' equal that total. Otherwise the message shows only the processed count and a short page
    ''' marks the end. Any exception is written to the console and swallowed, leaving data partly or
    ''' wholly unset.
    ''' </summary>
    Public Shared Sub ProcessResults(connection As IDatabaseProvider, context As RadComboBoxContext, data As RadComboBoxData, result As List(Of RadComboBoxItemData))
        Try
            ' Rows shown so far are the offset set from NumberOfItems plus this page, so an offset
            ' of 10 with 7 new items gives 17.
            Dim processedCount As ULong = Convert.ToUInt64(connection.VirtualRowOffset + result.Count)
            If connection.SupportsVirtualRowsFound Then
                Dim foundCount As ULong = connection.VirtualRowsFound
                ' Zero matches ends paging at once with the no-results message.
                If foundCount = 0 Then
                    data.Message = SDK.Web.Resources.PageSearchProvider.PageSearch_NoResults
                    data.EndOfItems = True
                Else
                    data.Message = SDK.Web.Resources.PageSearchProvider.PageSearch_VirtualCountFormat( _
                        1, processedCount, foundCount)
                End If

                ' With 17 found, 10 already loaded and 7 new, 10 + 7 = 17, so the combo is told
                ' there are no more items.
                If foundCount = (context.NumberOfItems + result.Count) Then
                    data.EndOfItems = True
                End If
            Else
                ' Without a total, only a first request with no rows counts as no results. An
                ' empty later page still gets the count message.
                If context.NumberOfItems = 0 And result.Count = 0 Then
                    data.Message = SDK.Web.Resources.PageSearchProvider.PageSearch_NoResults
                    data.EndOfItems = True
                Else
                    data.Message = SDK.Web.Resources.PageSearchProvider.PageSearch_UnknownVirtualCountFormat( _
                        1, processedCount)

                    ' A page shorter than ItemsPerRequest means the source ran out, so with 10 per
                    ' request and 4 returned, paging ends. A full final page leaves EndOfItems
                    ' unset until a later request returns fewer rows.
                    If result.Count < CInt(context("ItemsPerRequest")) Then
                        data.EndOfItems = True
                    End If
                End If
            End If
            ' Items are attached last, after the message and end flag are decided.
            data.Items = result.ToArray()
        Catch ex As Exception
            System.Console.WriteLine(ex.ToString())
        End Try
    End Sub
End Class
