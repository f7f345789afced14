Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OperatingSystem
    
    ''' <summary>
    ''' SOAP client for the OperatingSystem web service, with the blocking calls its callers use.
    ''' The operations and their message names are those of the service (OperatingSystem.asmx).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="OperatingSystemSoap", [Namespace]:="http://www.solneza.com/Monitor/Standard/OperatingSystem")>  _
    Partial Public Class OperatingSystem
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.SolneZa_SDK_Web_References_OperatingSystem_OperatingSystem
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/OperatingSystem/GetFreeSystemMemory", RequestNamespace:="http://www.solneza.com/Monitor/Standard/OperatingSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/OperatingSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFreeSystemMemory() As Long
            Dim results() As Object = Me.Invoke("GetFreeSystemMemory", New Object(-1) {})
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/OperatingSystem/GetProcessCpuUsage", RequestNamespace:="http://www.solneza.com/Monitor/Standard/OperatingSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/OperatingSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProcessCpuUsage(ByVal pid As Integer, ByVal recursive As Boolean) As Double
            Dim results() As Object = Me.Invoke("GetProcessCpuUsage", New Object() {pid, recursive})
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/OperatingSystem/GetProcessMemoryUsage", RequestNamespace:="http://www.solneza.com/Monitor/Standard/OperatingSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/OperatingSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProcessMemoryUsage(ByVal pid As Integer, ByVal recursive As Boolean) As Double
            Dim results() As Object = Me.Invoke("GetProcessMemoryUsage", New Object() {pid, recursive})
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/OperatingSystem/IsPortAvailableCheckModules", RequestElementName:="IsPortAvailableCheckModules", RequestNamespace:="http://www.solneza.com/Monitor/Standard/OperatingSystem", ResponseElementName:="IsPortAvailableCheckModulesResponse", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/OperatingSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="IsPortAvailable1")>  _
        Public Overloads Function IsPortAvailable(ByVal ipAddress As String, ByVal port As Integer, ByVal checkModules As Boolean) As Boolean
            Dim results() As Object = Me.Invoke("IsPortAvailable1", New Object() {ipAddress, port, checkModules})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/OperatingSystem/IsPortAvailable", RequestNamespace:="http://www.solneza.com/Monitor/Standard/OperatingSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/OperatingSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function IsPortAvailable(ByVal ipAddress As String, ByVal port As Integer) As Boolean
            Dim results() As Object = Me.Invoke("IsPortAvailable", New Object() {ipAddress, port})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/OperatingSystem/UserExists", RequestNamespace:="http://www.solneza.com/Monitor/Standard/OperatingSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/OperatingSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserExists(ByVal user As String) As Boolean
            Dim results() As Object = Me.Invoke("UserExists", New Object() {user})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/OperatingSystem/CreateUser", RequestNamespace:="http://www.solneza.com/Monitor/Standard/OperatingSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/OperatingSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CreateUser(ByVal user As String, ByVal password As String, ByVal description As String)
            Me.Invoke("CreateUser", New Object() {user, password, description})
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/OperatingSystem/DeleteUser", RequestNamespace:="http://www.solneza.com/Monitor/Standard/OperatingSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/OperatingSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteUser(ByVal user As String)
            Me.Invoke("DeleteUser", New Object() {user})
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
End Namespace
