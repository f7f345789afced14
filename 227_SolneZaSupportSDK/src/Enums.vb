''' <summary>
''' Support Module Enums
''' </summary>
Public Enum TicketStatus
    ''' <summary>
    ''' Stored as its integer value in the SupportConfig Name column.
    ''' </summary>
    Open = 0
    Closed = 1
    All = 2
End Enum

Public Enum TicketPriority
    Low = 0
    Medium = 1
    High = 2
End Enum

Public Enum UserDisplayName
    UserName = 0
    FullName = 1
    Email = 2
End Enum
