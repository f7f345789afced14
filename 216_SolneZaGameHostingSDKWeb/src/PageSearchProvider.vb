Imports System.Collections.Generic
Imports Telerik.Web.UI
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.UriBuilder
Imports System.IO
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK
Imports SolneZa.SDK.Web
Imports SolneZa.SDK.Web.UI

''' <summary>
''' Page search provider for the game hosting pages.
''' </summary>
Public Class PageSearchProvider
    Implements SolneZa.SDK.Web.UI.Page.IPageSearchProvider

    ' Variables
    Private NumberOfItems As Integer

    ''' <summary>
    ''' Initializes the search combo box.
	''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Initialize arguments</param>
    Sub Initialize(ByVal sender As Object, _
                   ByVal e As SolneZa.SDK.Web.UI.Page.PageSearchProviderInitiazeArgs) Implements SolneZa.SDK.Web.UI.Page.IPageSearchProvider.Initialize

        ' Game Page
        If e.ModuleId = "gameHosting" And e.PageId = 1 Then
            ' Set Empty message
            e.ComboBox.EmptyMessage = Resources.PageSearchProvider.PageGameSearch_EmptyMessage

            ' TeamSpeak Servers
        ElseIf e.ModuleId = "gameHosting" And e.PageId = 4 Then
            ' Set Empty message
            e.ComboBox.EmptyMessage = Resources.PageSearchProvider.PageTeamSpeakServerSearch_EmptyMessage

            ' Game / Voice Service Page
        ElseIf e.ModuleId = "gameHosting" And (e.PageId = 12 Or e.PageId = 22) Then
            ' Set Empty message
            e.ComboBox.EmptyMessage = Resources.PageSearchProvider.PageServiceSearch_EmptyMessage

            ' Add Query String to the method.
            SolneZa.SDK.Web.PageSearchProvider.AddQueryStringToMethod(e.ComboBox, e.MenuItem)

            ' TeamSpeak Page
        ElseIf e.ModuleId = "gameHosting" And (e.PageId = 13 Or e.PageId = 21) Then
            ' Set Empty message
            e.ComboBox.EmptyMessage = Resources.PageSearchProvider.PageServiceSearch_EmptyMessage

            ' Add Query String to the method.
            SolneZa.SDK.Web.PageSearchProvider.AddQueryStringToMethod(e.ComboBox, e.MenuItem)

            ' Create JS File
            Dim script As HtmlGenericControl = CType(CType(e.ComboBox.Parent, HtmlGenericControl).Controls(0), HtmlGenericControl)
            ' The combo box's parent and that parent's first child must both be
            ' HtmlGenericControl, or the casts above throw InvalidCastException. Doubled braces
            ' come out of String.Format as literal JavaScript braces. {0} becomes the combo box
            ' client ID, so function names are unique per box.
            Dim scriptTemplate As String = "<script type=""text/javascript"">function {0}_Voice_OnClientSelectedIndexChanged(sender, args) {{var request_VoiceServerTypes = $telerik.findButton(""{1}_btnGetGameVoiceTypes"");var args = new Telerik.Web.UI.ButtonCommandEventArgs(request_VoiceServerTypes, args.get_item().get_attributes().getAttribute(""GameId""), request_VoiceServerTypes);request_VoiceServerTypes.click();}}" + _
                                            "function {0}_Voice_OnClientLoaded(sender, args) {{$('#{1}').val('');}};</script>"
            ' The Filter attribute doubles as a marker. The client event handlers and the "Contains"
            ' filter are set only when the attribute is absent, so a box that already carries Filter
            ' gets neither.
            If e.ComboBox.Attributes("Filter") Is Nothing Then
                e.ComboBox.OnClientSelectedIndexChanged = e.ComboBox.ClientID & "_Voice_OnClientSelectedIndexChanged"
                e.ComboBox.OnClientLoad = e.ComboBox.ClientID & "_Voice_OnClientLoaded"
                e.ComboBox.Attributes("Filter") = "Contains"
            End If
            ' The template is formatted twice, with 1 and then 2 for {1}, so both function pairs
            ' are written into the same literal.
            script.Controls.Add(New LiteralControl(String.Format(scriptTemplate, e.ComboBox.ClientID, 1) & String.Format(scriptTemplate, e.ComboBox.ClientID, 2)))
        End If
    End Sub


    ''' <summary>
    ''' Gets the page items.
    ''' </summary>
    ''' <param name="context">The context.</param>
    ''' <returns>Data to display in combo box</returns>
    Function GetPageSearchItems(ByVal context As RadComboBoxContext) As RadComboBoxData Implements SolneZa.SDK.Web.UI.Page.IPageSearchProvider.GetPageSearchItems

        ' Get the ModuleId and TabId
        Dim ModuleId As String = CType(context.Item("ModuleId"), String)
        ' CType of Nothing to Integer gives 0, which matches no page below and returns empty data.
        Dim PageId As Integer = CType(context.Item("PageId"), Integer)
        ' Kept on the instance because every Get...SearchItems helper reads it as the page size.
        ' It must be set before any of them runs.
        Me.NumberOfItems = CInt(context.Item("NumberOfItems"))

        ' Pages 12/22 and 13/21 both reach GetServiceSearchItems. The list returned depends on the
        ' "Filter" context value, not on the page id.
        If ModuleId = "gameHosting" And PageId = 1 Then
            ' Server Search
            Return Me.GetServerSearchItems(context)
            ' TeamSpeak Search
        ElseIf ModuleId = "gameHosting" And PageId = 4 Then
            ' TeamSpeak Server Search
            Return GetTeamSpeakServerSearchItems(context)
        ElseIf ModuleId = "gameHosting" And (PageId = 12 Or PageId = 22) Then
            ' Service Search
            Return GetServiceSearchItems(context)
        ElseIf ModuleId = "gameHosting" And (PageId = 13 Or PageId = 21) Then
            ' TeamSpeak Service Search
            Return GetServiceSearchItems(context)
        Else
            ' Nothing to search
            Return New RadComboBoxData()
        End If
    End Function


    ''' <summary>
    ''' Get Server Search Items
    ''' </summary>
    ''' <param name="context">Context</param>
    ''' <returns>Data to display in combo box</returns>
    Private Function GetServerSearchItems(ByVal context As RadComboBoxContext) As RadComboBoxData

        ' Get the database connection
        Dim database As SolneZa.Interfaces.Database.IDatabaseProvider = SolneZa.SDK.Web.Utility.Page.DatabaseConnection

        ' Save Virtual Mode
        Dim OldVirtualMode As Boolean = database.VirtualMode
        ' Virtual mode pages the next query. The Finally restores the saved value even when the
        ' query or the item building throws, so later queries on this connection are not left
        ' paged.
        Try
            ' Set Virtual Mode
            SolneZa.SDK.Web.Utility.Page.DatabaseConnection.VirtualMode = True

            ' Create Data Object
            Dim RadData As New RadComboBoxData

            ' Set Virtual Rows
            database.VirtualRowOffset = CULng(context.NumberOfItems)
            ' Offset is the count the combo box already shows and count is the page size. For
            ' example, 20 items shown with a page size of 10 fetches rows 20 to 29.
            database.VirtualRowCount = CULng(Me.NumberOfItems)

            ' Get Objects
            Dim Items As SolneZa.SDK.Objects.ObjectList = Game.GetGames(context.Text)

            ' Create url
            Dim BaseUri = Me.GetServerSearchBaseUrl()
            ' UriBuilder.Query returns the query with its leading '?', so QueryString here is
            ' "?SelectedGameId={0}". Only Path is used below, so scheme, host and port never reach
            ' the item.
            Dim QueryString = BaseUri.Query
            BaseUri.Query = String.Empty
            Dim Url = BaseUri.Path

            ' Get Item Data
            Dim comboBoxItems As New List(Of RadComboBoxItemData)(Items.Count)
            ' With no matches the loop does not run, and an empty list still goes to
            ' ProcessResults.
            For i As Integer = 0 To Items.Count - 1
                ' Create Item
                Dim o As Game = CType(Items(i), Game)
                Dim ItemData As New RadComboBoxItemData()
                ItemData.Text = o.NameWithOperatingSystem
                ItemData.Value = CStr(o.GameId)

                ' Add Attributes
                ItemData.Attributes("ModuleId") = "gameHosting"
                ' "1" matches the Games page branch in GetPageSearchItems and Initialize.
                ItemData.Attributes("PageId") = "1"
                ItemData.Attributes("PagePath") = Url
                ' Fills the single placeholder, e.g. GameId 42 gives "?SelectedGameId=42".
                ItemData.Attributes("QueryString") = String.Format(QueryString, o.GameId)

                ' Add to collection
                comboBoxItems.Add(ItemData)
            Next

            ' Process Auto Complete List
            SolneZa.SDK.Web.PageSearchProvider.ProcessResults(database, context, RadData, comboBoxItems)

            ' Return Data
            Return RadData
        Finally
            ' Replace Virtual Mode
            database.VirtualMode = OldVirtualMode
        End Try
    End Function

    ''' <summary>
    ''' Gets the team speak server search items.
    ''' </summary>
    ''' <param name="context">The context.</param>
    ''' <returns>RadComboBoxData.</returns>
    Private Function GetTeamSpeakServerSearchItems(ByVal context As RadComboBoxContext) As RadComboBoxData

        ' Get the database connection
        Dim database As SolneZa.Interfaces.Database.IDatabaseProvider = SolneZa.SDK.Web.Utility.Page.DatabaseConnection

        ' Save Virtual Mode
        Dim OldVirtualMode As Boolean = database.VirtualMode
        ' Same paging pattern as GetServerSearchItems. The Finally restores the caller's virtual
        ' mode.
        Try
            ' Set Virtual Mode
            SolneZa.SDK.Web.Utility.Page.DatabaseConnection.VirtualMode = True

            ' Create Data Object
            Dim RadData As New RadComboBoxData

            ' Set Virtual Rows
            database.VirtualRowOffset = CULng(context.NumberOfItems)
            ' Offset is the items already shown, count is the page size.
            database.VirtualRowCount = CULng(Me.NumberOfItems)

            ' Get Objects
            Dim Items As SolneZa.SDK.Objects.ObjectList = TeamSpeakServer.GetTeamSpeakServers(context.Text)

            ' Create url
            Dim BaseUri = Me.GetTeamSpeakServerSearchBaseUrl()
            ' Holds "?SelectedTeamSpeakServerId={0}", including the '?'.
            Dim QueryString = BaseUri.Query
            BaseUri.Query = String.Empty
            Dim Url = BaseUri.Path

            ' Get Item Data
            Dim comboBoxItems As New List(Of RadComboBoxItemData)(Items.Count)
            For i As Integer = 0 To Items.Count - 1
                ' Create Item
                Dim o As TeamSpeakServer = CType(Items(i), TeamSpeakServer)
                Dim ItemData As New RadComboBoxItemData()
                ItemData.Text = o.NameWithVersion
                ItemData.Value = CStr(o.TeamSpeakId)

                ' Add Attributes
                ItemData.Attributes("ModuleId") = "gameHosting"
                ' "4" matches the TeamSpeak servers page branch.
                ItemData.Attributes("PageId") = "4"
                ItemData.Attributes("PagePath") = Url
                ' TeamSpeakId 3 gives "?SelectedTeamSpeakServerId=3".
                ItemData.Attributes("QueryString") = String.Format(QueryString, o.TeamSpeakId)

                ' Add to collection
                comboBoxItems.Add(ItemData)
            Next

            ' Process Auto Complete List
            SolneZa.SDK.Web.PageSearchProvider.ProcessResults(database, context, RadData, comboBoxItems)

            ' Return Data
            Return RadData

        Finally
            ' Replace Virtual Mode
            database.VirtualMode = OldVirtualMode
        End Try
    End Function

    ''' <summary>
    ''' Gets the service search items.
    ''' </summary>
    ''' <param name="context">The context.</param>
    ''' <returns>RadComboBoxData.</returns>
    Private Function GetServiceSearchItems(ByVal context As RadComboBoxContext) As RadComboBoxData

        ' Get the database connection
        Dim database As SolneZa.Interfaces.Database.IDatabaseProvider = SolneZa.SDK.Web.Utility.Page.DatabaseConnection

        ' Save Virtual Mode
        Dim OldVirtualMode As Boolean = database.VirtualMode

        ' set booleans - Default Game Services
        Dim IsTeamSpeakService As Boolean = False
        ' With no "Filter" in the context both flags stay False and game services are listed.
        Dim IsVoiceService As Boolean = False
        ' A non-numeric Filter makes CInt throw inside the Try. The Finally still restores virtual
        ' mode and the exception propagates.
        Try
            ' Set Virtual Mode
            SolneZa.SDK.Web.Utility.Page.DatabaseConnection.VirtualMode = True

            ' Create Data Object
            Dim RadData As New RadComboBoxData

            ' Set Virtual Rows
            database.VirtualRowOffset = CULng(context.NumberOfItems)
            database.VirtualRowCount = CULng(Me.NumberOfItems)

            ' Load Attributes
            If context.ContainsKey("Filter") Then
                ' Only the value 1 selects TeamSpeak services. Any other number selects voice
                ' services.
                If CInt(context.Item("Filter")) = 1 Then
                    IsTeamSpeakService = True
                Else
                    IsVoiceService = True
                End If
            End If

            ' Get Objects
            Dim Items As SolneZa.SDK.Objects.ObjectList

            ' Create ItemData Object
            Dim comboBoxItems As List(Of RadComboBoxItemData)

            ' Load services and process them
            If IsTeamSpeakService Then
                ' Get Objects
                Items = TeamSpeakService.GetTeamSpeakServices(context.Text)
                ' Capacity is only a size hint. An empty list is still valid.
                comboBoxItems = New List(Of RadComboBoxItemData)(Items.Count)

                ' Create url
                Dim BaseUri = Me.GetTeamSpeakServiceSearchBaseUrl()
                Dim QueryString = BaseUri.Query
                BaseUri.Query = String.Empty
                Dim Url = BaseUri.Path

                ' Go through each item
                For i As Integer = 0 To Items.Count - 1
                    Dim serverInstance As TeamSpeakService = CType(Items(i), TeamSpeakService)

                    Dim ItemData As New RadComboBoxItemData()
                    ItemData.Text = serverInstance.GameShortNameAndConnectionInfo
                    ' Value is the unique service id, not TeamSpeakId, so the selected value
                    ' differs from the id in the query string.
                    ItemData.Value = serverInstance.UniqueServiceId

                    ' Add Attributes
                    ItemData.Attributes("ModuleId") = "gameHosting"
                    ' Always "13", also when the request came from page 21.
                    ItemData.Attributes("PageId") = "13"
                    ItemData.Attributes("PagePath") = Url
                    ' TeamSpeakId fills SelectedServiceId and Port fills SelectedServerId. For
                    ' example, TeamSpeakId 7 and Port 9987 give
                    ' "?SelectedServiceId=7&SelectedServerId=9987".
                    ItemData.Attributes("QueryString") = String.Format(QueryString, serverInstance.TeamSpeakId, serverInstance.Port)

                    ' Add to collection
                    comboBoxItems.Add(ItemData)
                Next
            Else
                ' Get Objects depending on the type.
                If IsVoiceService Then
                    ' Voice and game services share the Service type, so one loop builds items for
                    ' both.
                    Items = Service.GetVoiceServices(context.Text)
                Else
                    Items = Service.GetGameServices(context.Text)
                End If
                ' Capacity is only a size hint. An empty list is still valid.
                comboBoxItems = New List(Of RadComboBoxItemData)(Items.Count)

                ' Create url
                Dim BaseUri = Me.GetServiceSearchBaseUrl()
                Dim QueryString = BaseUri.Query
                BaseUri.Query = String.Empty
                Dim Url = BaseUri.Path

                ' Go through each item
                For i As Integer = 0 To Items.Count - 1
                    Dim serverInstance As Service = CType(Items(i), Service)

                    Dim ItemData As New RadComboBoxItemData()
                    ItemData.Text = serverInstance.ConnectionInfo
                    ItemData.Value = CStr(serverInstance.ServiceId)

                    ' Add Attributes
                    ItemData.Attributes("ModuleId") = "gameHosting"
                    ' Always "12", also for page 22 and for voice services.
                    ItemData.Attributes("PageId") = "12"
                    ItemData.Attributes("PagePath") = Url
                    ItemData.Attributes("QueryString") = String.Format(QueryString, serverInstance.ServiceId)

                    ' Add to collection
                    comboBoxItems.Add(ItemData)
                Next
            End If

            ' Process Auto Complete List
            SolneZa.SDK.Web.PageSearchProvider.ProcessResults(database, context, RadData, comboBoxItems)

            ' Return Data
            Return RadData

        Finally
            ' Replace Virtual Mode
            database.VirtualMode = OldVirtualMode
        End Try

    End Function

    ''' <summary>
    ''' Gets the base URL for server search pages.
    ''' </summary>
    ''' <returns>Server search base URL</returns>
    Private Function GetServerSearchBaseUrl() As System.UriBuilder

        ' Server Search Path
        Const BasePath As String = "~/gameHosting/Games.aspx"

        ' Create Base Uri
        Dim BaseUri As New UriBuilder()
        ' Needs HttpContext.Current, so this only works while serving a request. Scheme, host and
        ' port are copied from the current request URL.
        BaseUri.Scheme = HttpContext.Current.Request.Url.Scheme
        BaseUri.Host = HttpContext.Current.Request.Url.Host
        BaseUri.Port = HttpContext.Current.Request.Url.Port
        ' ResolveUrl turns the "~/" application path into a root-relative path.
        BaseUri.Path = SolneZa.SDK.Web.Utility.Page.ResolveUrl(BasePath)
        ' {0} is filled per item by String.Format. Any other brace added here would break that
        ' call.
        BaseUri.Query = "SelectedGameId={0}"
        Return BaseUri
    End Function

    ''' <summary>
    ''' Gets the base URL for TeamSpeak server search pages.
    ''' </summary>
    ''' <returns>TeamSpeak server search base URL</returns>
    Private Function GetTeamSpeakServerSearchBaseUrl() As System.UriBuilder

        ' TeamSpeak Server Search Path
        Const BasePath As String = "~/gameHosting/TeamSpeakServers.aspx"

        ' Create Base Uri
        Dim BaseUri As New UriBuilder()
        ' Same construction as GetServerSearchBaseUrl, and it also needs a current request.
        BaseUri.Scheme = HttpContext.Current.Request.Url.Scheme
        BaseUri.Host = HttpContext.Current.Request.Url.Host
        BaseUri.Port = HttpContext.Current.Request.Url.Port
        BaseUri.Path = SolneZa.SDK.Web.Utility.Page.ResolveUrl(BasePath)
        ' The single placeholder takes the TeamSpeakId.
        BaseUri.Query = "SelectedTeamSpeakServerId={0}"
        Return BaseUri
    End Function
    ''' <summary>
    ''' Gets the base URL for service search pages.
    ''' </summary>
    ''' <returns>Service search base URL</returns>
    Private Function GetServiceSearchBaseUrl() As System.UriBuilder

        ' Service Search Path
        Const BasePath As String = "~/gameHosting/Servers.aspx"

        ' Create Base Uri
        Dim BaseUri As New UriBuilder()
        ' Same construction as GetServerSearchBaseUrl, and it also needs a current request.
        BaseUri.Scheme = HttpContext.Current.Request.Url.Scheme
        BaseUri.Host = HttpContext.Current.Request.Url.Host
        BaseUri.Port = HttpContext.Current.Request.Url.Port
        BaseUri.Path = SolneZa.SDK.Web.Utility.Page.ResolveUrl(BasePath)
        ' The single placeholder takes the ServiceId.
        BaseUri.Query = "SelectedServiceId={0}"
        Return BaseUri
    End Function


    ''' <summary>
    ''' Gets the base URL for TeamSpeak service search pages.
    ''' </summary>
    ''' <returns>TeamSpeak service search base Uri.</returns>
    Private Function GetTeamSpeakServiceSearchBaseUrl() As System.UriBuilder

        ' Service Search Path
        Const BasePath As String = "~/gameHosting/TeamSpeakServer.aspx"

        ' Create Base Uri
        Dim BaseUri As New UriBuilder()
        ' Same construction as GetServerSearchBaseUrl, and it also needs a current request.
        BaseUri.Scheme = HttpContext.Current.Request.Url.Scheme
        BaseUri.Host = HttpContext.Current.Request.Url.Host
        BaseUri.Port = HttpContext.Current.Request.Url.Port
        BaseUri.Path = SolneZa.SDK.Web.Utility.Page.ResolveUrl(BasePath)
        ' Two placeholders. Every String.Format on this template must pass two arguments, or
        ' FormatException is thrown.
        BaseUri.Query = "SelectedServiceId={0}&SelectedServerId={1}"
        Return BaseUri
    End Function
End Class
