Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Web.UI
Imports SolneZa.SDK.Objects

''' <summary>
''' Company information and the mail server settings pages, driven through their compiled classes,
''' saving to the panel's database; the test mail goes to an SMTP sink on this machine.
''' </summary>
Public Class MailSettingsTests

    Private Class CompanyInfoControl
        Inherits ASP.interface_base_usercontrols_companyinfo_ascx

        Public Sub Open()
            InitializeAsUserControl(UsePage())
            OnLoad(EventArgs.Empty)
        End Sub

        Public Sub Save(name As String, email As String)
            TextBoxCompanyName.Text = name
            TextBoxCompanyEmail.Text = email
            TabToolBar1.ToolBar.RaisePostBackEvent("0")
        End Sub

        Public ReadOnly Property ShownName As String
            Get
                Return TextBoxCompanyName.Text
            End Get
        End Property
    End Class

    Private Class MailServerSettingsPage
        Inherits Global.Web.Base.MailServerSettings

        Public Sub Open()
            UsePage(Me)
            CreateControls(Me, GetType(Global.Web.Base.MailServerSettings))
            OnLoad(EventArgs.Empty)
        End Sub

        Public Sub SetServer(port As Integer)
            TextBoxMailServer.Text = "127.0.0.1"
            NumericTextBoxPort.Text = port.ToString()
            TextBoxUserName.Text = "panel"
            TextBoxPassword.Text = "secret"
            TextBoxFromEmail.Text = "panel@company.example"
        End Sub

        Public Sub SaveSettings()
            TabToolBar1.ToolBar.RaisePostBackEvent("0")
        End Sub

        Public Sub SendTest(toAddress As String)
            TextBoxSendTestTo.Text = toAddress
            ButtonTest_Click(ButtonTest, EventArgs.Empty)
        End Sub

        Public ReadOnly Property Messages As SolneZa.SDK.Web.UI.Message
            Get
                Return TabToolBar1.Message
            End Get
        End Property
    End Class

    ''' <summary>
    ''' An SMTP server on loopback for the tests: it offers AUTH, takes the mails of the sessions
    ''' expected and keeps each one's recipients and data.
    ''' </summary>
    Friend Class SmtpSink
        Public ReadOnly Listener As New TcpListener(IPAddress.Loopback, 0)
        Public ReadOnly Mails As New List(Of String)
        Private ReadOnly _thread As Thread

        Public Sub New(Optional sessions As Integer = 1)
            Listener.Start()
            _thread = New Thread(Sub()
                                     For i = 1 To sessions
                                         Serve()
                                     Next
                                 End Sub) With {.IsBackground = True}
            _thread.Start()
        End Sub

        Public ReadOnly Property Port As Integer
            Get
                Return CType(Listener.LocalEndpoint, IPEndPoint).Port
            End Get
        End Property

        Public ReadOnly Property Received As String
            Get
                Return If(Mails.Count = 0, Nothing, Mails(0))
            End Get
        End Property

        Private Sub Serve()
            Using client = Listener.AcceptTcpClient(), stream = client.GetStream(),
                  reader As New StreamReader(stream), writer As New StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
                Dim mail As New Text.StringBuilder()
                writer.WriteLine("220 sink ready")
                Do
                    Dim line = reader.ReadLine()
                    If line Is Nothing Then Exit Do
                    Dim command = line.ToUpperInvariant()
                    If command.StartsWith("EHLO") Then
                        writer.WriteLine("250-sink" & vbCrLf & "250-AUTH PLAIN LOGIN" & vbCrLf & "250 OK")
                    ElseIf command = "AUTH PLAIN" Or command = "AUTH LOGIN" Then
                        writer.WriteLine("334 ")
                        If command = "AUTH LOGIN" Then reader.ReadLine() : writer.WriteLine("334 ")
                        reader.ReadLine()
                        writer.WriteLine("235 accepted")
                    ElseIf command.StartsWith("AUTH") Then
                        writer.WriteLine("235 accepted")
                    ElseIf command = "DATA" Then
                        writer.WriteLine("354 go ahead")
                        Do
                            line = reader.ReadLine()
                            If line = "." Then Exit Do
                            mail.AppendLine(line)
                        Loop
                        SyncLock Mails
                            Mails.Add(mail.ToString())
                        End SyncLock
                        writer.WriteLine("250 queued")
                    ElseIf command = "QUIT" Then
                        writer.WriteLine("221 bye")
                        Exit Do
                    Else
                        If command.StartsWith("RCPT") Then mail.AppendLine(line)
                        writer.WriteLine("250 OK")
                    End If
                Loop
            End Using
        End Sub

        Public Sub Wait()
            _thread.Join(10000)
            Listener.Stop()
        End Sub
    End Class

    <MariaDbFact>
    Public Sub CompanyInfo_SavedAndShown()
        UseApplicationDatabase("solneza_web_settings_tests")
        ObjectBase.GlobalSkipSecurityCheck = True
        Try
            Dim page As New CompanyInfoControl()
            page.Open()
            page.Save("Example Hosting", "support@hosting.example")

            Dim stored As New SolneZa.SDK.Mail.CompanyInfo(1)
            Assert.Equal("Example Hosting", stored.CompanyName)
            Assert.Equal("support@hosting.example", stored.CompanyEmail)
            Dim shown As New CompanyInfoControl()
            shown.Open()
            Assert.Equal("Example Hosting", shown.ShownName)
        Finally
            System.Web.HttpContext.Current = Nothing
            ObjectBase.GlobalSkipSecurityCheck = False
        End Try
    End Sub

    ''' <summary>
    ''' The settings are saved; the test mail reaches the sink; a port nobody listens on is
    ''' reported on the page.
    ''' </summary>
    <MariaDbFact>
    Public Sub MailServer_SavedAndTestMailSent()
        UseApplicationDatabase("solneza_web_settings_tests")
        ObjectBase.GlobalSkipSecurityCheck = True
        Try
            Dim sink As New SmtpSink()
            Dim page As New MailServerSettingsPage()
            page.Open()
            page.SetServer(sink.Port)
            page.SaveSettings()
            Dim stored As New SolneZa.SDK.Mail.MailConfig(1)
            Assert.Equal(sink.Port, stored.MailServerPort)
            Assert.Equal("panel@company.example", stored.DefaultFromEmail)

            page.SendTest("admin@company.example")
            sink.Wait()
            Assert.Contains("<admin@company.example>", sink.Received)
            Assert.Contains("From: ", sink.Received)

            Dim errors = page.Messages.MessageCount
            page.SetServer(ClosedPort())
            page.SendTest("admin@company.example")
            Assert.Equal(errors + 1, page.Messages.MessageCount)
        Finally
            System.Web.HttpContext.Current = Nothing
            ObjectBase.GlobalSkipSecurityCheck = False
        End Try
    End Sub

    ''' <summary>
    ''' On a full-page request the tool bar's error goes to the page as one startup script that
    ''' opens its tooltip.
    ''' </summary>
    <MariaDbFact>
    Public Sub MailServer_ErrorIsShownByTheToolTipScript()
        UseApplicationDatabase("solneza_web_settings_tests")
        ObjectBase.GlobalSkipSecurityCheck = True
        Try
            Dim page As New MailServerSettingsPage()
            page.Open()
            page.SetServer(ClosedPort())
            page.SendTest("admin@company.example")
            RunPhase(page.Messages, "PreRenderRecursiveInternal")

            Dim scripts As New StringWriter()
            GetType(ClientScriptManager).GetMethod("WriteStartupScriptBlocks", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(page.ClientScript, {New HtmlTextWriter(scripts)})
            Assert.Contains("CreateDfaultLongerToolTip(", scripts.ToString())
            Assert.Single(Text.RegularExpressions.Regex.Matches(scripts.ToString(), "<script"))
        Finally
            System.Web.HttpContext.Current = Nothing
            ObjectBase.GlobalSkipSecurityCheck = False
        End Try
    End Sub

    ''' <summary>A loopback port that nothing listens on (it was free a moment ago).</summary>
    Private Shared Function ClosedPort() As Integer
        Dim closed As New TcpListener(IPAddress.Loopback, 0)
        closed.Start()
        Dim port = CType(closed.LocalEndpoint, IPEndPoint).Port
        closed.Stop()
        Return port
    End Function

End Class
