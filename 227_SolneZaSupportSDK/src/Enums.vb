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
    FistName = 3
    LastName = 4
    FirstInitialLastName = 5
    FirstNameLastInitial = 6
End Enum

''' <summary>
''' A ticket's priority (SupportTicket.Priority; display names in Resources.Objects.SupportTicketPriority).
''' </summary>
Public Enum SupportTicketPriority
    Low = 0
    Normal = 1
    High = 2
End Enum

''' <summary>
''' A ticket's status (SupportTicket.Status; display names in Resources.Objects.SupportTicketStatus).
''' </summary>
Public Enum SupportTicketStatus
    Open = 1
    Answered = 2
    ClientReply = 3
    Closed = 4
End Enum
