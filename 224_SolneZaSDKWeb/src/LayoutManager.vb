Imports System.Web.Script.Serialization
Imports Telerik.Web.UI
Imports System.Web.UI
Imports System.Web.UI.WebControls

''' <summary>
''' Provide utility functions for Telerik elements layout
''' </summary>
Public Class LayoutManager

    ''' <summary>
    ''' Register header container startup script responsible for managing initial layout instead of doing it via ASPX
    ''' </summary>
    Public Sub RegisterHeaderContainer(control As System.Web.UI.Control)
        ' One script per control: the key includes the ClientID, and ScriptManager ignores a
        ' repeated call with the same key.
        ScriptManager.RegisterStartupScript(control.Page, control.Page.GetType(), "layoutmgr_" + control.ClientID, String.Format("Utils.LayoutContainer('{0}_ContainerTableRow', true)", control.ClientID), True)
    End Sub
    ''' <summary>
    ''' Register splitter startup script responsible for managing initial layout instead of doing it via ASPX
    ''' </summary>
    Public Sub RegisterMainSplitter(splitter As RadSplitter)
        For Each pane As RadPane In splitter.GetPanes
            ' Overwrites any client handlers set in markup with no-ops; sliding panes get the same
            ' treatment below.
            pane.OnClientCollapsed = "function () {}"
            pane.OnClientExpanded = "function () {}"
            pane.OnClientResized = "function () {}"
            If pane.HasControls Then
                For Each ctl As System.Web.UI.Control In pane.Controls
                    If TypeOf ctl Is RadSplitter Then
                        Me.RegisterMainSplitter(ctl)
                    ElseIf TypeOf ctl Is RadSlidingZone Then
                        For Each pnl As System.Web.UI.Control In ctl.Controls
                            If TypeOf pnl Is RadSlidingPane Then
                                Dim slidingPane As RadSlidingPane = DirectCast(pnl, RadSlidingPane)
                                slidingPane.OnClientCollapsed = "function () {}"
                                slidingPane.OnClientDocked = "function () {}"
                                slidingPane.OnClientExpanded = "function () {}"
                                slidingPane.OnClientResized = "function () {}"
                                slidingPane.OnClientUndocked = "function () {}"
                            End If
                        Next
                    End If
                Next
            End If
        Next

        ' Only a splitter not sitting in a RadPane gets the startup script; nested splitters
        ' reached by the recursion above rely on it.
        If Not (splitter.Parent IsNot Nothing AndAlso TypeOf splitter.Parent Is RadPane) Then
            'In case the splitter is nested within pane, let the outer splitter handle the layout
            splitter.OnClientLoad = "function() {}"

            ScriptManager.RegisterStartupScript(splitter.Page, splitter.Page.GetType(), "layoutmgr_" + splitter.ClientID, String.Format("Utils.LayoutContainer('{0}', false);", splitter.ClientID), True)
        End If
    End Sub

    Public Sub RegisterMainPane(splitter As RadSplitter, pane As RadPane)
        ' Uses the same script key as RegisterMainSplitter for this splitter, and ScriptManager
        ' ignores a second registration with the same type and key, so whichever of the two runs
        ' first decides the script.
        ScriptManager.RegisterStartupScript(splitter.Page, splitter.Page.GetType(), "layoutmgr_" + splitter.ClientID, String.Format("Utils.LayoutContainer('{0}', false);Utils.LayoutContainer('{1}_Container', true);", splitter.ClientID, pane.ClientID), True)
    End Sub

    Public Sub RestoreState(splitter As RadSplitter)

        ' Restores the splitter before its panes and recurses into nested splitters, so each
        ' control looks up its own cookie by ClientID.
        RestoreControlState(splitter)
        For Each pane As RadPane In splitter.GetPanes
            RestoreControlState(pane)
            If pane.HasControls Then
                For Each ctl As System.Web.UI.Control In pane.Controls
                    If TypeOf ctl Is RadSplitter Then
                        RestoreState(ctl)
                    ElseIf TypeOf ctl Is RadSlidingZone Then
                        ' The zone is restored before ExpandedPaneId is cleared below; reversing
                        ' the order would let the cookie reopen a pane on first load.
                        RestoreControlState(ctl)
                        If Not splitter.Page.IsPostBack Then
                            ' Once we put back the pane states from cookie, then we collapse everything by default
                            DirectCast(ctl, RadSlidingZone).ExpandedPaneId = String.Empty
                        End If
                        For Each pnl As System.Web.UI.Control In ctl.Controls
                            If TypeOf pnl Is RadSlidingPane Then
                                RestoreControlState(pnl)
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub

#Region "Control persistence"
    ''' <summary>
    ''' Determine if control state should be restored when the cookie was previously set by the user.
    ''' </summary>
    Private Function HasStateCookie() As Boolean
        ' Evaluated once per LayoutManager instance, so every control restored in the same request
        ' gets the same answer, including after the early AJAX return below.
        If _hasStateValue Then
            Return _hasState
        Else ' Only evaluate once
            _hasStateValue = True
            _hasState = False
            ' On postbacks _hasState stays False, so cookie state is applied only on a page's
            ' initial request.
            If Utility.Page.IsPostBack = False Then
                ' The state is only evaluated on initial page requests
                If String.IsNullOrEmpty(System.Web.HttpContext.Current.Request.Headers("X-Requested-With")) = False Then
                    ' We don't need this value for AJAX requests and we don't want to spoil the cookie sent for next coming regular request.
                    If System.Web.HttpContext.Current.Request.Headers("X-Requested-With").Equals("XMLHttpRequest") Or System.Web.HttpContext.Current.Request.Headers("X-Requested-With").Equals("TelerikAjaxRequest") Then
                        ' Reset AJAX cookie when sent to avoid re-evaluating on next AJAX request
                        SetCookieValue(_COOKIE_NAME_AJAX_TICKET, String.Empty)

                        _hasState = False
                        Return _hasState
                    End If
                End If

                ' Outcomes: no page ticket restores state; a missing or matching checked ticket
                ' restores state and records the page ticket; a checked ticket that differs from
                ' the page ticket does not restore.
                Dim cookieCurrentTicket As String = GetCookieValue(_COOKIE_NAME_PAGE_TICKET)
                Dim cookieAjaxTicket As String = GetCookieValue(_COOKIE_NAME_AJAX_TICKET)
                If String.IsNullOrEmpty(cookieCurrentTicket) Then
                    ' If the cookie is not present, it's the same plays as if the cookie is disabled
                    _hasState = True
                ElseIf String.IsNullOrEmpty(cookieAjaxTicket) = False AndAlso cookieCurrentTicket <> cookieAjaxTicket Then
                    ' This will happen after the cookie is set by javascript and:
                    '   1. The cookie for the previous page is contained 
                    '   2. Javascript on the browser thinks it is OK, but server doesn't--the user has previously refreshed this page with F5
                    '   3. Browser's field is stale, so ignore it and reset the cookie
                    SetCookieValue(_COOKIE_NAME_AJAX_TICKET, String.Empty)
                    _hasState = False
                Else
                    ' Current cookie value determine it has been set by the browser for the current page only 
                    SetCookieValue(_COOKIE_NAME_AJAX_TICKET, cookieCurrentTicket)

                    _hasState = True
                End If
            End If

            Return _hasState
        End If
    End Function

    ''' <summary>
    ''' Load state from cookie
    ''' </summary>
    Private Function RestoreControlState(control As RadWebControl) As Boolean
        ' Should we check if this page has valid state with the browser module window?
        ' If not, redirect or parent link or F5 for example, this check will make sure
        ' the control state restore is not done if the cookie value doesn't match.
        If HasStateCookie() = False Then
            Return False
        End If

        ' The cookie name is the prefix plus the ClientID, e.g. "RSW_MainSplitter". A missing
        ' cookie skips the control, but an empty one still goes on to parsing.
        Dim state As String = GetCookieValue(_COOKIE_NAME_PREFIX & control.ClientID)
        If state Is Nothing Then
            Return False
        End If

        ' Create the collapsed splitter pane and restore it for the first time
        If TypeOf control Is RadSplitter Then
            CType(control, RadSplitter).VisibleDuringInit = True
        End If

        ' Use the compact state when only width and height were saved
        Dim restoreStateManager As StateRestorer = New StateRestorer(state)

        If (restoreStateManager.Success) Then
            control.Width = restoreStateManager.GetWidth()
            control.Height = restoreStateManager.GetHeight()
        Else
            Dim js As New JavaScriptSerializer
            ' The JSON must describe an object; the literal null yields Nothing and leaves the
            ' control unchanged.
            Dim stateDict As Dictionary(Of String, Object) = js.DeserializeObject(state)
            If stateDict Is Nothing Then
                'Do not apply state
                Return False
            Else
                ' Hands the saved dictionary to RadWebControl's non-public RaiseClientLoad, which
                ' is looked up by name; if that member is absent, InvokeMember throws
                ' MissingMethodException.
                GetType(RadWebControl).InvokeMember("RaiseClientLoad", _objectFlags, Nothing, control, New Object() {stateDict})
                If TypeOf control Is RadSplitter Then
                    CType(control, RadSplitter).VisibleDuringInit = True
                End If
                Return True
            End If
        End If
        ' Compact-state restores also reach this line, so the return value is True only for the
        ' JSON path.
        Return False
    End Function

    ''' <summary>
    ''' NonPublic and Instance are needed to find the internal method, and InvokeMethod makes
    ''' InvokeMember call it.
    ''' </summary>
    Private Const _objectFlags As System.Reflection.BindingFlags = System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.InvokeMethod
    Const _COOKIE_NAME_PREFIX As String = "RSW_"
    Const _COOKIE_NAME_PAGE_TICKET As String = _COOKIE_NAME_PREFIX & "PageTicket"
    Const _COOKIE_NAME_AJAX_TICKET As String = _COOKIE_NAME_PREFIX & "PageTicketChecked"

    Private _hasStateValue As Boolean
    Private _hasState As Boolean

    ''' <summary>
    ''' Read cookie from request without errors, when not present
    ''' </summary>
    Private Function GetCookieValue(cookieName As String) As String
        If System.Web.HttpContext.Current.Request.Cookies(cookieName) Is Nothing Then
            ' In firefox Request.Cookies.Get(cookieName) throws exception when missing
            Return Nothing
        Else
            Return System.Web.HttpContext.Current.Request.Cookies(cookieName).Value
        End If
    End Function
    ''' <summary>
    ''' Save value to the state cookie
    ''' </summary>
    Public Shared Sub SetCookieValue(cookieName As String, value As String)
        If IsNothing(cookieName) Then
            Throw New System.ArgumentNullException("cookieName")
        End If

        Dim cookie As New System.Web.HttpCookie(cookieName, value)

        If String.IsNullOrEmpty(value) Then
            ' An empty value sets the expiry five days in the past so the browser drops the
            ' cookie; other values last five days.
            cookie.Expires = Now.AddDays(-5)
        Else
            cookie.Expires = Now.AddDays(5)
        End If

        System.Web.HttpContext.Current.Response.Cookies.Add(cookie)
    End Sub
    Private NotInheritable Class StateRestorer
        Private _stateOptimize As Boolean
        Private _width As Unit
        Private _height As Unit

        Public Sub New(state As String)
            _stateOptimize = CheckIfOptimized(state)
            If (_stateOptimize) Then
                _width = GetWidth(state)
                _height = GetHeight(state)
            End If
        End Sub

        Public Function Success() As Boolean
            Success = _stateOptimize
        End Function

        Public Function GetWidth() As Unit
            GetWidth = _width
        End Function

        Public Function GetHeight() As Unit
            GetHeight = _height
        End Function

        ''' <summary>
        ''' Accepts only values whose first two parts are numeric and at least 1: "300x200" passes,
        ''' while "0x200", "300x" and "-5x10" fail.
        ''' </summary>
        Private Function CheckIfOptimized(state As String) As Boolean
            If String.IsNullOrEmpty(state) Then
                Return False
            End If
            If (Not state.Contains("x")) Then
                Return False
            End If
            Dim widthHeight As String() = state.Split("x"c)
            If (Not (IsNumeric(widthHeight(0)))) Then
                Return False
            End If
            If (Not (IsNumeric(widthHeight(1)))) Then
                Return False
            End If
            If (CType(widthHeight(0), Integer) < 1) Then
                Return False
            End If
            If (CType(widthHeight(1), Integer) < 1) Then
                Return False
            End If
            Return True
        End Function

        Private Function GetWidth(state As String) As Unit
            Dim widthHeight As String() = state.Split("x"c)
            Return Unit.Pixel(CType(widthHeight(0), Integer))
        End Function

        Private Function GetHeight(state As String) As Unit
            Dim widthHeight As String() = state.Split("x"c)
            Return Unit.Pixel(CType(widthHeight(1), Integer))
        End Function
    End Class

#End Region
End Class
