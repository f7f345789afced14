Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="UpdateManager_v1_0_0Soap", [Namespace]:="http://master.solneza.com/SolneZaServer/UpdateManager_v1_0_0")>  _
Friend NotInheritable Class UpdateManagerClient
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    Private GetAvailableUpdatesWithDataOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetAvailableUpdatesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetUpdateDetailsWithDataOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetUpdateDetailsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    Private Event GetAvailableUpdatesWithDataCompleted As GetAvailableUpdatesWithDataCompletedEventHandler
    
    Private Event GetAvailableUpdatesCompleted As GetAvailableUpdatesCompletedEventHandler
    
    Private Event GetUpdateDetailsWithDataCompleted As GetUpdateDetailsWithDataCompletedEventHandler
    
    Private Event GetUpdateDetailsCompleted As GetUpdateDetailsCompletedEventHandler
    
    Public Sub New()
        MyBase.New
        Me.SetServiceUrl(Global.SolneZa.MonitorLib.My.MySettings.Default.SolneZaMonitor_net_solneza_master_UpdateManager_v1_0_0)
        If (Me.IsLocalFileSystemWebService(Me.GetServiceUrl()) = true) Then
            Me.SetUseDefaultCredentialsFlag(true)
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    Public Function GetServiceUrl() As String
        Return Me.Url
    End Function
    
    Public Sub SetServiceUrl(ByVal value As String)
        If (((Me.IsLocalFileSystemWebService(Me.Url) = true)  _
                    AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                    AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
            Me.UseDefaultCredentials = false
        End If
        Me.Url = value
    End Sub
    
    Public Function GetUseDefaultCredentialsFlag() As Boolean
        Return Me.UseDefaultCredentials
    End Function
    
    Public Sub SetUseDefaultCredentialsFlag(ByVal value As Boolean)
        Me.UseDefaultCredentials = value
        Me.useDefaultCredentialsSetExplicitly = true
    End Sub
    
    Public Sub AddGetAvailableUpdatesWithDataCompletedHandler(ByVal handler As GetAvailableUpdatesWithDataCompletedEventHandler)
        AddHandler GetAvailableUpdatesWithDataCompleted, handler
    End Sub
    
    Public Sub RemoveGetAvailableUpdatesWithDataCompletedHandler(ByVal handler As GetAvailableUpdatesWithDataCompletedEventHandler)
        RemoveHandler GetAvailableUpdatesWithDataCompleted, handler
    End Sub
    
    Public Sub AddGetAvailableUpdatesCompletedHandler(ByVal handler As GetAvailableUpdatesCompletedEventHandler)
        AddHandler GetAvailableUpdatesCompleted, handler
    End Sub
    
    Public Sub RemoveGetAvailableUpdatesCompletedHandler(ByVal handler As GetAvailableUpdatesCompletedEventHandler)
        RemoveHandler GetAvailableUpdatesCompleted, handler
    End Sub
    
    Public Sub AddGetUpdateDetailsWithDataCompletedHandler(ByVal handler As GetUpdateDetailsWithDataCompletedEventHandler)
        AddHandler GetUpdateDetailsWithDataCompleted, handler
    End Sub
    
    Public Sub RemoveGetUpdateDetailsWithDataCompletedHandler(ByVal handler As GetUpdateDetailsWithDataCompletedEventHandler)
        RemoveHandler GetUpdateDetailsWithDataCompleted, handler
    End Sub
    
    Public Sub AddGetUpdateDetailsCompletedHandler(ByVal handler As GetUpdateDetailsCompletedEventHandler)
        AddHandler GetUpdateDetailsCompleted, handler
    End Sub
    
    Public Sub RemoveGetUpdateDetailsCompletedHandler(ByVal handler As GetUpdateDetailsCompletedEventHandler)
        RemoveHandler GetUpdateDetailsCompleted, handler
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://master.solneza.com/SolneZaServer/UpdateManager_v1_0_0/GetAvailableUpdatesWi"& _ 
        "thData", RequestElementName:="GetAvailableUpdatesWithData", RequestNamespace:="http://master.solneza.com/SolneZaServer/UpdateManager_v1_0_0", ResponseElementName:="GetAvailableUpdatesWithDataResponse", ResponseNamespace:="http://master.solneza.com/SolneZaServer/UpdateManager_v1_0_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetAvailableUpdates(ByVal currentMonitorVersion As String, ByVal licenseKey As String) As <System.Xml.Serialization.XmlElementAttribute("GetAvailableUpdatesWithDataResult")> System.Data.DataSet
        Dim results() As Object = Me.Invoke("GetAvailableUpdatesWithData", New Object() {currentMonitorVersion, licenseKey})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub GetAvailableUpdatesAsync(ByVal currentMonitorVersion As String, ByVal licenseKey As String)
        Me.GetAvailableUpdatesAsync(currentMonitorVersion, licenseKey, Nothing)
    End Sub
    
    Public Overloads Sub GetAvailableUpdatesAsync(ByVal currentMonitorVersion As String, ByVal licenseKey As String, ByVal userState As Object)
        If (Me.GetAvailableUpdatesWithDataOperationCompleted Is Nothing) Then
            Me.GetAvailableUpdatesWithDataOperationCompleted = AddressOf Me.OnGetAvailableUpdatesWithDataOperationCompleted
        End If
        Me.InvokeAsync("GetAvailableUpdatesWithData", New Object() {currentMonitorVersion, licenseKey}, Me.GetAvailableUpdatesWithDataOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetAvailableUpdatesWithDataOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetAvailableUpdatesWithDataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetAvailableUpdatesWithDataCompleted(Me, New GetAvailableUpdatesWithDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.WebMethodAttribute(MessageName:="GetAvailableUpdates1"),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://master.solneza.com/SolneZaServer/UpdateManager_v1_0_0/GetAvailableUpdates", RequestElementName:="GetAvailableUpdates", RequestNamespace:="http://master.solneza.com/SolneZaServer/UpdateManager_v1_0_0", ResponseElementName:="GetAvailableUpdatesResponse", ResponseNamespace:="http://master.solneza.com/SolneZaServer/UpdateManager_v1_0_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetAvailableUpdates() As <System.Xml.Serialization.XmlElementAttribute("GetAvailableUpdatesResult")> System.Data.DataSet
        Dim results() As Object = Me.Invoke("GetAvailableUpdates", New Object(-1) {})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub GetAvailableUpdatesAsync()
        Me.GetAvailableUpdatesAsync(Nothing)
    End Sub
    
    Public Overloads Sub GetAvailableUpdatesAsync(ByVal userState As Object)
        If (Me.GetAvailableUpdatesOperationCompleted Is Nothing) Then
            Me.GetAvailableUpdatesOperationCompleted = AddressOf Me.OnGetAvailableUpdatesOperationCompleted
        End If
        Me.InvokeAsync("GetAvailableUpdates", New Object(-1) {}, Me.GetAvailableUpdatesOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetAvailableUpdatesOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetAvailableUpdatesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetAvailableUpdatesCompleted(Me, New GetAvailableUpdatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://master.solneza.com/SolneZaServer/UpdateManager_v1_0_0/GetUpdateDetailsWit"& _ 
        "hData", RequestElementName:="GetUpdateDetailsWithData", RequestNamespace:="http://master.solneza.com/SolneZaServer/UpdateManager_v1_0_0", ResponseElementName:="GetUpdateDetailsWithDataResponse", ResponseNamespace:="http://master.solneza.com/SolneZaServer/UpdateManager_v1_0_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetUpdateDetails(ByVal currentMonitorVersion As String, ByVal dbms As String, ByVal requestedReleaseId As Integer, ByVal currentDbVersion As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetUpdateDetailsWithDataResult")> System.Data.DataSet
        Dim results() As Object = Me.Invoke("GetUpdateDetailsWithData", New Object() {currentMonitorVersion, dbms, requestedReleaseId, currentDbVersion})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub GetUpdateDetailsWithDataAsync(ByVal currentMonitorVersion As String, ByVal dbms As String, ByVal requestedReleaseId As Integer, ByVal currentDbVersion As Integer)
        Me.GetUpdateDetailsWithDataAsync(currentMonitorVersion, dbms, requestedReleaseId, currentDbVersion, Nothing)
    End Sub
    
    Public Overloads Sub GetUpdateDetailsWithDataAsync(ByVal currentMonitorVersion As String, ByVal dbms As String, ByVal requestedReleaseId As Integer, ByVal currentDbVersion As Integer, ByVal userState As Object)
        If (Me.GetUpdateDetailsWithDataOperationCompleted Is Nothing) Then
            Me.GetUpdateDetailsWithDataOperationCompleted = AddressOf Me.OnGetUpdateDetailsWithDataOperationCompleted
        End If
        Me.InvokeAsync("GetUpdateDetailsWithData", New Object() {currentMonitorVersion, dbms, requestedReleaseId, currentDbVersion}, Me.GetUpdateDetailsWithDataOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetUpdateDetailsWithDataOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetUpdateDetailsWithDataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetUpdateDetailsWithDataCompleted(Me, New GetUpdateDetailsWithDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://master.solneza.com/SolneZaServer/UpdateManager_v1_0_0/GetUpdateDetails", RequestElementName:="GetUpdateDetails", RequestNamespace:="http://master.solneza.com/SolneZaServer/UpdateManager_v1_0_0", ResponseElementName:="GetUpdateDetailsResponse", ResponseNamespace:="http://master.solneza.com/SolneZaServer/UpdateManager_v1_0_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
     System.Web.Services.WebMethodAttribute(MessageName:="GetUpdateDetails1")>  _
    Public Function GetUpdateDetails() As <System.Xml.Serialization.XmlElementAttribute("GetUpdateDetailsResult")> System.Data.DataSet
        Dim results() As Object = Me.Invoke("GetUpdateDetails", New Object(-1) {})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub GetUpdateDetailsAsync()
        Me.GetUpdateDetailsAsync(Nothing)
    End Sub
    
    Public Overloads Sub GetUpdateDetailsAsync(ByVal userState As Object)
        If (Me.GetUpdateDetailsOperationCompleted Is Nothing) Then
            Me.GetUpdateDetailsOperationCompleted = AddressOf Me.OnGetUpdateDetailsOperationCompleted
        End If
        Me.InvokeAsync("GetUpdateDetails", New Object(-1) {}, Me.GetUpdateDetailsOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetUpdateDetailsOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetUpdateDetailsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetUpdateDetailsCompleted(Me, New GetUpdateDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    Public Sub CancelOperation(ByVal userState As Object)
        Me.CancelAsync(userState)
    End Sub
    
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class
