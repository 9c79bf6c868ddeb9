Option Strict Off
Option Explicit On
Module StatsBritero
	'This module handles read/writes for the STATS records
	
	Structure StatsCompType
		<VBFixedString(14)> Public PlayerName As String
		<VBFixedString(3)> Public TeamInitials As String
		Public Rushes As Short
		Public RushingYards As Short
		Public RushingTDs As Short
		Public RushingLong As Short
		Public PassAttempts As Short
		Public PassCompletions As Short
		Public PassYards As Short
		Public PassInterceptions As Short
		Public PassTDs As Short
		Public PassLong As Short
		Public PassSacked As Short
		Public PassSackedYards As Short
		Public Receptions As Short
		Public ReceptionYards As Short
		Public ReceptionTDs As Short
		Public ReceptionLong As Short
		Public Fumbles As Short
		Public FumblesLost As Short
		Public MatchupsO As Short 'these are offensive matchups
		Public MatchupsOWon As Short 'are these needed? I know this one isn't
		Public Interceptions As Short
		Public InterceptionYards As Short
		Public ForcedFumbles As Short
		Public FumblesRecovered As Short
		Public FumbleYards As Short
		Public Sacks As Short
		Public SackYards As Short
		Public PassesDefended As Short
		Public ReturnTDs As Short
		Public Stuffs As Short
		Public FGAttempts30 As Short
		Public FGMade30 As Short
		Public FGAttempts40 As Short
		Public FGMade40 As Short
		Public FGAttempts50 As Short
		Public FGMade50 As Short
		Public FGAttempts50Plus As Short
		Public FGMade50Plus As Short
		Public FGLong As Short
		Public XPAttempts As Short
		Public XPMade As Short
		Public Punts As Short
		Public PuntYards As Short
		Public PuntLong As Short
		Public PuntsBlocked As Short
		Public PuntTouchbacks As Short
		Public PuntsFairCaught As Short
		Public PuntsReturned As Short
		Public PuntReturnYards As Short
		Public PuntsIn20 As Short
		Public KOReturns As Short
		Public KOReturnYards As Short
		Public KOTDs As Short
		Public KOLong As Short
		Public PTReturns As Short
		Public PTFairCatches As Short
		Public PTReturnYards As Short
		Public PTTDs As Short
		Public PTLong As Short
		Public InTheGame As Short
		Public GamesPlayed As Short
		<VBFixedString(8)> Public CodeNumber As String
		Public SacksAllowed As Short
		Public SackYardsLost As Short
		
		Public MatchupsD As Short 'Defensive matchups
		Public MatchupsDWon As Short
		Public MatchupsS As Short
		Public MatchupsSWon As Short
        <VBFixedString(26)> Public Extra As String
	End Structure
	
	Structure StatsType
		<VBFixedString(1)> Public STLeague As String
		<VBFixedString(2)> Public STHomeTeam As String
		<VBFixedString(2)> Public STVisitTeam As String
		<VBFixedString(2)> Public STQuarter As String
		<VBFixedString(2)> Public STDown As String
		<VBFixedString(3)> Public STToGo As String
		<VBFixedString(6)> Public STTime As String
		<VBFixedString(3)> Public STTimeUsed As String
		<VBFixedString(4)> Public STYardLine As String
		<VBFixedString(1)> Public STPossession As String
		<VBFixedString(4)> Public STPlayNumber As String
		<VBFixedString(1)> Public STPlayType As String
		<VBFixedString(5)> Public STBallCarrier As String
		<VBFixedString(5)> Public STReceiver As String
		<VBFixedString(5)> Public STPunter As String
		<VBFixedString(5)> Public STKicker As String
		<VBFixedString(5)> Public STPasser As String
		<VBFixedString(5)> Public STReturner As String
		<VBFixedString(5)> Public STKOReturner As String
		<VBFixedString(5)> Public STPTReturner As String
		<VBFixedString(4)> Public STRunResult As String
		<VBFixedString(4)> Public STPassResult As String
		<VBFixedString(3)> Public STSackResult As String
		<VBFixedString(2)> Public STTurnoverResult As String
		<VBFixedString(3)> Public STPenaltyResult As String
		<VBFixedString(2)> Public STFGResult As String
		<VBFixedString(3)> Public STPuntResult As String
		<VBFixedString(4)> Public STReturnResult As String
		<VBFixedString(4)> Public STKOReturnResult As String
		<VBFixedString(4)> Public STPTReturnResult As String
		<VBFixedString(2)> Public STFirstDownTouchDown As String
		<VBFixedString(5)> Public STMatchupOffense As String
		<VBFixedString(5)> Public STMatchupDefense As String
		<VBFixedString(5)> Public STMatchupWinner As String
		<VBFixedString(5)> Public STOffOnTheField0 As String
		<VBFixedString(5)> Public STOffOnTheField1 As String
		<VBFixedString(5)> Public STOffOnTheField2 As String
		<VBFixedString(5)> Public STOffOnTheField3 As String
		<VBFixedString(5)> Public STOffOnTheField4 As String
		<VBFixedString(5)> Public STOffOnTheField5 As String
		<VBFixedString(5)> Public STOffOnTheField6 As String
		<VBFixedString(5)> Public STOffOnTheField7 As String
		<VBFixedString(5)> Public STOffOnTheField8 As String
		<VBFixedString(5)> Public STOffOnTheField9 As String
		<VBFixedString(5)> Public STOffOnTheField10 As String
		<VBFixedString(5)> Public STDefOnTheField0 As String
		<VBFixedString(5)> Public STDefOnTheField1 As String
		<VBFixedString(5)> Public STDefOnTheField2 As String
		<VBFixedString(5)> Public STDefOnTheField3 As String
		<VBFixedString(5)> Public STDefOnTheField4 As String
		<VBFixedString(5)> Public STDefOnTheField5 As String
		<VBFixedString(5)> Public STDefOnTheField6 As String
		<VBFixedString(5)> Public STDefOnTheField7 As String
		<VBFixedString(5)> Public STDefOnTheField8 As String
		<VBFixedString(5)> Public STDefOnTheField9 As String
		<VBFixedString(5)> Public STDefOnTheField10 As String
		<VBFixedString(2)> Public STFGDistance As String
        <VBFixedString(148)> Public Extra As String
	End Structure
	
    Public Stats As StatsType
    Public StatsLen As Short, StatsFile As String, StatsNum As Short
    Public StatsCurrentRecord As Short 'the record number of the Compiled Stats file
    Public StatsLastRecord As Short 'the last record number of the Compiled Stats file
    Public FileToCompile As String
    Public StatsCompileNumber As Short
	Public StatsComp As StatsCompType
	Public StatsCompFile As String
    Public StatsCompLen, StatsCompNum As Short
    Public StatsCompCurrentRecord As Short 'the record number of the Compiled Stats file
    Public StatsCompLast As Short 'the last record number of the Compiled Stats file
	Structure TeamStatsType
		<VBFixedString(20)> Public TeamName As String
		<VBFixedString(3)> Public TeamInitials As String
		Public GamesWon As Short
		Public GamesLost As Short
		Public GamesTied As Short
		<VBFixedString(20)> Public Opponent0 As String
		<VBFixedString(20)> Public Opponent1 As String
		<VBFixedString(20)> Public Opponent2 As String
		<VBFixedString(20)> Public Opponent3 As String
		<VBFixedString(20)> Public Opponent4 As String
		<VBFixedString(20)> Public Opponent5 As String
		<VBFixedString(20)> Public Opponent6 As String
		<VBFixedString(20)> Public Opponent7 As String
		<VBFixedString(20)> Public Opponent8 As String
		<VBFixedString(20)> Public Opponent9 As String
		<VBFixedString(20)> Public Opponent10 As String
		<VBFixedString(20)> Public Opponent11 As String
		<VBFixedString(20)> Public Opponent12 As String
		<VBFixedString(20)> Public Opponent13 As String
		<VBFixedString(20)> Public Opponent14 As String
		<VBFixedString(20)> Public Opponent15 As String
		<VBFixedString(20)> Public Opponent16 As String
		<VBFixedString(20)> Public Opponent17 As String
		<VBFixedString(20)> Public Opponent18 As String
		<VBFixedString(20)> Public Opponent19 As String
		<VBFixedString(20)> Public Opponent20 As String
		<VBFixedString(20)> Public Opponent21 As String
		<VBFixedString(20)> Public Opponent22 As String
		<VBFixedString(20)> Public Opponent23 As String
		<VBFixedString(20)> Public Opponent24 As String
		<VBFixedString(20)> Public Opponent25 As String
		<VBFixedString(20)> Public Opponent26 As String
		<VBFixedString(20)> Public Opponent27 As String
		<VBFixedString(20)> Public Opponent28 As String
		<VBFixedString(20)> Public Opponent29 As String
		<VBFixedString(20)> Public Opponent30 As String
		'Each of these should be a 7 letter  string--4 letters (TeamInitials) + 3 numbers (score)
		<VBFixedString(7)> Public GameScore0 As String
		<VBFixedString(7)> Public GameScore1 As String
		<VBFixedString(7)> Public GameScore2 As String
		<VBFixedString(7)> Public GameScore3 As String
		<VBFixedString(7)> Public GameScore4 As String
		<VBFixedString(7)> Public GameScore5 As String
		<VBFixedString(7)> Public GameScore6 As String
		<VBFixedString(7)> Public GameScore7 As String
		<VBFixedString(7)> Public GameScore8 As String
		<VBFixedString(7)> Public GameScore9 As String
		<VBFixedString(7)> Public GameScore10 As String
		<VBFixedString(7)> Public GameScore11 As String
		<VBFixedString(7)> Public GameScore12 As String
		<VBFixedString(7)> Public GameScore13 As String
		<VBFixedString(7)> Public GameScore14 As String
		<VBFixedString(7)> Public GameScore15 As String
		<VBFixedString(7)> Public GameScore16 As String
		<VBFixedString(7)> Public GameScore17 As String
		<VBFixedString(7)> Public GameScore18 As String
		<VBFixedString(7)> Public GameScore19 As String
		<VBFixedString(7)> Public GameScore20 As String
		<VBFixedString(7)> Public GameScore21 As String
		<VBFixedString(7)> Public GameScore22 As String
		<VBFixedString(7)> Public GameScore23 As String
		<VBFixedString(7)> Public GameScore24 As String
		<VBFixedString(7)> Public GameScore25 As String
		<VBFixedString(7)> Public GameScore26 As String
		<VBFixedString(7)> Public GameScore27 As String
		<VBFixedString(7)> Public GameScore28 As String
		<VBFixedString(7)> Public GameScore29 As String
		<VBFixedString(7)> Public GameScore30 As String
		Public Q1Score As Short
		Public Q2Score As Short
		Public Q3Score As Short
		Public Q4Score As Short
		Public Q5Score As Short
		Public Q1DScore As Short
		Public Q2DScore As Short
		Public Q3DScore As Short
		Public Q4DScore As Short
		Public Q5DScore As Short
		Public OffRushes As Short
		Public OffRushingYards As Short
		Public OffRushingTDs As Short
		Public OffRushingLong As Short
		Public OffPassAttempts As Short
		Public OffPassCompletions As Short
		Public OffPassYards As Short
		Public OffPassInterceptions As Short
		Public OffPassTDs As Short
		Public OffPassLong As Short
		Public OffPassSacked As Short
		Public OffPassSackedYards As Short
		Public OffFGAttempts As Short
		Public OffFGMade As Short
		Public OffFGLong As Short
		Public OffXPAttempts As Short
		Public OffXPMade As Short
		Public Punts As Short
		Public PuntYards As Short
		Public PuntLong As Short
		Public PuntsBlocked As Short
		Public PuntsFairCaught As Short
		Public PuntTouchbacks As Short
		Public PuntsIn20 As Short
		Public PuntsReturned As Short
		Public PuntReturnYards As Short
		Public DefRushes As Short
		Public DefRushingYards As Short
		Public DefRushingTDs As Short
		Public DefRushingLong As Short
		Public DefPassAttempts As Short
		Public DefPassCompletions As Short
		Public DefPassYards As Short
		Public DefPassInterceptions As Short
		Public DefPassTDs As Short
		Public DefPassLong As Short
		Public DefPassSacked As Short
		Public DefPassSackedYards As Short
		Public OffFumbles As Short
		Public OffFumblesLost As Short
		Public Matchups As Short
		Public MatchupsWon As Short
		Public Interceptions As Short
		Public InterceptionYards As Short
		Public ForcedFumbles As Short
		Public FumblesRecovered As Short
		Public FumbleYards As Short
		Public Sacks As Short
		Public SackYards As Short
		Public PassesDefended As Short
		Public KOReturns As Short
		Public KOReturnYards As Short
		Public KOTDs As Short
		Public KOLong As Short
		Public DefKOReturns As Short
		Public DefKOReturnYards As Short
		Public DefKOTDs As Short
		Public DefKOLong As Short
		Public PTReturns As Short
		Public PTFairCatches As Short
		Public PTReturnYards As Short
		Public PTTDs As Short
		Public PTLong As Short
		Public FirstDownsRushing As Short
		Public FirstDownsPassing As Short
		Public FirstDownsPenalty As Short
		Public Penalties As Short
		Public PenaltyYards As Short
		Public TimeOfPossession As Single
		Public ThirdDownConversions As Short
		Public ThirdDownAttempts As Short
		Public FourthDownConversions As Short
		Public FourthDownAttempts As Short
		Public DefFirstDownsRushing As Short
		Public DefFirstDownsPassing As Short
		Public DefFirstDownsPenalty As Short
		Public DefPenalties As Short
		Public DefPenaltyYards As Short
		Public DefThirdDownConversions As Short
		Public DefThirdDownAttempts As Short
		Public DefFourthDownConversions As Short
		Public DefFourthDownAttempts As Short
		Public PlayType0 As Short
		Public PlayType1 As Short
		Public PlayType2 As Short
		Public PlayType3 As Short
		Public PlayType4 As Short
        <VBFixedString(40)> Public Extra As String
	End Structure
    Public TeamStats As TeamStatsType
    Public TeamStatsLen, TeamStatsNum, TeamStatsCurrentRecord, TeamStatsLast As Short
    Public TeamStatsFile As String
End Module
