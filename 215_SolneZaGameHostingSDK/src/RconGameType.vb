Imports System.CodeDom.Compiler
Imports SolneZa.GameHosting.SDK.Objects
''' <summary>
''' Defines the available game types for v1, v2 and non-udp query type
''' </summary>
Public Enum RCONGameType

    ''' <summary>
    ''' Monitoring disabled or custom query
    ''' </summary>
    Disabled = 0
    ''' <summary>
    ''' Each value is set explicitly, so the order of these lines does not decide the number. 11 is
    ''' unassigned, and a new member needs a number not already listed here.
    ''' </summary>
    EnemyTerritory = 1
    CallOfDuty = 2
    CODUO = 3
    MOHAA = 4
    HalfLife = 5
    CounterStrike = 6
    ConditionZero = 7
    NaturalSelection = 8
    DayOfDefeat = 9
    MOHPacificAssault = 10
    SoldierOfFortuneII = 12
    CounterStrikeSource = 13
    Battlefield2 = 14
    AmericasArmy = 15
    BadCompany2 = 16
    QuakeWars = 17

    ''' <summary>
    ''' The Send Console Command function is not implemented in the query monitor
    ''' </summary>
    ConsoleInput = 18
    SanAndreasMultiPlayer = 19
    CrysisXmlRpc = 20

    ''' <summary>
    ''' Teamspeak 2/3
    ''' </summary>
    TeamSpeak3 = 21
    UnityTelnet = 22
    FiveM = 23

    ''' <summary>
    ''' The Send Console Command function is implemented in the query monitor
    ''' </summary>
    Custom = 24
    RustWeb = 25
    BattleEye = 26
End Enum
