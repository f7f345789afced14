' A text-mode service console built on Mono.Terminal that lists services and starts, stops,
' restarts or refreshes the one selected. RunApplication must run first: it initialises the
' terminal, builds every widget in BuildUI and then blocks in Application.Run until the Exit
' button clears mainContainer.Running. The list rows, column widths and status cache come from a
' ServiceListProvider, and every action goes through its service manager. Each action writes the
' returned status back into the provider. On any exception it resets the time-left label and shows
' the message in an error box.
Imports Mono.Terminal
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects

Public NotInheritable Class ServiceConsole
    Private WithEvents mainContainer As Container
    Private servicesFrame As Frame
    Private informationFrame As Frame
    ''' <summary>
    ''' The width of the right-hand information column, which is subtracted from Application.Cols;
    ''' at 0 the services frame takes the full width and the information frame has no width.
    ''' </summary>
    Private informationWidth As Integer = 0
    Private WithEvents btnStart As Mono.Terminal.Button
    Private WithEvents btnStop As Mono.Terminal.Button
    Private WithEvents btnRestart As Mono.Terminal.Button
    Private WithEvents btnRefresh As Mono.Terminal.Button
    Private WithEvents btnExit As Mono.Terminal.Button
    Private lvServices As Mono.Terminal.ListView
    Private lblServiceInformation As Mono.Terminal.Label
    Private lblTimeLeft As Mono.Terminal.Label
    Private lvProvider As ServiceListProvider
    ''' <summary>
    ''' Nothing is created here; the widgets exist only after RunApplication has called BuildUI, and
    ''' the event handlers rely on them.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub RunApplication()
        ' Init has to come before BuildUI, because every size there is read from Application.Cols
        ' and Application.Lines.
        Mono.Terminal.Application.Init(False)
        BuildUI()
        Mono.Terminal.Application.Run(mainContainer)
    End Sub

    ''' <summary>
    ''' Reapplies the BuildUI layout to the new terminal size. Example: with 100 columns, 30 lines
    ''' and informationWidth 0, the services frame is 100x30, the Exit button sits at x 88 and the
    ''' list is 97 wide and 23 high.
    ''' </summary>
    Private Sub EventHandlers_SizeChanged(sender As Object, e As EventArgs) Handles mainContainer.SizeChangedEvent
        mainContainer.w = Mono.Terminal.Application.Cols
        mainContainer.h = Mono.Terminal.Application.Lines

        servicesFrame.x = 0
        servicesFrame.y = 0
        servicesFrame.w = Mono.Terminal.Application.Cols - informationWidth
        servicesFrame.h = Mono.Terminal.Application.Lines

        informationFrame.x = Mono.Terminal.Application.Cols - informationWidth
        informationFrame.y = 0
        informationFrame.w = informationWidth
        informationFrame.h = Mono.Terminal.Application.Lines

        btnExit.x = Mono.Terminal.Application.Cols - informationWidth - 12

        lvServices.x = 1
        lvServices.y = 5
        ' The list starts at column 1 and row 5; it loses 2 more columns and rows for the frame
        ' borders, and 5 rows for the button row and the header row above it.
        lvServices.w = servicesFrame.w - 1 - 2
        lvServices.h = servicesFrame.h - 5 - 2

        ' Keeps the time-left label pinned to the bottom line after a resize.
        lblTimeLeft.y = mainContainer.h - 1

        Mono.Terminal.Application.Refresh()
    End Sub

    Private Sub BuildUI()
        mainContainer = New Container(0, 0, Mono.Terminal.Application.Cols, Mono.Terminal.Application.Lines)

        servicesFrame = New Frame(0, 0, Mono.Terminal.Application.Cols - informationWidth, Mono.Terminal.Application.Lines, Localizeable.WindowTitle)
        mainContainer.Add(servicesFrame)
        informationFrame = New Frame(Mono.Terminal.Application.Cols - informationWidth, 0, informationWidth, Mono.Terminal.Application.Lines, Localizeable.WindowInformationTitle)
        mainContainer.Add(informationFrame)

        Dim label As New Mono.Terminal.Label(1, 1, Localizeable.WindowTitleLabel)
        servicesFrame.Add(label)

        ' Buttons are chained left to right: each x is the previous widget's x plus its width plus
        ' 1, which leaves a one-column gap.
        btnStart = New Mono.Terminal.Button(label.x + label.w + 1, 1, Localizeable.WindowButtonStart)
        servicesFrame.Add(btnStart)
        btnStop = New Mono.Terminal.Button(btnStart.x + btnStart.w + 1, 1, Localizeable.WindowButtonStop)
        servicesFrame.Add(btnStop)
        btnRestart = New Mono.Terminal.Button(btnStop.x + btnStop.w + 1, 1, Localizeable.WindowButtonRestart)
        servicesFrame.Add(btnRestart)
        btnRefresh = New Mono.Terminal.Button(btnRestart.x + btnRestart.w + 1, 1, Localizeable.WindowButtonRefresh)
        servicesFrame.Add(btnRefresh)
        ' The Exit button is placed 12 columns in from the right edge of the services frame.
        btnExit = New Mono.Terminal.Button(Mono.Terminal.Application.Cols - informationWidth - 12, 1, Localizeable.WindowButtonExit)
        servicesFrame.Add(btnExit)

        lblTimeLeft = New Mono.Terminal.Label(1, mainContainer.h - 1, Localizeable.LabelTimeLeft)
        mainContainer.Add(lblTimeLeft)

        ' The provider needs lblTimeLeft, so it is created after that label, and before
        ' SetServicesFrameText, which asks it for column widths.
        lvProvider = New ServiceListProvider(lblTimeLeft)

        ' Services Label
        SetServicesFrameText()
        ' SetServicesFrameText created the label on this first call, so it is not Nothing here.
        servicesFrame.Add(lblServiceInformation)

        lvServices = New Mono.Terminal.ListView(1, 5, servicesFrame.w - 1 - 2, servicesFrame.h - 5 - 2, lvProvider)
        servicesFrame.Add(lvServices)
    End Sub

    Private Sub SetServicesFrameText()
        ' Builds the header by padding each column title with spaces. The padding is the column
        ' width minus 2, 5, 4 or 11, so each width must be at least that number; for example, an
        ' id width of 6 gives 4 spaces.
        Dim text As String = String.Format(Localizeable.WindowServicesActive, New String(" "c, lvProvider.GetIdWidth() - 2), New String(" "c, lvProvider.GetOwnerWidth() - 5), New String(" "c, lvProvider.GetNameWidth() - 4), New String(" "c, lvProvider.GetDescriptionWidth() - 11))
        ' The first call creates the header label at row 3; later calls only replace its text and
        ' redraw it.
        If lblServiceInformation Is Nothing Then
            lblServiceInformation = New Mono.Terminal.Label(1, 3, text)
        Else
            lblServiceInformation.Text = text
            lblServiceInformation.Redraw()
        End If
    End Sub
    Private Sub EventHandlers_Exit(sender As Object, e As EventArgs) Handles btnExit.Clicked
        ' Clearing Running ends the Application.Run loop in RunApplication.
        mainContainer.Running = False
    End Sub

    Private Sub EventHandlers_Start(sender As Object, e As EventArgs) Handles btnStart.Clicked
        Try
            ' A negative Selected means no row is chosen, and the click does nothing.
            If lvServices.Selected < 0 Then
                Exit Sub
            End If
            ' Selected is used as an index into the provider's status list, so the list rows must
            ' be in the same order as GetStatuses.
            Dim serviceInfo As ServiceStatusInfo = lvProvider.GetStatuses()(lvServices.Selected)
            ' Refresh
            serviceInfo = lvProvider.GetServiceManager().GetStatus(serviceInfo.ServiceId)

            ' The check uses the status just fetched from the service manager, not the cached row.
            ' If the service is already running, the cache is corrected and an error is shown
            ' without calling Start.
            If serviceInfo.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Then
                lvProvider.UpdateStatus(serviceInfo.ServiceId, serviceInfo)
                Mono.Terminal.Application.Error(Localizeable.ApplicationTitle, String.Format(Localizeable.ErrorServiceAlreadyStarted, serviceInfo.FriendlyName))
                Exit Sub
            End If
            serviceInfo = lvProvider.GetServiceManager().Start(serviceInfo.ServiceId, Localizeable.ActionReason, String.Empty, String.Empty)
            lvProvider.UpdateStatus(serviceInfo.ServiceId, serviceInfo)
            ' Resets the label to its plain LabelTimeLeft text, then redraws the whole container.
            lblTimeLeft.Text = String.Format(Localizeable.LabelTimeLeft)
            mainContainer.Redraw()
            Mono.Terminal.Application.Info(Localizeable.ApplicationTitle, String.Format(Localizeable.InfoServiceStarted, serviceInfo.FriendlyName))
        Catch ex As Exception
            lblTimeLeft.Text = String.Format(Localizeable.LabelTimeLeft)
            mainContainer.Redraw()
            Mono.Terminal.Application.Error(Localizeable.ApplicationTitle, ex.Message)
        End Try
    End Sub

    Private Sub EventHandlers_Stop(sender As Object, e As EventArgs) Handles btnStop.Clicked
        Try
            If lvServices.Selected < 0 Then
                Exit Sub
            End If
            Dim serviceInfo As ServiceStatusInfo = lvProvider.GetStatuses()(lvServices.Selected)
            ' Refresh
            serviceInfo = lvProvider.GetServiceManager().GetStatus(serviceInfo.ServiceId)

            ' Mirrors the start handler: if the fresh status is already Stopped, the cache is
            ' updated and the action is refused.
            If serviceInfo.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Stopped Then
                lvProvider.UpdateStatus(serviceInfo.ServiceId, serviceInfo)
                Mono.Terminal.Application.Error(Localizeable.ApplicationTitle, String.Format(Localizeable.ErrorServiceAlreadyStopped, serviceInfo.FriendlyName))
                Exit Sub
            End If
            serviceInfo = lvProvider.GetServiceManager().[Stop](serviceInfo.ServiceId, Localizeable.ActionReason, String.Empty, String.Empty)
            lvProvider.UpdateStatus(serviceInfo.ServiceId, serviceInfo)
            lblTimeLeft.Text = String.Format(Localizeable.LabelTimeLeft)
            mainContainer.Redraw()
            Mono.Terminal.Application.Info(Localizeable.ApplicationTitle, String.Format(Localizeable.InfoServiceStopped, serviceInfo.FriendlyName))
        Catch ex As Exception
            lblTimeLeft.Text = String.Format(Localizeable.LabelTimeLeft)
            mainContainer.Redraw()
            Mono.Terminal.Application.Error(Localizeable.ApplicationTitle, ex.Message)
        End Try
    End Sub

    Private Sub EventHandlers_Restart(sender As Object, e As EventArgs) Handles btnRestart.Clicked
        Try
            If lvServices.Selected < 0 Then
                Exit Sub
            End If
            Dim serviceInfo As ServiceStatusInfo = lvProvider.GetStatuses()(lvServices.Selected)
            ' Unlike start and stop, restart has no pre-check and calls the service manager
            ' whatever the current state.
            serviceInfo = lvProvider.GetServiceManager().Restart(serviceInfo.ServiceId, Localizeable.ActionReason, String.Empty, String.Empty)

            lvProvider.UpdateStatus(serviceInfo.ServiceId, serviceInfo)
            lblTimeLeft.Text = String.Format(Localizeable.LabelTimeLeft)
            mainContainer.Redraw()
            Mono.Terminal.Application.Info(Localizeable.ApplicationTitle, String.Format(Localizeable.InfoServiceRestarted, serviceInfo.FriendlyName))
        Catch ex As Exception
            lblTimeLeft.Text = String.Format(Localizeable.LabelTimeLeft)
            mainContainer.Redraw()
            Mono.Terminal.Application.Error(Localizeable.ApplicationTitle, ex.Message)
        End Try
    End Sub

    Private Sub EventHandlers_Refresh(sender As Object, e As EventArgs) Handles btnRefresh.Clicked
        Try
            ' The header and list are rebuilt only when RefreshStatuses returns True; the header
            ' is rebuilt because the column widths may have changed.
            If lvProvider.RefreshStatuses() Then
                SetServicesFrameText()
                lvServices.ProviderChanged()
            End If
        Catch ex As Exception
            lblTimeLeft.Text = String.Format(Localizeable.LabelTimeLeft)
            mainContainer.Redraw()
            Mono.Terminal.Application.Error(Localizeable.ApplicationTitle, ex.Message)
        End Try
    End Sub

End Class
