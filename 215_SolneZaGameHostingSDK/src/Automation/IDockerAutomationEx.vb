Imports SolneZa.GameHosting.SDK.Objects

Namespace Automation
''' <summary>
''' A helper interface which can be used by any function with IDockerAutomation parameters to extend the Docker properties with more GameHosting oriented details
''' </summary>
Public Interface IDockerAutomationEx

    ''' <summary>
    ''' Setup the Docker properties used on service install
    ''' </summary>
    ''' <param name="thisGame">Selected game object</param>
    ''' <param name="thisService">Selected service object</param>
    Sub Configure(thisGame As Game, thisService As Service)

End Interface
End Namespace
