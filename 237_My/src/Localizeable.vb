''' <summary>
''' The texts of the terminal service console.
''' </summary>
Friend NotInheritable Class Localizeable
    Public Shared ReadOnly Property ApplicationTitle As String = "SolneZa Service Browser"
    Public Shared ReadOnly Property WindowTitle As String = "SolneZa Service Browser"
    Public Shared ReadOnly Property WindowInformationTitle As String = "Information"
    Public Shared ReadOnly Property WindowTitleLabel As String = "Service:"
    Public Shared ReadOnly Property WindowButtonStart As String = "Start"
    Public Shared ReadOnly Property WindowButtonStop As String = "Stop"
    Public Shared ReadOnly Property WindowButtonRestart As String = "Restart"
    Public Shared ReadOnly Property WindowButtonRefresh As String = "Refresh"
    Public Shared ReadOnly Property WindowButtonExit As String = "Exit"
    ''' <summary>{0} to {3}: the padding after the ID, Owner, Name and Description headers.</summary>
    Public Shared ReadOnly Property WindowServicesActive As String = "ID{0}Owner{1}Name{2}Description{3}Status"
    Public Shared ReadOnly Property LabelTimeLeft As String = "Ready"
    Public Shared ReadOnly Property ActionReason As String = "From SolneZaServiceBrowser"
    Public Shared ReadOnly Property ErrorServiceAlreadyStarted As String = "The service {0} is already running."
    Public Shared ReadOnly Property ErrorServiceAlreadyStopped As String = "The service {0} is already stopped."
    Public Shared ReadOnly Property InfoServiceStarted As String = "The service {0} was started."
    Public Shared ReadOnly Property InfoServiceStopped As String = "The service {0} was stopped."
    Public Shared ReadOnly Property InfoServiceRestarted As String = "The service {0} was restarted."
    ''' <summary>{0}: number of services, {1}: seconds.</summary>
    Public Shared ReadOnly Property ServiceCountLoadTime As String = "Services found: {0} ({1} sec)"
    Public Shared ReadOnly Property NoServicesLoaded As String = "No services loaded."
    Public Shared ReadOnly Property UnableToFetchServiceInformation As String = "Unable to fetch the service information"
    Public Shared ReadOnly Property ErrorOccured As String = "An error occurred: "
    Public Shared ReadOnly Property StringEmpty As String = String.Empty
    ''' <summary>{0} id, {2} owner, {4} name, {6} description, {8} status; odd ones are the padding.</summary>
    Public Shared ReadOnly Property ServiceItem As String = "{0}{1}{2}{3}{4}{5}{6}{7}{8}"
    ''' <summary>{0}: process id, {1}: start time.</summary>
    Public Shared ReadOnly Property ServiceDefaultLabelRunning As String = "PID: {0} (Started: {1})"
    Public Shared ReadOnly Property ServiceDefaultLabel As String = "Not running"
End Class

''' <summary>
''' Looks a text of Localizeable up by its name.
''' </summary>
Friend NotInheritable Class Localizer
    Public Shared Function Translate(name As String) As String
        Return CStr(GetType(Localizeable).GetProperty(name).GetValue(Nothing))
    End Function
End Class
