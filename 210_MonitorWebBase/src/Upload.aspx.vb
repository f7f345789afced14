Imports SolneZa.SDK
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.VirtualFileSystem
Imports System.IO
Imports System.Web.UI.HtmlControls
Imports Brettle.Web.NeatUpload
Imports SolneZa.SDK.Integration
Imports SolneZa.Helper.Quotas
Imports System.ComponentModel

''' <summary>
''' An ASP.NET page that accepts up to three files and moves them into a server directory described
''' by an XML upload descriptor. On the first request the descriptor is looked up from the
''' page-parameter cache by the "var" query value and stored in ViewState. Every postback rebuilds
''' the shared setting field from that ViewState copy, so the upload handler depends on Page_Load
''' having run first. For each input, the handler checks permissions, existence and quota before
''' moving the file. It then logs the moved files, raises one integration event for them, and may
''' redirect the browser.
''' </summary>
Public Class Upload
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Parsed upload descriptor, rebuilt on every request in Page_Load; the click handler and
    ''' AddUploadLog read path, security, quota-related owner data, user and redirect values from
    ''' it.
    ''' </summary>
    Private setting As SolneZa.SDK.Database.XmlField
    ''' <summary>
    ''' Written into a result label, so the browser runs this script and shows an alert when the
    ''' page renders.
    ''' </summary>
    Private uploadSuccessMessage As String = "<script language='javascript' type='text/javascript'>alert('UploadSuccess');</script>"

    ' Error messages
    Private ErrorFileExists As String = "<span style=""color: red;""><b>ErrorFileExists</b></span>"
    Private ErrorNotEnoughPermissions As String = "<span style=""color: red;""><b>ErrorNotEnoughPermissions</b></span>"


    ''' <summary>
    ''' Runs before Page_Load; when the request carries the SAF-Upload header, the progress bar URL
    ''' is built from the handler prefix in SAF-Progress-Handler, which Page_Load later replaces
    ''' with the infinite variant.
    ''' </summary>
    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        If Request.Headers("SAF-Upload") = "true" Then
            progressBar.Url = Request.Headers("SAF-Progress-Handler") & "ProgressBar.aspx"
        End If
    End Sub

    ''' <summary>
    ''' Loads the descriptor and applies its background colour; when the SAF-Upload header is
    ''' present, it also swaps to the infinite progress bar and posts the form to the action given
    ''' in SAF-Form-Action.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Create new style element
        Dim style As New HtmlGenericControl("style")
        Dim backgroundColor As String

        If Not IsPostBack Then
            Dim variableName As String = Request.QueryString("var")
            ' A missing "var" value or an unknown cache entry both end the response with a plain
            ' error, so the rest of the method never runs without a descriptor.
            If String.IsNullOrEmpty(variableName) Then
                ShowInvalidUploadDescriptorError()
            End If

            Dim uploadDescriptor As Object
            uploadDescriptor = SolneZa.SDK.Cache.GetPageParameter(variableName)

            If uploadDescriptor Is Nothing Then
                ShowInvalidUploadDescriptorError()
            End If

            setting = New SolneZa.SDK.Database.XmlField(CType(uploadDescriptor, String))
            ' The raw descriptor string is kept in ViewState because the cache lookup happens only
            ' on the first request; postbacks, including the upload click, rely on this copy.
            ViewState("uploadDescriptor") = CType(uploadDescriptor, String)

            LabelUploadPath.Text = CType(setting.GetValue("path"), String)

        Else
            setting = New SolneZa.SDK.Database.XmlField(CType(ViewState("uploadDescriptor"), String))
        End If

        ' The descriptor's backcolor value is copied onto both the injected style element and the
        ' progress bar's style attribute.
        backgroundColor = CType(setting.GetValue("backcolor"), String)

        style.Attributes("type") = "text/css"
        style.Attributes("id") = "infiniteProgressBarStyle"
        style.Attributes("src") = backgroundColor

        ' add the style element to the head section
        Page.Header.Controls.Add(style)

        progressBar.Attributes("style") = backgroundColor

        If Me.Request.Headers("SAF-Upload") = "true" Then
            progressBar.Url = Me.Request.Headers("SAF-Progress-Handler") & "InfiniteProgressBar.aspx"

            ' Set form action to Request's form action
            Form.Action = Request.Headers("SAF-Form-Action")

            progressBar.Visible = False
            infiniteProgressBar.Visible = True
            infiniteProgressBarStyle.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Response.End stops page processing, so callers do not need to return after calling this.
    ''' </summary>
    Private Sub ShowInvalidUploadDescriptorError()
        Response.Write("Invalid upload descriptor.")
        Response.End()
    End Sub

    ''' <summary>
    ''' Handles all three inputs in the same order, and each one follows the same chain. A failed
    ''' permission check or an existing file is reported on that input's label. Otherwise the quota
    ''' is checked, and then the file is moved, given its ownership or permissions, charged against
    ''' the remaining quota and queued for logging. Any exception stops the remaining inputs and is
    ''' reported in LabelErrorMessage.
    ''' </summary>
    Protected Sub ButtonUpload_Click(sender As Object, e As EventArgs) Handles ButtonUpload.Click
        ' Create virtual directory for checking security
        Dim vd As VirtualDirectory = Nothing

        Try
            Dim destinationFileName As String

            Dim filesToInspect As New List(Of String)

            Dim fileUploaded As Boolean = False

            ' Path
            Dim pathDirectory As String = CType(setting.GetValue("path"), String)

            ' Create the security object
            Dim security As VirtualDirectorySecurity = CType(setting.GetObject("security"), VirtualDirectorySecurity)

            ' Check if an upload restriction has been set
            If Not String.IsNullOrEmpty(security.RootPhysicalPath) Then

                ' Create the virtual directory so that we can enforce security
                vd = New VirtualDirectory(Misc.Server.GetCurrentOperatingSystem(), security)

                ' Set security attribute so that we enforce security
                vd.SetSecurityAttribute("Security", True)

            End If

            Dim freeDiskBytes As QuotaInfo
            MonitorConfiguration.ThisServer.FileSystemService.ValidateSymlink(pathDirectory, pathDirectory)
            ' Quota is fetched once, and only when at least one input has a file; on Windows the
            ' owner string is split on the backslash, so "HOST\owner" yields "HOST" and "owner" as
            ' the two arguments.
            If inputFile1.HasFile Or inputFile2.HasFile Or inputFile3.HasFile Then

                Select Case Misc.Server.GetCurrentOperatingSystem()
                    Case Objects.OperatingSystem.Windows
                        Dim arParts = Misc.Windows.GetOwner(pathDirectory).Value.Split("\"c)
                        freeDiskBytes = WindowsQuota.getQuota(pathDirectory, arParts(0), arParts(1))
                    Case Objects.OperatingSystem.Linux
                        freeDiskBytes = LinuxCuota.getQuota(LinuxCuota.getMountPoint(pathDirectory), Linux.GetOwner(pathDirectory))
                    Case Else
                End Select
            End If

            If inputFile1.HasFile Then

                ' Path.GetFileName keeps only the name part of the client-supplied file name
                ' before it is joined to the target directory.
                destinationFileName = Path.Combine(pathDirectory, Path.GetFileName(inputFile1.FileName))

                ' Perform security checks
                If vd IsNot Nothing AndAlso Not vd.CanCreateFile(destinationFileName) Then
                    LabelUploadResult1.Text = String.Format(ErrorNotEnoughPermissions, Path.GetFileName(destinationFileName))
                    LabelUploadResult1.CssClass = "red"

                ElseIf File.Exists(destinationFileName) Then
                    LabelUploadResult1.Text = String.Format(ErrorFileExists, Path.GetFileName(destinationFileName))
                    LabelUploadResult1.CssClass = "red"

                Else

                    Dim fileUploadPossible As Boolean = True

                    ' VB's / is floating-point division, so sizes compare in fractional KB: a
                    ' 1,536,000-byte file is 1500 KB and is refused when AvailableKB is 1200. The
                    ' message text comes from the system's description of the given Win32 error
                    ' code.
                    If freeDiskBytes.HasQuota AndAlso inputFile1.ContentLength / 1024 > freeDiskBytes.AvailableKB Then
                        fileUploadPossible = False
                        LabelUploadResult1.CssClass = "red"
                        Dim win32Ex As New Win32Exception(112)
                        LabelUploadResult1.Text = win32Ex.Message
                    End If


                    If fileUploadPossible Then
                        ' MoveToOptions.None is passed, so name collisions rely on the File.Exists
                        ' check above.
                        inputFile1.MoveTo(destinationFileName, MoveToOptions.None)
                        LabelUploadResult1.Text = String.Format(uploadSuccessMessage, Path.GetFileName(destinationFileName))
                        LabelUploadResult1.CssClass = "green"
                        fileUploaded = True
                        ' On Linux, ownership is adjusted only when the process runs as root; on
                        ' Windows, the file takes its permissions from the parent directory.
                        If Misc.Server.GetCurrentOperatingSystem = Objects.OperatingSystem.Linux AndAlso Linux.IsRoot() Then
                            Linux.SetFileOwnerAutoDetect(destinationFileName)
                        ElseIf Misc.Server.GetCurrentOperatingSystem = Objects.OperatingSystem.Windows Then
                            Misc.Windows.InheritPermissionsFromParent(destinationFileName)
                        End If
                        If freeDiskBytes.HasQuota Then
                            ' Deducting from the shared quota lets the second and third inputs see
                            ' the space already used in this request. Math.Round uses banker's
                            ' rounding here, so a 2560-byte file (2.5 KB) deducts 2.
                            freeDiskBytes.AvailableKB -= CLng(Math.Round((inputFile1.ContentLength / 1024), 0))
                        End If
                        filesToInspect.Add(destinationFileName)
                    End If

                End If

            Else
                ' An input without a file clears its label so text from an earlier postback does
                ' not remain.
                LabelUploadResult1.Text = String.Empty
            End If

            If inputFile2.HasFile Then

                ' Same checks and steps as the first input, applied to the second input and its
                ' label.
                destinationFileName = Path.Combine(pathDirectory, Path.GetFileName(inputFile2.FileName))

                ' Perform security checks
                If vd IsNot Nothing AndAlso Not vd.CanCreateFile(destinationFileName) Then
                    LabelUploadResult2.Text = String.Format(ErrorNotEnoughPermissions, Path.GetFileName(destinationFileName))
                    LabelUploadResult2.CssClass = "red"

                ElseIf File.Exists(destinationFileName) Then
                    LabelUploadResult2.Text = String.Format(ErrorFileExists, Path.GetFileName(destinationFileName))
                    LabelUploadResult2.CssClass = "red"

                Else

                    Dim fileUploadPossible As Boolean = True

                    If freeDiskBytes.HasQuota AndAlso inputFile2.ContentLength / 1024 > freeDiskBytes.AvailableKB Then
                        fileUploadPossible = False
                        LabelUploadResult2.CssClass = "red"
                        Dim win32Ex As New Win32Exception(112)
                        LabelUploadResult2.Text = win32Ex.Message
                    End If

                    If fileUploadPossible Then
                        inputFile2.MoveTo(destinationFileName, MoveToOptions.None)
                        LabelUploadResult2.Text = String.Format(uploadSuccessMessage, Path.GetFileName(destinationFileName))
                        LabelUploadResult2.CssClass = "green"
                        fileUploaded = True
                        If Misc.Server.GetCurrentOperatingSystem = Objects.OperatingSystem.Linux AndAlso Linux.IsRoot() Then
                            Linux.SetFileOwnerAutoDetect(destinationFileName)
                        ElseIf Misc.Server.GetCurrentOperatingSystem = Objects.OperatingSystem.Windows Then
                            Misc.Windows.InheritPermissionsFromParent(destinationFileName)
                        End If
                        If freeDiskBytes.HasQuota Then
                            freeDiskBytes.AvailableKB -= CLng(Math.Round((inputFile2.ContentLength / 1024), 0))
                        End If
                        filesToInspect.Add(destinationFileName)
                    End If

                End If

            Else
                LabelUploadResult2.Text = String.Empty
            End If

            If inputFile3.HasFile Then

                ' Same checks and steps as the first input, applied to the third input and its
                ' label.
                destinationFileName = Path.Combine(pathDirectory, Path.GetFileName(inputFile3.FileName))

                ' Perform security checks
                If vd IsNot Nothing AndAlso Not vd.CanCreateFile(destinationFileName) Then
                    LabelUploadResult3.Text = String.Format(ErrorNotEnoughPermissions, Path.GetFileName(destinationFileName))
                    LabelUploadResult3.CssClass = "red"

                ElseIf File.Exists(destinationFileName) Then
                    LabelUploadResult3.Text = String.Format(ErrorFileExists, Path.GetFileName(destinationFileName))
                    LabelUploadResult3.CssClass = "red"

                Else

                    Dim fileUploadPossible As Boolean = True

                    If freeDiskBytes.HasQuota AndAlso inputFile3.ContentLength / 1024 > freeDiskBytes.AvailableKB Then

                        fileUploadPossible = False
                        LabelUploadResult3.CssClass = "red"
                        Dim win32Ex As New Win32Exception(112)
                        LabelUploadResult3.Text = win32Ex.Message

                    End If

                    If fileUploadPossible Then

                        inputFile3.MoveTo(destinationFileName, MoveToOptions.None)
                        LabelUploadResult3.Text = String.Format(uploadSuccessMessage, Path.GetFileName(destinationFileName))
                        LabelUploadResult3.CssClass = "green"
                        fileUploaded = True
                        If Misc.Server.GetCurrentOperatingSystem = Objects.OperatingSystem.Linux AndAlso Linux.IsRoot() Then
                            Linux.SetFileOwnerAutoDetect(destinationFileName)
                        ElseIf Misc.Server.GetCurrentOperatingSystem = Objects.OperatingSystem.Windows Then
                            Misc.Windows.InheritPermissionsFromParent(destinationFileName)
                        End If
                        If freeDiskBytes.HasQuota Then
                            freeDiskBytes.AvailableKB -= CLng(Math.Round((inputFile3.ContentLength / 1024), 0))
                        End If
                        filesToInspect.Add(destinationFileName)
                    End If

                End If

            Else
                LabelUploadResult3.Text = String.Empty
            End If

            LabelErrorMessage.Text = String.Empty

            ' Only files that were actually moved reach this list; each one is logged, and then a
            ' single "Inspect Files" event carries the whole list as a Created action, with the
            ' username and local values from the descriptor.
            If filesToInspect.Count > 0 Then

                For Each fileName As String In filesToInspect
                    Me.AddUploadLog(fileName)
                Next

                ' Raise Inspect Files event
                Dim inspectEvent As New IntegrationEventArgs(New FileEventInfo(Me.GetType().ToString(), CType(setting.GetValue("username", String.Empty), String), CType(setting.GetValue("local", String.Empty), String), filesToInspect, FileAction.Created))
                inspectEvent.Command = "Inspect Files"
                IntegrationManager.ExecuteCommand(Objects.Server.GetServerFromCache(MonitorConfiguration.ThisServerId), inspectEvent)
            End If


            ' The redirect script is registered only if at least one file was moved and the
            ' descriptor has a non-empty redirect value.
            If fileUploaded = True And Not String.IsNullOrEmpty(CType(setting.GetValue("redirect"), String)) Then
                Me.Page.ClientScript.RegisterStartupScript(Me.Page.GetType(), "UploadSuccess", String.Format("<script language='javascript' type='text/javascript'>document.location.href='{0}';</script>", setting.GetValue("redirect")), False)
            End If

        Catch ex As Exception
            ' When a virtual directory exists, its physical path, normalised for the operating
            ' system, is removed from the exception text before it is shown.
            If vd IsNot Nothing Then
                LabelErrorMessage.Text = ex.Message.Replace(Misc.FileSystem.FixAbsolutePath(vd.PhysicalPath, vd.OperatingSystem), String.Empty)
            Else
                LabelErrorMessage.Text = ex.Message
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Writes an activity entry only when the descriptor carries a userId, which is converted to an
    ''' integer to look up the user name recorded with the client IP.
    ''' </summary>
    Private Sub AddUploadLog(fileName As String)
        If setting.HasValue("userId") Then
            LogManager.WriteUserActivity("Upload", Objects.User.GetUserName(CInt(setting("userId"))), Utility.GetWebClientIp(), fileName, "Virtual file system")
        End If
    End Sub

End Class
