''' <summary>
''' Keeps a page's view state and control state in files on disk rather than in the page, and links
''' each page to its file through a hidden form field that holds a GUID. Save serializes a Pair of
''' ViewState and ControlState with LosFormatter. It writes the text to "{session}_{guid}.dat" in
''' the PageState temp folder and registers the GUID as the hidden field "__VIEWSTATE_Guid". Load
''' reads that field back on postback, builds the same path and deserializes the Pair. Users who are
''' not authenticated all share the "guest" prefix in place of the session ID.
''' </summary>
Public Class ViewStateOnDisk
    Inherits System.Web.UI.PageStatePersister

    Private m_StateFormatter As System.Web.UI.LosFormatter

    Public Sub New(ByVal page As System.Web.UI.Page)
        MyBase.New(page)
    End Sub

    Protected ReadOnly Property StateFormatter() As System.Web.UI.LosFormatter
        Get
            ' Created on first use and then reused by both Load and Save.
            If Me.m_StateFormatter Is Nothing Then
                Me.m_StateFormatter = New System.Web.UI.LosFormatter()
            End If

            Return Me.m_StateFormatter
        End Get
    End Property

    Public Overrides Sub Load()
        ' Needs the hidden field that Save registered; the Guid constructor throws if the field is
        ' absent or not in GUID form.
        Dim stateGuid As Guid = New Guid(Me.Page.Request.Form("__VIEWSTATE_Guid"))
        Dim sessionID As String = Me.Page.Session.SessionID
        ' Must follow the same naming rule as Save, or the file written there is never found.
        If Not Session.IsAuthenticated() Then sessionID = "guest"
        Dim fileName As String = String.Format(System.IO.Path.Combine(SolneZa.SDK.Utility.GetTempPath(), "PageState", "{0}_{1}.dat"), sessionID, stateGuid)
        ' If no file exists, ViewState and ControlState are left unset and no error is raised.
        If IO.File.Exists(fileName) Then
            Dim info As String = SolneZa.SDK.Misc.FileSystem.ReadAllText(fileName)
            ' First is view state and Second is control state, the same order Save uses when
            ' building the Pair.
            Dim statePair As System.Web.UI.Pair = DirectCast(Me.StateFormatter.Deserialize(info), System.Web.UI.Pair)
            ViewState = statePair.First
            ControlState = statePair.Second
        End If
    End Sub

    Public Overrides Sub Save()
        Dim stateGuid As Guid = New Guid()

        Dim fullStatePath As String = IO.Path.Combine(SolneZa.SDK.Utility.GetTempPath(), "PageState")
        If Not IO.Directory.Exists(fullStatePath) Then
            IO.Directory.CreateDirectory(fullStatePath)
        End If

        ' A postback reuses the posted GUID, so one file is overwritten across postbacks; a first
        ' request gets a fresh GUID.
        If Me.Page.IsPostBack AndAlso Me.Page.Request.Form("__VIEWSTATE_Guid") IsNot Nothing Then
            stateGuid = New Guid(Me.Page.Request.Form("__VIEWSTATE_Guid"))
        Else
            stateGuid = Guid.NewGuid()
        End If

        Dim writer As System.IO.StringWriter = New System.IO.StringWriter()
        Me.StateFormatter.Serialize(writer, New System.Web.UI.Pair(Me.ViewState, Me.ControlState))
        Dim sessionId As String = Me.Page.Session.SessionID
        If Not Session.IsAuthenticated() Then sessionId = "guest"

        ' Under Mono the first Save stores the session ID and GUID in PageLoadVariables, and a
        ' later call that finds "SSID" set reuses those values instead of the ones computed above.
        If SolneZa.SDK.Utility.IsMonoEnvironment() Then
            If Utility.PageLoadVariables("SSID") Is Nothing Then
                Utility.PageLoadVariables("SSID") = sessionId
                Utility.PageLoadVariables("GUID") = stateGuid
            Else
                sessionId = CStr(Utility.PageLoadVariables("SSID"))
                stateGuid = CType(Utility.PageLoadVariables("GUID"), Guid)
            End If
        End If

        System.IO.File.WriteAllText(System.IO.Path.Combine(fullStatePath, String.Format("{0}_{1}.dat", sessionId, stateGuid)), writer.ToString())

        ' Sends the GUID to the client so that the next postback lets Load find this file.
        Me.Page.ClientScript.RegisterHiddenField("__VIEWSTATE_Guid", stateGuid.ToString())
    End Sub

End Class
