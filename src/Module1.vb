''' <summary>
''' Holds the program's shared state as module-level Friend fields, so any code in the same assembly
''' reads and writes one copy of each without passing values around. Most fields come in V- and
''' H-prefixed pairs that mirror each other, one per side. Values come only from the initializers
''' here, which run once when the module is first touched: most flags start False, most counters
''' start at 0, and a few start at 1. No method here resets anything, so later code sees whatever
''' earlier code left behind unless it reassigns the fields itself.
''' </summary>
Module Module1

    ''' <summary>
    ''' Fifteen slots for this side, five each under DEF, MID and FWD. Each starts as "-" rather
    ''' than Nothing, so it can be shown or compared before anything is assigned.
    ''' </summary>
    Friend VDEF1 As String = "-"
    Friend VDEF2 As String = "-"
    Friend VDEF3 As String = "-"
    Friend VDEF4 As String = "-"
    Friend VDEF5 As String = "-"
    Friend VMID1 As String = "-"
    Friend VMID2 As String = "-"
    Friend VMID3 As String = "-"
    Friend VMID4 As String = "-"
    Friend VMID5 As String = "-"
    Friend VFWD1 As String = "-"
    Friend VFWD2 As String = "-"
    Friend VFWD3 As String = "-"
    Friend VFWD4 As String = "-"
    Friend VFWD5 As String = "-"
    ''' <summary>
    ''' Mirrors the V block above, with the same fifteen names and the same "-" default; add or
    ''' remove slots in both blocks together.
    ''' </summary>
    Friend HDEF1 As String = "-"
    Friend HDEF2 As String = "-"
    Friend HDEF3 As String = "-"
    Friend HDEF4 As String = "-"
    Friend HDEF5 As String = "-"
    Friend HMID1 As String = "-"
    Friend HMID2 As String = "-"
    Friend HMID3 As String = "-"
    Friend HMID4 As String = "-"
    Friend HMID5 As String = "-"
    Friend HFWD1 As String = "-"
    Friend HFWD2 As String = "-"
    Friend HFWD3 As String = "-"
    Friend HFWD4 As String = "-"
    Friend HFWD5 As String = "-"
    ''' <summary>
    ''' Each side has its own flag, so setting one never changes the other.
    ''' </summary>
    Friend vshottime As Boolean = False
    Friend hshottime As Boolean = False
    Friend vshotthinktime As Boolean = False
    Friend hshotthinktime As Boolean = False
    Friend vautosubtime As Boolean = False
    Friend hautosubtime As Boolean = False
    ''' <summary>
    ''' Starts at 4000. Being Integer, a fractional value assigned under implicit conversion is
    ''' rounded to the nearest whole number, with halves going to the even one, rather than
    ''' truncated.
    ''' </summary>
    Friend speed As Integer = 4000
    Friend END_PERIOD As Boolean = False
    Friend V_SHOT As Boolean = False
    Friend H_SHOT As Boolean = False
    Friend gameover As Boolean = False
    ''' <summary>
    ''' Starts as "" rather than Nothing: winner = "" is True either way in VB, but winner.Length
    ''' would throw only on Nothing.
    ''' </summary>
    Friend winner As String = ""
    Friend VCPU_SUB As Boolean = False
    Friend HCPU_SUB As Boolean = False

    'nice array for the video game variables
    Friend hraw As String()
    ''' <summary>
    ''' Like hraw, these arrays are declared without a size and stay Nothing until assigned, so
    ''' indexing one first throws NullReferenceException.
    ''' </summary>
    Friend craw As String()
    Friend vraw As String()
    Friend shotaction As Boolean = False
    Friend whistleaction As Boolean = False
    Friend corneraction As Boolean = False
    Friend goalkickaction As Boolean = False
    Friend FACrollaction As Boolean = False
    Friend unusualaction As Boolean = False
    ''' <summary>
    ''' The only flag in this group that starts True.
    ''' </summary>
    Friend startplay As Boolean = True
    Friend IFKaction As Boolean = False
    Friend DFKaction As Boolean = False
    Friend penaltyaction As Boolean = False
    Friend Goldengoal As Boolean = False
    Friend Goldengoaled As Boolean = False
    Friend keepercatchaction As Boolean = False
    Friend pkshootoutresult As Boolean = False
    Friend pkwalkup As Boolean = False
    ''' <summary>
    ''' The per-side counts start at 0, but pkround starts at 1, so the first round is numbered 1.
    ''' </summary>
    Friend hpks As Integer = 0
    Friend vpks As Integer = 0
    Friend pkround As Integer = 1
    Friend pkshootoutredux As Boolean = False
    Friend vpksubs As Boolean = False
    ''' <summary>
    ''' A single space, not "": String.IsNullOrEmpty is False and Length is 1, unlike the empty
    ''' defaults elsewhere.
    ''' </summary>
    Friend PKresultforbox As String = " "
    Friend hpksubs As Boolean = False
    Friend injurycheckaction As Boolean = False
    Friend PKshootout As Boolean = False
    ''' <summary>
    ''' No initializer, so it holds the Integer default 0 until assigned.
    ''' </summary>
    Friend homeroad As Integer
    Friend startattack As Boolean = False
    Friend dropball As Boolean = False
    Friend throwin As Boolean = False
    ''' <summary>
    ''' The D suffix makes the literal Decimal, so 4.5 is held exactly and arithmetic on it avoids
    ''' Double's binary rounding.
    ''' </summary>
    Friend zone As Decimal = 4.5D
    Friend vballinsecondhalf As Boolean = False
    Friend vpossession As Boolean = False
    ''' <summary>
    ''' hdefense and vdefense both start at 1, with starter declared between them.
    ''' </summary>
    Friend hdefense As Integer = 1
    Friend starter As String = ""
    Friend vdefense As Integer = 1
    ''' <summary>
    ''' Strings without an initializer are Nothing until assigned, unlike the "" and "-" defaults
    ''' elsewhere.
    ''' </summary>
    Friend shootoutshooter As String
    Friend hdefensecheck As String
    ''' <summary>
    ''' These four Integers have no initializer, so they start at 0.
    ''' </summary>
    Friend vislegonetotal As Integer
    Friend homlegonetotal As Integer
    Friend visaggregate As Integer
    Friend homaggregate As Integer
    Friend vdefensecheck As String
    Friend clockrun As Boolean = False
    Friend goalkickpost As Boolean = False
    Friend assistor1 As String = ""
    Friend assistor As String
    Friend attacker As String
    Friend defender As String
    Friend FACtype As String
    Friend goalkicktype As Integer
    'For GOAL-- CORNER and GOALKICK
    Friend timer As Integer = 0
    Friend extratime As Integer = 0
    Friend refstoppage As Integer = 1
    ''' <summary>
    ''' Per-side match counters, all starting at 0.
    ''' </summary>
    Friend vcorners As Integer = 0
    Friend hcorners As Integer = 0
    Friend vshots As Integer = 0
    Friend hshots As Integer = 0
    Friend vsog As Integer = 0
    Friend hsog As Integer = 0
    Friend vscore As Integer = 0
    Friend hscore As Integer = 0
    Friend vsaves As Integer = 0
    Friend hsaves As Integer = 0
    Friend plus2bonus As Boolean = False
    Friend savekick As Boolean = False
    Friend goalieisinjured As Boolean = False
    Friend cornerkickpostaction As Boolean = False
    ''' <summary>
    ''' The 1 slots start as Nothing and the 2 slots as "". Both pass x = "" in VB, but Is Nothing
    ''' and .Length treat them differently.
    ''' </summary>
    Friend vcarded1 As String
    Friend hcarded1 As String
    Friend vcarded2 As String = ""
    Friend hcarded2 As String = ""
    Friend IDKaction As Boolean = False
    Friend comingofffreekick As Boolean = False
    Friend cornerkicker As String
    Friend cornerattacker As String
    Friend cornerkeeper As String
    Friend cornerdefender As String
    Friend goalscorer As String
    Friend IDKresult As String = ""
    Friend DFKresult As String = ""
    Friend vyellows As Integer = 0
    Friend hyellows As Integer = 0
    Friend vreds As Integer = 0
    Friend hreds As Integer = 0
    Friend hfouls As Integer = 0
    Friend vfouls As Integer = 0
    Friend DKaction As Boolean = False
    Friend plus1bonus As Boolean = False
    ''' <summary>
    ''' The only string flag here with a non-blank default, "CARD".
    ''' </summary>
    Friend edittype As String = "CARD"
    Friend uselast As Integer = 0
    Friend PKpost As Boolean = False
    Friend pkpre0 As Boolean = False
    Friend pKpre1 As Boolean = False
    ''' <summary>
    ''' Six Integers, three named nameforeactive and three namebackactive. The back ones are
    ''' declared after the name strings below, and all of them are 0 until assigned.
    ''' </summary>
    Friend nameforeactiver As Integer
    Friend nameforeactiveg As Integer
    Friend nameforeactiveb As Integer
    Friend namebackactiver As Integer
    Friend vteamname As String
    Friend hteamname As String
    Friend firstname As String
    Friend lastname As String
    Friend namebackactiveg As Integer
    Friend namebackactiveb As Integer
    ''' <summary>
    ''' One Random created at module start and shared, so draws continue a single sequence instead
    ''' of re-seeding per instance. Next's upper bound is exclusive, e.g. Dice.Next(1, 7) yields 1
    ''' to 6.
    ''' </summary>
    Friend Dice As New Random
    Friend PKshooter As String
    ''' <summary>
    ''' Seventeen player slots counted 0 to 16, plus two goalie slots 0 and 1. They are held as
    ''' Strings, so numeric use needs a conversion, which non-numeric text fails.
    ''' </summary>
    Friend player0createrat As String
    Friend player1createrat As String
    Friend player2createrat As String
    Friend player3createrat As String
    Friend player4createrat As String
    Friend player5createrat As String
    Friend player6createrat As String
    Friend player7createrat As String
    Friend player8createrat As String
    Friend player9createrat As String
    Friend player10createrat As String
    Friend player11createrat As String
    Friend player12createrat As String
    Friend player13createrat As String
    Friend player14createrat As String
    Friend player15createrat As String
    Friend player16createrat As String
    Friend goalie0createrat As String
    Friend goalie1createrat As String
    ''' <summary>
    ''' Four rating Strings, offensive and defensive for home and road. They are Nothing until
    ''' assigned.
    ''' </summary>
    Friend homeoffensiverating As String
    Friend homedefensiverating As String
    Friend roadoffensiverating As String
    Friend roaddefensiverating As String

    ''' <summary>
    ''' Seventeen V slots each of name, rating and position, counted from 1 where the createrat
    ''' fields above count from 0.
    ''' </summary>
    Friend vplayername1 As String
    Friend vplayername2 As String
    Friend vplayername3 As String
    Friend vplayername4 As String
    Friend vplayername5 As String
    Friend vplayername6 As String
    Friend vplayername7 As String
    Friend vplayername8 As String
    Friend vplayername9 As String
    Friend vplayername10 As String
    Friend vplayername11 As String
    Friend vplayername12 As String
    Friend vplayername13 As String
    Friend vplayername14 As String
    Friend vplayername15 As String
    Friend vplayername16 As String
    Friend vplayername17 As String
    Friend vplayerrating1 As String
    Friend vplayerrating2 As String
    Friend vplayerrating3 As String
    Friend vplayerrating4 As String
    Friend vplayerrating5 As String
    Friend vplayerrating6 As String
    Friend vplayerrating7 As String
    Friend vplayerrating8 As String
    Friend vplayerrating9 As String
    Friend vplayerrating10 As String
    Friend vplayerrating11 As String
    Friend vplayerrating12 As String
    Friend vplayerrating13 As String
    Friend vplayerrating14 As String
    Friend vplayerrating15 As String
    Friend vplayerrating16 As String
    Friend vplayerrating17 As String
    Friend vplayerposition1 As String
    Friend vplayerposition2 As String
    Friend vplayerposition3 As String
    Friend vplayerposition4 As String
    Friend vplayerposition5 As String
    Friend vplayerposition6 As String
    Friend vplayerposition7 As String
    Friend vplayerposition8 As String
    Friend vplayerposition9 As String
    Friend vplayerposition10 As String
    Friend vplayerposition11 As String
    Friend vplayerposition12 As String
    Friend vplayerposition13 As String
    Friend vplayerposition14 As String
    Friend vplayerposition15 As String
    Friend vplayerposition16 As String
    Friend vplayerposition17 As String


    ''' <summary>
    ''' Mirrors the V player block with the same 1 to 17 numbering; keep both sides the same length.
    ''' </summary>
    Friend hplayername1 As String
    Friend hplayername2 As String
    Friend hplayername3 As String
    Friend hplayername4 As String
    Friend hplayername5 As String
    Friend hplayername6 As String
    Friend hplayername7 As String
    Friend hplayername8 As String
    Friend hplayername9 As String
    Friend hplayername10 As String
    Friend hplayername11 As String
    Friend hplayername12 As String
    Friend hplayername13 As String
    Friend hplayername14 As String
    Friend hplayername15 As String
    Friend hplayername16 As String
    Friend hplayername17 As String
    Friend hplayerrating1 As String
    Friend hplayerrating2 As String
    Friend hplayerrating3 As String
    Friend hplayerrating4 As String
    Friend hplayerrating5 As String
    Friend hplayerrating6 As String
    Friend hplayerrating7 As String
    Friend hplayerrating8 As String
    Friend hplayerrating9 As String
    Friend hplayerrating10 As String
    Friend hplayerrating11 As String
    Friend hplayerrating12 As String
    Friend hplayerrating13 As String
    Friend hplayerrating14 As String
    Friend hplayerrating15 As String
    Friend hplayerrating16 As String
    Friend hplayerrating17 As String
    Friend hplayerposition1 As String
    Friend hplayerposition2 As String
    Friend hplayerposition3 As String
    Friend hplayerposition4 As String
    Friend hplayerposition5 As String
    Friend hplayerposition6 As String
    Friend hplayerposition7 As String
    Friend hplayerposition8 As String
    Friend hplayerposition9 As String
    Friend hplayerposition10 As String
    Friend hplayerposition11 As String
    Friend hplayerposition12 As String
    Friend hplayerposition13 As String
    Friend hplayerposition14 As String
    Friend hplayerposition15 As String
    Friend hplayerposition16 As String
    Friend hplayerposition17 As String
End Module
