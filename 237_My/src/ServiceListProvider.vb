' Supplies the rows of a terminal list view with service entries fetched from a service manager
' proxy, each field padded into columns as wide as the widest value. The constructor keeps the
' status label, obtains the proxy and loads a first snapshot through RefreshStatuses, which also
' sets the column widths and writes the count and load time into the label. The overridden process
' start, stop and crash callbacks replace the matching cached entry and ask the list view to
' redraw. Render pads each field using those widths. SetListView must run before any status update
' or selection change, because both use _listView.
Imports SolneZa.Interfaces.Server
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Remote
Imports Unix.Terminal

Friend NotInheritable Class ServiceListProvider
    Inherits ServiceManagerDelegates
    Implements Mono.Terminal.IListProvider

    Private cmProxy As IServiceManagerProxy
    ''' <summary>
    ''' Snapshot that Items, Render, FindStatus, UpdateStatus and SelectedChanged all index. After
    ''' the constructor it is never Nothing, because the catch in RefreshStatuses substitutes an
    ''' empty list.
    ''' </summary>
    Private cmServiceInfoCache As List(Of ServiceStatusInfo)
    ''' <summary>
    ''' Stored as fields so that AttachEventHandlers passes the same delegate instances to
    ''' RemoveHandler and AddHandler, which lets the removal match the earlier subscription.
    ''' </summary>
    Private reloadEventHandler As New ServiceManagerEventHandler(AddressOf ProcessStartedHandler)
    Private reloadEventHandler2 As New ServiceManagerEventHandler(AddressOf ProcessStoppedHandler)
    Private reloadEventHandler3 As New ServiceManagerEventHandler(AddressOf ProcessCrashedHandler)
    Private _descriptiveLabel As Mono.Terminal.Label
    Private _listView As Mono.Terminal.ListView
    ''' <summary>
    ''' Column widths, each including one trailing gap space. These starting values stay in force
    ''' only until a refresh reaches the width calculation.
    ''' </summary>
    Private _serviceIdLength As Int32 = 6
    Private _serviceOwnerLength As Int32 = 6
    Private _serviceFriendlyNameLength As Int32 = 5
    Private _serviceDescriptionLength As Int32 = 12

    Sub New(ByVal descriptiveLabel As Mono.Terminal.Label)
        _descriptiveLabel = descriptiveLabel
        cmProxy = ServiceManager.GetInstance
        RefreshStatuses()
    End Sub

    ''' <summary>
    ''' Returns True on success. On any exception it shows an error dialog and falls through to the
    ''' default False.
    ''' </summary>
    Friend Function RefreshStatuses() As Boolean
        Try
            Dim timer As New Stopwatch
            timer.Start()

            ' Replaces the whole cache. If this call throws, the previous list stays in place.
            cmServiceInfoCache = cmProxy.GetAllStatus()

            ' Minimum widths, so a column stays this wide even when every value is shorter or
            ' null.
            Dim serviceIdLength As Int32 = 2
            Dim serviceOwnerLength As Int32 = 5
            Dim serviceFriendlyNameLength As Int32 = 4
            Dim serviceDescriptionLength As Int32 = 11

            ' Get string lengths
            For i = 0 To cmServiceInfoCache.Count - 1
                ' The ID column is sized by the ID's text form. For example, IDs 7 and 1234 give a
                ' longest length of 4, which beats the minimum of 2, so the ID width becomes 5.
                If cmServiceInfoCache(i).ServiceId.ToString.Length > serviceIdLength Then
                    serviceIdLength = cmServiceInfoCache(i).ServiceId.ToString.Length
                End If
                ' A null owner, name or description never widens its column and is treated as
                ' length zero.
                If Not cmServiceInfoCache(i).Owner Is Nothing AndAlso
                cmServiceInfoCache(i).Owner.Length > serviceOwnerLength Then
                    serviceOwnerLength = cmServiceInfoCache(i).Owner.Length
                End If
                If Not cmServiceInfoCache(i).FriendlyName Is Nothing AndAlso
                cmServiceInfoCache(i).FriendlyName.Length > serviceFriendlyNameLength Then
                    serviceFriendlyNameLength = cmServiceInfoCache(i).FriendlyName.Length
                End If
                If Not cmServiceInfoCache(i).Description Is Nothing AndAlso
                cmServiceInfoCache(i).Description.Length > serviceDescriptionLength Then
                    serviceDescriptionLength = cmServiceInfoCache(i).Description.Length
                End If
            Next

            ' The extra 1 keeps at least one space between adjacent columns.
            _serviceIdLength = serviceIdLength + 1
            _serviceOwnerLength = serviceOwnerLength + 1
            _serviceFriendlyNameLength = serviceFriendlyNameLength + 1
            _serviceDescriptionLength = serviceDescriptionLength + 1

            timer.Stop()
            ' Elapsed time is rounded to three decimals; for example, 0.12345 seconds shows as
            ' 0.123.
            _descriptiveLabel.Text = String.Format(Localizer.Translate("ServiceCountLoadTime"), GetStatuses().Count, Math.Round(timer.Elapsed.TotalSeconds, 3))
            _descriptiveLabel.Container.Redraw()
            Return True
        Catch ex As Exception
            ' Keeps the old list if one was loaded, otherwise uses an empty one so that Items and
            ' Render have something to count.
            If cmServiceInfoCache Is Nothing Then
                cmServiceInfoCache = New List(Of ServiceStatusInfo)
            End If
            _descriptiveLabel.Text = String.Format(Localizer.Translate("NoServicesLoaded"))
            _descriptiveLabel.Redraw()
            Mono.Terminal.Application.Error(Localizer.Translate("UnableToFetchServiceInformation"), Localizer.Translate("ErrorOccured") & ex.ToString)
        End Try
    End Function

    Friend Function GetServiceManager() As IServiceManagerProxy
        Return cmProxy
    End Function

    Friend Function GetStatuses() As List(Of ServiceStatusInfo)
        Return cmServiceInfoCache
    End Function

    Friend Function GetIdWidth() As Int32
        Return _serviceIdLength
    End Function

    Friend Function GetOwnerWidth() As Int32
        Return _serviceOwnerLength
    End Function

    Friend Function GetNameWidth() As Int32
        Return _serviceFriendlyNameLength
    End Function

    Friend Function GetDescriptionWidth() As Int32
        Return _serviceDescriptionLength
    End Function

    ''' <summary>
    ''' Removing first means that repeated calls leave exactly one subscription per event, because
    ''' RemoveHandler on a handler that is not attached does nothing.
    ''' </summary>
    Private Sub AttachEventHandlers()
        RemoveHandler cmProxy.ProcessStarted, reloadEventHandler
        RemoveHandler cmProxy.ProcessStopped, reloadEventHandler2
        RemoveHandler cmProxy.ProcessCrashed, reloadEventHandler3

        AddHandler cmProxy.ProcessStarted, reloadEventHandler
        AddHandler cmProxy.ProcessStopped, reloadEventHandler2
        AddHandler cmProxy.ProcessCrashed, reloadEventHandler3
    End Sub

    ''' <summary>
    ''' All three callbacks go through UpdateStatus, because the incoming entry already carries the
    ''' new status.
    ''' </summary>
    Protected Overrides Sub ProcessCrashed(sender As Object, e As ServiceManagerEventArgs)
        UpdateStatus(e.ServiceInfo.ServiceId, e.ServiceInfo)
    End Sub

    Protected Overrides Sub ProcessStarted(sender As Object, e As ServiceManagerEventArgs)
        UpdateStatus(e.ServiceInfo.ServiceId, e.ServiceInfo)
    End Sub

    Protected Overrides Sub ProcessStopped(sender As Object, e As ServiceManagerEventArgs)
        UpdateStatus(e.ServiceInfo.ServiceId, e.ServiceInfo)
    End Sub

    ''' <summary>
    ''' Replaces the first entry with a matching ID and redraws the list. An ID that is not in the
    ''' cache is ignored rather than added. The lock is taken on the current list instance.
    ''' </summary>
    Friend Sub UpdateStatus(ByVal serviceId As Integer, ByVal serviceInfo As ServiceStatusInfo)
        SyncLock cmServiceInfoCache
            For i = 0 To cmServiceInfoCache.Count - 1
                If cmServiceInfoCache(i).ServiceId = serviceId Then
                    cmServiceInfoCache.Item(i) = serviceInfo
                    ' Needs _listView to have been set through SetListView.
                    _listView.ProviderChanged()
                    Exit For
                End If
            Next
        End SyncLock
    End Sub

    ''' <summary>
    ''' Linear search by ID, returning Nothing when no entry matches.
    ''' </summary>
    Friend Function FindStatus(ByVal serviceId As Integer) As ServiceStatusInfo
        For i = 0 To cmServiceInfoCache.Count - 1
            If cmServiceInfoCache(i).ServiceId = serviceId Then
                Return cmServiceInfoCache(i)
            End If
        Next
        Return Nothing
    End Function

    Public ReadOnly Property AllowMark As Boolean Implements Mono.Terminal.IListProvider.AllowMark
        Get
            Return False
        End Get
    End Property

    Public Function IsMarked(item As Integer) As Boolean Implements Mono.Terminal.IListProvider.IsMarked
        Return False
    End Function

    Public ReadOnly Property Items As Integer Implements Mono.Terminal.IListProvider.Items
        Get
            Return cmServiceInfoCache.Count
        End Get
    End Property

    ''' <summary>
    ''' Has no body, so it returns the default False, meaning the key is not handled here.
    ''' </summary>
    Public Function ProcessKey(key As Integer) As Boolean Implements Mono.Terminal.IListProvider.ProcessKey
    End Function

    ''' <summary>
    ''' Each field is padded by its column width minus its own length. For example, with an ID width
    ''' of 5, ID 42 gets three spaces. A value at least as long as its column gets no padding, which
    ''' can happen after UpdateStatus swaps in longer text without recomputing widths.
    ''' </summary>
    Public Sub Render(line As Integer, col As Integer, width As Integer, item As Integer) Implements Mono.Terminal.IListProvider.Render
        Dim spacerOffset As Int32
        ' The localized "StringEmpty" text is the spacer whenever no padding is needed.
        Dim serviceIdSpacing As String = Localizer.Translate("StringEmpty")
        spacerOffset = _serviceIdLength - cmServiceInfoCache(item).ServiceId.ToString.Length
        If Not spacerOffset <= 0 Then
            serviceIdSpacing = New String(" "c, spacerOffset)
        End If

        Dim serviceOwnerSpacing As String = Localizer.Translate("StringEmpty")
        Dim serviceOwnerOffset As Int32 = 0
        ' A null owner counts as length zero, so it gets padding for the full column width.
        If cmServiceInfoCache(item).Owner Is Nothing Then
            serviceOwnerOffset = 0
        Else
            serviceOwnerOffset = cmServiceInfoCache(item).Owner.Length
        End If
        spacerOffset = _serviceOwnerLength - serviceOwnerOffset
        If Not spacerOffset <= 0 Then
            serviceOwnerSpacing = New String(" "c, spacerOffset)
        End If

        Dim serviceFriendlyNameSpacing As String = Localizer.Translate("StringEmpty")
        If cmServiceInfoCache(item).FriendlyName Is Nothing Then
            ' serviceOwnerOffset is reused here to hold the name length, and below the description
            ' length.
            serviceOwnerOffset = 0
        Else
            serviceOwnerOffset = cmServiceInfoCache(item).FriendlyName.Length
        End If
        spacerOffset = _serviceFriendlyNameLength - serviceOwnerOffset
        If Not spacerOffset <= 0 Then
            serviceFriendlyNameSpacing = New String(" "c, spacerOffset)
        End If

        Dim serviceDescriptionSpacing As String = Localizer.Translate("StringEmpty")
        If cmServiceInfoCache(item).Description Is Nothing Then
            serviceOwnerOffset = 0
        Else
            serviceOwnerOffset = cmServiceInfoCache(item).Description.Length
        End If
        spacerOffset = _serviceDescriptionLength - serviceOwnerOffset
        If Not spacerOffset <= 0 Then
            serviceDescriptionSpacing = New String(" "c, spacerOffset)
        End If

        ' The "ServiceItem" format receives nine values in this order: ID, pad, owner, pad, name,
        ' pad, description, pad and status.
        Curses.addstr(String.Format(Localizer.Translate("ServiceItem"),
        cmServiceInfoCache(item).ServiceId, serviceIdSpacing, cmServiceInfoCache(item).Owner, serviceOwnerSpacing,
        cmServiceInfoCache(item).FriendlyName, serviceFriendlyNameSpacing, cmServiceInfoCache(item).Description,
        serviceDescriptionSpacing, cmServiceInfoCache(item).ServiceStatus))

    End Sub

    Public Sub SelectedChanged() Implements Mono.Terminal.IListProvider.SelectedChanged
        ' A negative Selected means no row is selected, and the label is left as it was.
        If Not _listView.Selected < 0 Then
            ' Only a running service shows its process ID and start time. Every other status shows
            ' the default label.
            If cmServiceInfoCache(_listView.Selected).ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Then
                _descriptiveLabel.Text =
                    String.Format(
                        Localizer.Translate("ServiceDefaultLabelRunning"),
                        cmServiceInfoCache(_listView.Selected).ProcessId, cmServiceInfoCache(_listView.Selected).StartTime)
            Else
                _descriptiveLabel.Text =
                    String.Format(
                        Localizer.Translate("ServiceDefaultLabel"))
            End If
            _descriptiveLabel.Container.Redraw()
        End If
    End Sub

    ''' <summary>
    ''' Must be called before UpdateStatus or SelectedChanged, because both dereference _listView.
    ''' </summary>
    Public Sub SetListView(sender As Mono.Terminal.ListView) Implements Mono.Terminal.IListProvider.SetListView
        _listView = sender
    End Sub
End Class
