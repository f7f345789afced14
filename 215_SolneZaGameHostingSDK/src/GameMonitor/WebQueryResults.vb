Namespace GameMonitor
''' <summary>
''' Defines results of a game monitor query
''' </summary>
<Serializable>
Public Structure WebQueryResults
    ''' <summary>
    ''' Query protocol used by the query
    ''' </summary>
    Public Protocol As String

    ''' <summary>
    ''' Number of players detected
    ''' </summary>
    Public NumPlayers As Integer

    ''' <summary>
    ''' Maximum number of players
    ''' </summary>
    Public MaxPlayers As Integer
End Structure
End Namespace
