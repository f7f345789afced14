Imports SolneZa.GameHosting.SDK.Security
Namespace TeamSpeak
''' <summary>
''' Defines token types
''' </summary>
Public Enum TeamSpeakTokenType

    ''' <summary>
    ''' Server group token
    ''' </summary>
    ServerGroup = 0

    ''' <summary>
    ''' Channel group token
    ''' </summary>
    ChannelGroup = 1
End Enum
End Namespace
