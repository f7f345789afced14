Namespace Objects
''' <summary>
''' Defines when and how to add the +ip command line parameter to a service command line
''' </summary>
Public Enum ForceBindIp

    ''' <summary>
    ''' Never add the +ip parameter
    ''' </summary>
    Disabled = 0

    ''' <summary>
    ''' Always use the 32bit version of the +ip parameter
    ''' </summary>
    ForceBindIp32 = 1

    ''' <summary>
    ''' Always use the 64bit version of the +ip parameter
    ''' </summary>
    ForceBindIp64 = 2
End Enum
End Namespace
