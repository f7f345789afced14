Namespace TeamSpeak
    ''' <summary>
    ''' The TeamSpeak server generation a connection talks to; the values are the numbers
    ''' TeamSpeakServerConnection.TeamspeakVersion holds (2 until the greeting says 3).
    ''' </summary>
    Public Enum TeamSpeakVersion
        Teamspeak2 = 2
        Teamspeak3 = 3
    End Enum
End Namespace
