Imports System.Web.Services
Imports SolneZa.SDK.Remote
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK

<WebService(Namespace:="http://www.solneza.com/Monitor/Standard/ModuleApiGateway")>
Public Class ModuleApiGateway
    Inherits WebServiceBase

    <Serializable>
    Public Structure CommandResponse
        Public Response As Object
        Public SerializedException As String
    End Structure

    ''' <summary>
    ''' Execute a command in a module
    ''' </summary>
    ''' <param name="commandName">The name of the command to execute</param>
    ''' <param name="arguments">An object containing command arguments</param>
    ''' <param name="commandResponse">The object containing command execution results</param>
    ''' <returns>True on success of the command</returns>
    <WebMethod(MessageName:="ExecuteModuleCommandWithWait")>
    Public Function ExecuteModuleCommand(ByVal commandName As String, ByVal arguments As Object, ByRef commandResponse As CommandResponse, waitForResponse As Boolean) As Boolean
        ' Called outside the Try, so its failure reaches the caller as an exception rather than a
        ' False result.
        VerifyWebServer()

        Try
            Dim messageArgs As New ModuleApiMessageArgs(ModuleApiMessageType.Command, commandName, arguments, waitForResponse)
            IModuleApiGateway.GetInstance().SendMessage(messageArgs)
            commandResponse.Response = messageArgs.Response

            ' Otherwise SerializedException is cleared.
            If messageArgs.Exception IsNot Nothing Then
                commandResponse.SerializedException = ObjectXml.ObjectToSoap(messageArgs.Exception)
            Else
                commandResponse.SerializedException = Nothing
            End If

            Return messageArgs.Success
        Catch ex As Exception
            LogManager.WriteError(ex)
            ' Failures are not rethrown; the caller gets False plus this SOAP text, and Response
            ' keeps whatever was assigned before the failure.
            commandResponse.SerializedException = ObjectXml.ObjectToSoap(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Execute a command in a module
    ''' </summary>
    ''' <param name="commandName">The name of the command to execute</param>
    ''' <param name="arguments">An object containing command arguments</param>
    ''' <param name="commandResponse">The object containing command execution results</param>
    ''' <returns>True on success of the command</returns>
    <WebMethod()>
    Public Function ExecuteModuleCommand(ByVal commandName As String, ByVal arguments As Object, ByRef commandResponse As CommandResponse) As Boolean
        ' Always waits, so the original single-name method keeps blocking behaviour; the
        ' four-argument overload is published as ExecuteModuleCommandWithWait because ASMX needs a
        ' unique message name per overload.
        Return ExecuteModuleCommand(commandName, arguments, commandResponse, True)
    End Function

End Class
