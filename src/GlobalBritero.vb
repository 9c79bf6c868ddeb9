' Program-wide state shared by all forms and modules: the game situation (down, distance, yard
' line, clock, quarter, timeouts), both rosters and their in-game markers, the offense and defense
' slots, play results, dice values, file paths, and the TCP listener with its host and remote
' strings. Nothing here is set beyond default values, so zero, Nothing and False are the starting
' state until other code assigns them.
Option Strict Off
Option Explicit On

Imports System.Net.Sockets

Module GlobalBritero
	''' <summary>
	''' Visual Basic array bounds are inclusive, so (10) gives eleven slots, 0 through 10, and (100)
	''' gives 101.
	''' </summary>
	Public DefenseNumber(10) As Short
	Public OffenseNumber(10) As Short
	Public DefenseName(10) As String
	Public OffenseName(10) As String
	''' <summary>
	''' VInTheGame and HInTheGame have the same size as VisitNumber and HomeNumber, 101 slots each.
	''' </summary>
	Public VInTheGame(100) As Short
	Public HInTheGame(100) As Short
	Public VisitCarries(100) As Short
	Public HomeCarries(100) As Short
	Public HomeNumber(100) As Short
	Public VisitNumber(100) As Short
	Public DSpecial(10) As Short
	''' <summary>
	''' Arrays sized 200 hold 201 entries, 0 through 200, the same span used by PlayerNumbers,
	''' PlayerNames and the other player arrays below.
	''' </summary>
	Public GamePlayedChecker(200) As Short
	Public PlayerStatus(200) As String
	
	' Sort Up and Down Stats
	Public SSNumD As Short
	Public SSFileD As String
	Public SSNumPass As Short
	Public SSFilePass As String
	Public SSNumRush As Short
	Public SSFileRush As String
	Public SSNumRec As Short
	Public SSFileRec As Short
	Public SSNumUniv As Short
	Public SSFileUniv As String
	
	Public FilePath As String
	Public HomeTeam As Short
	Public VisitTeam As Short
	Public OffensiveTeam As String
	Public DZone(10) As Short
	Public OZone(10) As Short
	Public VisitHelmetFile As String
	Public HomeHelmetFile As String
	Public xmlCoachFile As String
	Public VCoachFile As String
	Public HCoachFile As String
	Public VCoachResponsibility As String
	Public HCoachResponsibility As String
	Public DisplayPlayer As Short
	Public OffPlayer As Short
	Public DefPlayer As Short
	Public OffensePoints As Short
	Public DefensePoints As Short
	Public PlayByPlay As String
	Public OldPlayByPlay As String
	Public PenltyS As String
	Public OffRating As String
	Public ExtraPlayByPlay As String
	Public DefRating As String
	Public InjuryDescription As String
	Public BeginString As String
	Public BC As String
	Public PenaltyOnPlay As String
	Public PenltyOn As String
	Public Turnover As Short
	Public DownInfluence As Short
	Public Touchdown As Short
	Public YardageGained As Short
	Public OldYardageGained As Short
	Public YardageGainedWithoutPenalty As Short
	Public CommandButtonSituation As Short
	Public TimeUsed As Short
	''' <summary>
	''' This field is a Single while the other time fields are Short, so fractions survive here but
	''' are rounded when assigned to a Short field under Option Strict Off.
	''' </summary>
	Public TimeUsedHuddle As Single
	Public TimeUsedTotal As Short
	Public TimeRemaining As Short
	Public OldTimeUsed As Short
	Public Quarter As Short
	Public SafetyKO As String
	Public EndOfGameMarker As String
	Public OPackage As Short
	Public DPackage As Short
	Public AttackedZone As Short
	Public ClimateEffect As Short
	''' <summary>
	''' Three dimensions with inclusive bounds give 3 by 19 by 12 slots, 684 Shorts in total.
	''' </summary>
	Public Platoons(2, 18, 11) As Short
	Public DefenseReady As Short
	Public HTimeouts As Short
	Public VTimeouts As Short
	Public AbortStatsKeep As Boolean
	Public ResultNumber As String
	Public D20 As Short
	Public D10 As Short
	Public D6 As Short
	Public D6a As Short
	Public D6b As Short
	Public PlayerNumbers(200) As Short
	Public PlayerNames(200) As String
	Public PlayerID(200) As String
	Public PlayerPos1(200) As String
	Public PlayerPos2(200) As String
	Public PlayerPos3(200) As String
	''' <summary>
	''' Starts as a 2 by 2 array of Nothing strings.
	''' </summary>
	Public UnivArray(1, 1) As String
	Public VisitDrive As Short
	Public HomeDrive As Short
	Public TypeOfGame As String
	Public NetFileID As String
	Public NetFile As String
	''' <summary>
	''' Starts as Nothing; a listener has to be created and started before it can accept
	''' connections.
	''' </summary>
	Public Listener As TcpListener
	Public StopListener As Boolean
	Public ActiveThreads As Integer
	Public IPJoin As String
	Public HostIs As String
	Public RemoteIs As String
	Public TurnoverType As String
	Public DClickedOn As Short
	Public OClickedOn As Short
	Public DFormation As Short
	Public OFormation As Short
	Public GameCounter As Short
	Public HomeTeamInitials As String
	Public VisitTeamInitials As String
	Public HomeTeamName As String
	Public VisitTeamName As String
	Public PenaltyYards As Short
	Public RushYards As Short
	Public ReturnYards As Short
	Public PuntYards As Short
	Public DefCover As Short
	Public VDefCover As Short
	Public HDefCover As Short
	Public KOReturner As Short
	Public KOReturnResult As Short
	Public PTReturner As Short
	Public PTReturnResult As String
	Public PassYards As Short
	Public WinningPlayer As Short
	Public Punter As Short
	Public Kicker As Short
	Public Returner As Short
	Public Passer As Short
	Public ReceivedFirstKO As String
	Public ReceivedFirstChoice As String
	Public Deferred As String
	Public ToGo As Short
	Public Down As Short
	Public YardLine As Short
	Public OldYardLine As Short
	Public OldDown As Short
	Public OldToGo As Short
	Public PlayType As String
	Public Carrier As Short
	Public IntendedReceiver As Short
	Public IntendedRec As String
	Public BeginS As String
	Public WinningColumn As String
	Public CoverMan(5) As Short
	Public UnivLast As Short
	''' <summary>
	''' 27 slots, indexes 0 through 26.
	''' </summary>
	Public AlphaOrder(26) As Short
	Public ThreadIndex As Integer
	Public FatigueRat(200) As Short
	Public DFatigue(10) As Short
	Public OFatigue(10) As Short

    ''' <summary>
    ''' Four Boolean flags, indexes 0 to 3, all False until set.
    ''' </summary>
    Public OT2013(3) As Boolean
End Module
