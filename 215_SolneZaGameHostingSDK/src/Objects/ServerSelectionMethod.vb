Imports System.Collections.Generic
Imports System.CodeDom.Compiler

Namespace Objects
''' <summary>
''' Defines how to select a server when creating a service
''' </summary>
Public Enum ServerSelectionMethod

    ''' <summary>
    ''' Store all potential servers in the list, selects the one with the highest number of left-over slots
    ''' </summary>
    LessSlots = 0

    ''' <summary>
    ''' Select all servers as potential targets, servers are selected by game then by package then by load-balance order or by index if the order numbers are the same
    ''' </summary>
    RoundRobin = 1

    ''' <summary>
    ''' Select all servers as potential targets, servers are selected by game then by package then by CPU usage
    ''' </summary>
    CPULoadBalancing = 2

    ''' <summary>
    ''' Select all servers as potential targets, servers are selected by game then by package then by the number of assigned services
    ''' </summary>
    LessServices = 3

    ''' <summary>
    ''' Store all potential servers in the list, selects the one with the lowest number of left-over slots
    ''' </summary>
    MostSlots = 4

    ''' <summary>
    ''' Select all servers as potential targets, servers are selected by game then by package then by the number of assigned services, in reverse order
    ''' </summary>
    MostServices = 5

    ''' <summary>
    ''' Select all servers as potential targets, servers are selected by game then by package then by Memory usage
    ''' </summary>
    MemoryLoadBalancing = 6

End Enum
End Namespace
