Imports SolneZa.GameHosting.SDK
Imports SolneZa.SDK
Imports SolneZa.SDK.Web.GameHosting.Mvc
Imports SolneZa.SDK.Web.UI
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Web.UI.JQuery
Imports System.Web
Imports SolneZa.SDK.Web.GameHosting
Imports System.Web.Routing
Imports SolneZa.SDK.Collections
Imports SolneZa.SDK.Misc
Partial Class ServiceInformation
    Inherits SolneZa.SDK.Web.UI.UserControl

#Region "Properties"

    ''' <summary>
    ''' Gets/sets the selected service
    ''' </summary>
    Public Property SelectedService() As Service

    ''' <summary>
    ''' Gets/sets if this control should load the selected service from the query string
    ''' </summary>
    Public Property LoadServiceFromQueryString() As Boolean

#End Region

    ''' <summary>
    ''' Handles the Load event of the Page control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs" /> instance containing the event data.</param>
    Public Shadows Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        ' When this is False the host page must set SelectedService before Load; otherwise OnLoad
        ' renders nothing.
        If (Not LoadServiceFromQueryString) Then
            Return
        End If

        Dim serviceId As Integer

        ' A route value named "id" wins over the ServiceId query string when both are present.
        If (Page.RouteData IsNot Nothing AndAlso Page.RouteData.Values.ContainsKey("id")) Then
            ' serviceId stays 0 if the unsecured value is not a whole number within Int32
            ' range.
            Integer.TryParse(SolneZa.SDK.Misc.SecurityTools.UnsecureQueryString(Page.RouteData.Values("id")), serviceId)
        ElseIf (Page.Request.QueryString("ServiceId") IsNot Nothing) Then
            Integer.TryParse(SolneZa.SDK.Misc.SecurityTools.UnsecureQueryString(Page.Request.QueryString("ServiceId")), serviceId)
        Else
            ' With neither source present, serviceId stays 0 past this branch.
            UserHasPermissions(permissions:="{07405876-e8c2-4b24-a774-4ef57f596384,-1,12}{07405876-e8c2-4b24-a774-4ef57f596384,-1,13}", logTamper:=True)
        End If

        Dim svc As Service = Service.Load(serviceId)
        If (svc Is Nothing) Then
            ' If this call returns, SelectedService becomes Nothing and OnLoad skips all
            ' rendering.
            UserHasPermissions(permissions:="{07405876-e8c2-4b24-a774-4ef57f596384,-1,12}{07405876-e8c2-4b24-a774-4ef57f596384,-1,13}", logTamper:=True)
        End If

        SelectedService = svc

    End Sub


    ''' <summary>
    ''' Handles the OnLoad event of the Page.
    ''' </summary>
    ''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ' The base call raises Load, so Page_Load has already set SelectedService by the time of
        ' the check below.
        MyBase.OnLoad(e)

        If SelectedService Is Nothing Then
            Return

        End If

        Dim mgr As IPluginManager = PluginManager.Instance
        Dim module_settings As SolneZa.SDK.Objects.ModuleSetting = mgr.ActiveGamesModule.ModuleSettings

        ' The state is read once, so the meter and the label show the same snapshot.
        Dim liveServerState As ServiceState = Tools.GetServerState(SelectedService)


        ' Set up the meter
        Dim mppb_style As String = ""
        Dim mppb_length As Single = 0
        Dim serverinfo_style As String = ""

        ' A negative count means no player data; LabelCurrentPlayers then keeps its empty text.
        If liveServerState.CurrentPlayers >= 0 AndAlso liveServerState.MaxPlayers >= 0 Then ' if we detected players on the last status query..
            ' VB "/" divides as floating point even for Integers, so 12 of 32 players gives 0.375.
            mppb_length = liveServerState.CurrentPlayers / liveServerState.MaxPlayers
            ' 0.375 gives style="width: 38%;" after rounding to a whole percent.
            serverinfo_style += "style=""width: " & Math.Round(mppb_length * 100, 0).ToString() & "%;"""
            mppb_style = "width: " & Math.Round(mppb_length * 100, 0).ToString() & "%;"
            MeterPlayersBar.Attributes("style") = mppb_style

            ' For 12 of 32 this shows "12/32 Players".
            LabelCurrentPlayers.Text = String.Format("{0}/{1} {2}", liveServerState.CurrentPlayers, liveServerState.MaxPlayers, "Players")
        End If

        ' The table is added to the placeholder for every mod count; with fewer than two mods it
        ' has no rows.
        Dim infoTable As New HtmlTableWrapper
        infoTable.EnableItemPadding = True


        Select Case SelectedService.Collections.Mods.Count
                Case 0
                MeterPlayersBar.Attributes("style") = mppb_style

                Case 1
                ' A single mod is shown through the name, description and thumbnail controls
                ' instead of a table.
                Dim selectedServiceMod As ModInstance = SelectedService.Collections.Mods(0)

                ' Get Mod Thumbnail
                If (selectedServiceMod.Collections.Properties.Get("BACKGROUND-IMAGE") IsNot Nothing) Then
                    ' This only runs when the property exists, so a mod without one keeps the
                    ' image's markup URL.
                    ImageModThumbnailBG.ImageUrl = selectedServiceMod.Collections.Properties.Get("BACKGROUND-IMAGE").Value
                End If

                If Not String.IsNullOrEmpty(selectedServiceMod.Name) Then
                    LabelModName.Text = selectedServiceMod.Name
                End If


                If Not String.IsNullOrEmpty(selectedServiceMod.Description) Then
                    LabelModDescription.Text = selectedServiceMod.Description
                End If

            Case Else
                ' Make new multRow template
                Dim multiHeader As New HtmlTableTemplateRow
                multiHeader.ID = "MultipleServiceHeader"

                ' Add cells
                For i As Integer = 1 To 2
                    ' Each row has two columns, thumbnail first and name second, matching the mod
                    ' rows below.
                    Dim newCell As New HtmlTableCell
                    multiHeader.Cells.Add(newCell)
                Next

                ' Set the cell templates
                multiHeader.Cells(0).Text = ""
                multiHeader.Cells(1).Text = Html.GetRawSDKResource("HeaderModName")

                ' Add the template
                multiHeader.ID = "MultiHeaderRow"
                infoTable.AddRow(multiHeader)


                ' loop through mods
                Dim modCount As Integer = 1
                ' modCount starts at 1, giving row IDs MultiRow1, MultiRow2 and so on, unique
                ' within the table.
                For Each m In SelectedService.Collections.Mods
                    ' Make new multRow template
                    Dim multiRow As New HtmlTableTemplateRow

                    ' Add cells
                    For i As Integer = 1 To 2
                        Dim newCell As New HtmlTableCell
                        multiRow.Cells.Add(newCell)
                    Next

                    ' Set the cell templates
                    Dim modThumbnail As String = String.Format("https://images.example/DesktopModules/ModImages/ModImage.ashx?height=40&width=40&imagePath={0}", If(m.Collections.Properties.Get("BACKGROUND-IMAGE") Is Nothing, String.Empty, m.Collections.Properties.Get("BACKGROUND-IMAGE").Value))
                    ' Each thumbnail is requested from the image handler at 40 by 40, with the
                    ' mod's background image path as imagePath.
                    multiRow.Cells(0).Text = "<img src=""" & modThumbnail & """>"
                    multiRow.Cells(1).Text = m.Name

                    ' Add the template
                    multiRow.ID = "MultiRow" & modCount
                    infoTable.AddRow(multiRow)

                    modCount += 1
                Next
        End Select

        PlaceHolderMultipleMods.Controls.Add(infoTable)


        ' LabelNotes does not keep view state, so its text has to be set on every load.
        LabelNotes.Text = Tools.GetResourceString("ServiceInformationNotes")
    End Sub


    Protected Sub LinkButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkButtonStart.Click, LinkButtonStop.Click, LinkButtonRestart.Click

    End Sub
End Class
