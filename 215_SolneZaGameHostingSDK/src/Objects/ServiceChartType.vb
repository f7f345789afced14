Imports System.CodeDom.Compiler

Namespace Objects
''' <summary>
''' Defines the chart type for GetServiceUsageHistory automation function
''' </summary>
Public Enum ServiceChartType

    ''' <summary>
    ''' Player chart (Player count - Time)
    ''' </summary>
    Players = 1

    ''' <summary>
    ''' Processor chart (CPU usage percent - Time)
    ''' </summary>
    Processor = 2

    ''' <summary>
    ''' Memory chart (Memory in MB - Time)
    ''' </summary>
    Memory = 3

End Enum
End Namespace
