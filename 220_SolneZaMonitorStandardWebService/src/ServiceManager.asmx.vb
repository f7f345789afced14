Imports System.Collections.Generic
Imports System.Globalization
Imports System.ServiceProcess
Imports System.Threading
Imports SolneZa.Interfaces.Server
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Language
Imports SolneZa.SDK.Miscellaneous
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Remote
Imports SolneZa.SDK.Security

''' <summary>
''' Exposes the remote service manager as SOAP web methods. Each method forwards to the singleton
''' from SolneZa.SDK.Remote.ServiceManager.GetInstance(). Methods that touch the database first set
''' up a per-thread database manager and release it in Finally. Errors are logged and reach the
''' client as RemoteException. Start, Stop and Restart also translate the returned status text into
''' ClientCulture and write the status to the database on a background thread.
''' </summary>
<System.Web.Services.WebService([Namespace]:="http://www.solneza.com/Monitor/Standard/ServiceManager")> _
Public Class ServiceManager
    Inherits WebServiceBase

    ''' <summary>Text of a database deadlock error; a call that fails with it is retried.</summary>
    Private Const DeadlockText As String = "Deadlock"

#Region "Service Manager Web Methods"

    ''' <summary>
    ''' Runs exe in workingDir with args under the given user's credentials and returns the integer
    ''' the remote manager gives back. environmentVarsXml is read as an XmlField, and each key
    ''' becomes one environment variable; Nothing or an empty string gives an empty set. Any failure
    ''' is wrapped in a RemoteException that keeps the original as its inner exception, then logged
    ''' and thrown.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Function Execute(user As String, password As String, workingDir As String, exe As String, args As String, environmentVarsXml As String) As Integer
        Try
            Dim vars = New Dictionary(Of String, String)
            If Not String.IsNullOrEmpty(environmentVarsXml) Then
                Dim xmlField = New Database.XmlField(environmentVarsXml)
                For Each key As String In xmlField.Keys
                    ' Indexer assignment overwrites rather than throwing if the same key is met
                    ' twice.
                    vars(key) = CStr(xmlField(key))
                Next
            End If

            Return SolneZa.SDK.Remote.ServiceManager.GetInstance().Execute(New Credentials(user, password), workingDir, exe, args, vars)
        Catch ex As Exception
            Dim rex As New RemoteException(ex.Message, ex)
            LogManager.WriteError(rex)
            Throw rex
        End Try
    End Function

    ''' <summary>
    ''' Returns the service's current status and writes nothing to the database. Failures inside the
    ''' Try are logged and answered with the unknown status for serviceId, not thrown.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Function GetStatus(serviceId As Integer) As ServiceStatusInfo
        VerifyWebServer()

        Dim disposeConnection As Boolean = False

        Try
            ' The returned flag decides in Finally whether DisconnectThreadConnection runs; only a
            ' True result leads to a disconnect.
            disposeConnection = DatabaseManager.CreateDatabaseManagerForThread()

            ' With the service manager down there is nothing to ask, so the unknown status is
            ' returned, still translated like a real one.
            If Not Utility.IsServiceManagerRunning Then
                Return ServiceStatusTranslation(Service.GetUnknownServiceStatusInfo(serviceId))
            End If

            Dim sm As IServiceManagerProxy = SolneZa.SDK.Remote.ServiceManager.GetInstance()
            Return ServiceStatusTranslation(sm.GetStatus(serviceId))
        Catch ex As Exception
            LogManager.WriteError(ex)
            Return ServiceStatusTranslation(Service.GetUnknownServiceStatusInfo(serviceId))

        Finally
            If disposeConnection Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Each overload needs its own MessageName because one SOAP service cannot expose two
    ''' operations under one name. Start and Start2 end in the four-argument version, with empty
    ''' strings for the missing values.
    ''' </summary>
    <System.Web.Services.WebMethod(MessageName:="Start")> _
    Public Function Start(serviceId As Integer) _
        As ServiceStatusInfo
        Return Start(serviceId, "", "", "")
    End Function

    <System.Web.Services.WebMethod(MessageName:="Start2")> _
    Public Function Start(serviceId As Integer, _
                          description As String) _
        As ServiceStatusInfo
        Return Start(serviceId, description, "", "")
    End Function

    ''' <summary>
    ''' Starts the service through the remote manager, retrying on deadlock. The returned status
    ''' goes to StartServiceMonitoring, which records it on a background thread, and its text is
    ''' then translated for ClientCulture.
    ''' </summary>
    <System.Web.Services.WebMethod(MessageName:="Start3")> _
    Public Function Start(serviceId As Integer, _
                          description As String, _
                          userName As String, _
                          clientIP As String) _
        As ServiceStatusInfo

        VerifyWebServer()
        Dim disposeConnection As Boolean = False

        Try
            disposeConnection = DatabaseManager.CreateDatabaseManagerForThread()

            If Not Utility.IsServiceManagerRunning Then
                Return ServiceStatusTranslation(Service.GetUnknownServiceStatusInfo(serviceId))
            End If

            ' A failure whose message contains DeadlockText is retried after one second, for up to
            ' ten attempts. Example: deadlocks on attempts 1 to 9 cost nine one-second waits, and
            ' a tenth deadlock is rethrown to the outer Catch. Any other error is rethrown at
            ' once.
            Dim i = 1
            While i <= 10
                Try
                    Dim sm As IServiceManagerProxy = SolneZa.SDK.Remote.ServiceManager.GetInstance()
                    Return ServiceStatusTranslation(StartServiceMonitoring(sm.Start(serviceId, description, userName, clientIP)))
                Catch ex As Exception
                    If ex.Message.IndexOf(DeadlockText) = -1 OrElse i >= 10 Then Throw ex
                    Thread.Sleep(1000)
                End Try
                i += 1
            End While
        Catch ex As Exception
            ' The client gets a RemoteException built from the message alone, so the original
            ' exception type and stack stay in the server log.
            LogManager.WriteError(ex)
            Throw New RemoteException(New Exception(ex.Message))
        Finally
            If disposeConnection Then DatabaseManager.DisconnectThreadConnection()
        End Try
    End Function

    ''' <summary>
    ''' Follows the Start pattern: Stop and Stop2 fill the missing description, user name and client
    ''' IP with empty strings.
    ''' </summary>
    <System.Web.Services.WebMethod(MessageName:="Stop")> _
    Public Function [Stop](serviceId As Integer) _
        As ServiceStatusInfo
        Return [Stop](serviceId, "", "", "")
    End Function

    <System.Web.Services.WebMethod(MessageName:="Stop2")> _
    Public Function [Stop](serviceId As Integer, _
                           description As String) _
        As ServiceStatusInfo
        Return [Stop](serviceId, description, "", "")
    End Function

    ''' <summary>
    ''' Stops the service with the same availability check, deadlock retry, background status write
    ''' and translation as Start.
    ''' </summary>
    <System.Web.Services.WebMethod(MessageName:="Stop3")> _
    Public Function [Stop](serviceId As Integer, _
                           description As String, _
                           userName As String, _
                           clientIP As String) _
        As ServiceStatusInfo
        VerifyWebServer()
        Dim disposeConnection As Boolean = False

        Try
            disposeConnection = DatabaseManager.CreateDatabaseManagerForThread()

            If Not Utility.IsServiceManagerRunning Then
                Return ServiceStatusTranslation(Service.GetUnknownServiceStatusInfo(serviceId))
            End If

            Dim i = 1
            While i <= 10
                Try
                    Dim sm As IServiceManagerProxy = SolneZa.SDK.Remote.ServiceManager.GetInstance()
                    ' The status after stopping also goes through StartServiceMonitoring, so the
                    ' stopped state is written to the database as well.
                    Return ServiceStatusTranslation(StartServiceMonitoring(sm.[Stop](serviceId, description, userName, clientIP)))
                Catch ex As Exception
                    If ex.Message.IndexOf(DeadlockText) = -1 OrElse i >= 10 Then Throw ex
                    Thread.Sleep(1000)
                End Try
                i += 1
            End While
        Catch ex As Exception
            LogManager.WriteError(ex)
            Throw New RemoteException(New Exception(ex.Message))
        Finally
            If disposeConnection Then DatabaseManager.DisconnectThreadConnection()
        End Try
    End Function

    ''' <summary>
    ''' Restart overloads follow the same pattern as Start, passing empty strings for omitted
    ''' values.
    ''' </summary>
    <System.Web.Services.WebMethod(MessageName:="Restart")> _
    Public Function Restart(serviceId As Integer) _
        As ServiceStatusInfo
        Return Restart(serviceId, "", "", "")
    End Function

    <System.Web.Services.WebMethod(MessageName:="Restart2")> _
    Public Function Restart(serviceId As Integer, _
                            description As String) _
        As ServiceStatusInfo
        Return Restart(serviceId, description, "", "")
    End Function

    ''' <summary>
    ''' Restarts the service with the same check, retry, recording and translation as Start and
    ''' Stop.
    ''' </summary>
    <System.Web.Services.WebMethod(MessageName:="Restart3")> _
    Public Function Restart(serviceId As Integer, _
                            description As String, _
                            userName As String, _
                            clientIP As String) _
        As ServiceStatusInfo
        VerifyWebServer()
        Dim disposeConnection As Boolean = False

        Try
            disposeConnection = DatabaseManager.CreateDatabaseManagerForThread()

            If Not Utility.IsServiceManagerRunning Then
                Return ServiceStatusTranslation(Service.GetUnknownServiceStatusInfo(serviceId))
            End If

            Dim i As Integer = 1
            While (i <= 10)
                Try
                    Dim sm As IServiceManagerProxy = SolneZa.SDK.Remote.ServiceManager.GetInstance()
                    Return ServiceStatusTranslation(StartServiceMonitoring(sm.Restart(serviceId, description, userName, clientIP)))
                Catch ex As Exception
                    If ex.Message.IndexOf(DeadlockText) = -1 OrElse i >= 10 Then Throw ex
                    Thread.Sleep(1000)
                End Try
                i += 1
            End While
        Catch ex As Exception
            LogManager.WriteError(ex)
            Throw New RemoteException(New Exception(ex.Message))
        Finally
            If disposeConnection Then DatabaseManager.DisconnectThreadConnection()
        End Try
    End Function

    ''' <summary>
    ''' Uninstalls the service through the remote manager and returns True once the call succeeds. A
    ''' deadlock message leads to up to ten attempts, one second apart. Other errors are wrapped in
    ''' a RemoteException, logged and thrown.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Function Uninstall(serviceId As Integer) _
        As Boolean
        VerifyWebServer()
        Dim disposeConnection As Boolean = False
        Try
            disposeConnection = DatabaseManager.CreateDatabaseManagerForThread()
            ' Sets EnableQueryCache on the manager that CreateDatabaseManager returns before any
            ' uninstall attempt; Install does not do this.
            DatabaseManager.CreateDatabaseManager().EnableQueryCache = True
            Dim i As Integer = 1
            While (i <= 10)
                Try
                    SolneZa.SDK.Remote.ServiceManager.GetInstance().Uninstall(serviceId)
                    Return True
                Catch ex As Exception
                    If ex.Message.IndexOf(DeadlockText) = -1 Then Throw ex
                    Thread.Sleep(1000)
                End Try
                i += 1
            End While

        Catch ex As Exception
            Dim rex As New RemoteException(ex.Message, ex)
            LogManager.WriteError(rex)
            Throw rex
        Finally
            If disposeConnection Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Installs the service, with the same deadlock retry and error wrapping as Uninstall, and
    ''' returns True on success.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Function Install(serviceId As Integer) _
        As Boolean
        VerifyWebServer()
        Dim disposeConnection As Boolean = False
        Try
            disposeConnection = DatabaseManager.CreateDatabaseManagerForThread()

            Dim i As Integer = 1
            While (i <= 10)
                Try
                    SolneZa.SDK.Remote.ServiceManager.GetInstance().Install(serviceId)
                    Return True
                Catch ex As Exception
                    If ex.Message.IndexOf(DeadlockText) = -1 Then Throw ex
                    Thread.Sleep(1000)
                End Try
                i += 1
            End While

        Catch ex As Exception
            Dim rex As New RemoteException(ex.Message, ex)
            LogManager.WriteError(rex)
            Throw rex
        Finally
            If disposeConnection Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Sends a command to the service's console through the remote manager; no thread database
    ''' connection is set up for this call.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Sub WriteConsoleCommand(serviceId As Integer, command As String)
        VerifyWebServer()
        Try
            SolneZa.SDK.Remote.ServiceManager.GetInstance().WriteConsoleCommand(serviceId, command)
        Catch ex As Exception
            Dim rex As New RemoteException(ex.Message, ex)
            LogManager.WriteError(rex)
            Throw rex
        End Try
    End Sub

    ''' <summary>
    ''' Returns the string the remote manager gives for the service's console log, with errors
    ''' wrapped, logged and thrown.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Function GetConsoleLogFile(serviceId As Integer) As String
        VerifyWebServer()
        Try
            Return SolneZa.SDK.Remote.ServiceManager.GetInstance().GetConsoleLogFile(serviceId)
        Catch ex As Exception
            Dim rex As New RemoteException(ex.Message, ex)
            LogManager.WriteError(rex)
            Throw rex
        End Try
    End Function

    ''' <summary>
    ''' Asks the remote manager to update affinity for the virtual server; errors are handled like
    ''' in the other pass-through methods.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Sub UpdateVirtualServerAffinity(virtualServerId As Integer)
        VerifyWebServer()
        Try
            SolneZa.SDK.Remote.ServiceManager.GetInstance().UpdateVirtualServerAffinity(virtualServerId)
        Catch ex As Exception
            Dim rex As New RemoteException(ex.Message, ex)
            LogManager.WriteError(rex)
            Throw rex
        End Try
    End Sub

#End Region
#Region "Private Support Functions"

    ''' <summary>
    ''' Starts a new thread that runs RecordServiceStatus with the status and returns the same
    ''' object at once. The web call therefore does not wait for the database write and is not
    ''' affected if that write fails.
    ''' </summary>
    Private Function StartServiceMonitoring(status As ServiceStatusInfo) As ServiceStatusInfo
        Dim t As New Thread(AddressOf RecordServiceStatus)
        t.Start(status)
        Return status
    End Function

    ''' <summary>
    ''' Writes one status row through a stored procedure on its own thread. Any exception, including
    ''' a failed cast of status_, is caught and dropped, so nothing is logged or returned.
    ''' </summary>
    Private Sub RecordServiceStatus(status_ As Object)
        Try
            Dim status = CType(status_, ServiceStatusInfo)
            Dim db = DatabaseManager.CreateDatabaseManager()

            ' Switches the thread to the invariant culture while the command text is built,
            ' because String.Format uses the current culture for numbers. Under a comma-decimal
            ' culture, a value like 12.5 would become 12,5 and read as two procedure arguments.
            ' Finally puts the old culture back.
            Dim currentCulture = System.Threading.Thread.CurrentThread.CurrentCulture
            System.Threading.Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
            Try
                ' StartTime is converted to UTC, formatted with the database's own DateTimeFormat
                ' and wrapped in its date quote characters, giving a literal in the form that
                ' database expects.
                Dim startTime As String = String.Format( _
                    "{0}{1}{2}", _
                    db.DateTimeStartQuote, _
                    status.StartTime.ToUniversalTime.ToString(db.DateTimeFormat, CultureInfo.InvariantCulture.DateTimeFormat), _
                    db.DateTimeEndQuote)
                ' Running services go to prc_MonitorUpdateStatus2 and every other state to
                ' prc_MonitorUpdateStatus. Both get the same seven values: the id, 1 for Stopped
                ' else 0, the status as an integer, the process id, CPU and memory for the last
                ' second, and the quoted start time.
                If status.ServiceStatus = ServiceStatus.Running Then
                    db.ExecuteNonQuery(String.Format( _
                        "prc_MonitorUpdateStatus2 {0}, {1}, {2}, {3}, {4}, {5}, {6}", _
                        status.ServiceId, _
                        IIf(status.ServiceStatus = ServiceStatus.Stopped, 1, 0), _
                        CInt(status.ServiceStatus), _
                        status.ProcessId, _
                        status.CpuLastSecond, _
                        status.MemoryLastSecond, _
                        startTime))
                Else
                    db.ExecuteNonQuery(String.Format( _
                        "prc_MonitorUpdateStatus {0}, {1}, {2}, {3}, {4}, {5}, {6}", _
                        status.ServiceId, _
                        IIf(status.ServiceStatus = ServiceStatus.Stopped, 1, 0), _
                        CInt(status.ServiceStatus), _
                        status.ProcessId, _
                        status.CpuLastSecond, _
                        status.MemoryLastSecond, _
                        startTime))
                End If
            Finally
                System.Threading.Thread.CurrentThread.CurrentCulture = currentCulture
            End Try
        Catch
        End Try
    End Sub

#End Region
#Region "Translate Functions"

    ''' <summary>
    ''' Sets ServiceStatusTranslated on the passed object and returns that same object. The lookup
    ''' key is the simple name of this assembly, the resource type name and the enum member name, in
    ''' ClientCulture. The simple name is FullName cut at the first comma, so "Name, Version=...,
    ''' Culture=..." gives "Name".
    ''' </summary>
    Private Function ServiceStatusTranslation(serviceStatusInfo As ServiceStatusInfo) As ServiceStatusInfo
        serviceStatusInfo.ServiceStatusTranslated = LanguageManager.GetTranslatedText( _
            Me.[GetType]().Assembly.FullName.Split(","c)(0), _
            GetType(SolneZa.SDK.Resources.Objects.ServiceStatus).ToString(), _
            serviceStatusInfo.ServiceStatus.ToString(), ClientCulture)
        ' When no translation is found, the text falls back to the enum name, e.g. "Running", so
        ' the field is not left empty.
        If String.IsNullOrEmpty(serviceStatusInfo.ServiceStatusTranslated) Then
            serviceStatusInfo.ServiceStatusTranslated = serviceStatusInfo.ServiceStatus.ToString()
        End If

        Return serviceStatusInfo
    End Function

#End Region

End Class
