Imports GoalProSoccer

''' <summary>
''' The play engine of Form2: the clock, the goal kick, names for FACAction's numbers, the shot
''' offer and the scorers' goals, through Form2 as the menu opens it.
''' </summary>
Public Class PlayEngineTests

    ''' <summary>
    ''' Opens a match between the two test teams, both sides CPU, with sound off.
    ''' </summary>
    Private Function CpuMatch(ByVal seed As Integer) As Form2
        ' Dice is the random source the engine rolls from, so seeding it makes each test replay
        ' the same match.
        Dice = New Random(seed)
        Dim game = Ui.StartMatch(Sub(menu)
                                     ' Index 1 of each control list sets that side to CPU, so NEXT
                                     ' presses play on without waiting for choices.
                                     menu.vcontrol.SelectedIndex = 1
                                     menu.hcontrol.SelectedIndex = 1
                                 End Sub)
        ' Button1 toggles the sound, so it is pressed only when the sound is on.
        If game.Button1.Text = "SOUND [ON]" Then game.Button1.PerformClick()
        Return game
    End Function

    ''' <summary>
    ''' Adds up the goals column (4) of a grid; a blank cell is 0.
    ''' </summary>
    Private Function GoalsIn(ByVal grid As DataGridView) As Integer
        Dim total As Integer = 0
        For r = 0 To grid.Rows.Count - 1
            ' In VB, Nothing also compares equal to "", so untouched cells are skipped. The text
            ' in the other cells is converted to a number when it is added.
            If grid.Item(4, r).Value <> "" Then total += grid.Item(4, r).Value
        Next
        Return total
    End Function

    ''' <summary>A Random that gives the values queued in it first, then its own.</summary>
    Private Class QueuedDice
        Inherits Random
        ''' <summary>
        ''' Only Next(min, max) is overridden, so only those calls take queued values, and each
        ''' value is returned whatever range was asked for.
        ''' </summary>
        Public ReadOnly Queued As New Queue(Of Integer)
        Public Overrides Function [Next](ByVal minValue As Integer, ByVal maxValue As Integer) As Integer
            If Queued.Count > 0 Then Return Queued.Dequeue()
            Return MyBase.Next(minValue, maxValue)
        End Function
    End Class

    ''' <summary>
    ''' Counts the scoring summary lines that carry the side's tag as ' (tag) ' and end with '
    ''' (OG)'.
    ''' </summary>
    Private Function OwnGoalsFor(ByVal game As Form2, ByVal tag As String) As Integer
        Dim total As Integer = 0
        For Each line In game.scoringsummary.Lines
            If line.Contains(" (" & tag & ") ") And line.EndsWith(" (OG)") Then total += 1
        Next
        Return total
    End Function

    <Fact>
    Sub CpuMatchPlaysToFullTimeWithEveryGoalCredited()
        Ui.Run(Sub()
                   Dim game = CpuMatch(1)
                   Dim presses As Integer = 0
                   Dim halftime As Boolean = False
                   ' Bounded at 5000 presses so that a match which never reaches FT fails instead
                   ' of hanging.
                   Do Until game.time.Text = "FT" Or presses = 5000
                       game.NEXTBUTTON.PerformClick()
                       If game.time.Text = "HT" Then halftime = True
                       presses += 1
                   Loop
                   Assert.Equal("FT", game.time.Text)
                   Assert.True(halftime)
                   ' The match never reached extra time, so the clock stops at 90.
                   Assert.Equal(90, Module1.timer)
                   Assert.True(vshots + hshots > 0)
                   ' An own goal is listed with " (OG)" and credited to no one.
                   Assert.Equal(vscore, GoalsIn(game.Visitorstarters) + GoalsIn(game.Visitorbench) + OwnGoalsFor(game, vraw(3)))
                   ' Each side's score must equal the goals cells of its players plus its tagged
                   ' own-goal lines.
                   Assert.Equal(hscore, GoalsIn(game.homestarters) + GoalsIn(game.homebench) + OwnGoalsFor(game, hraw(3)))
                   Assert.Equal(vscore.ToString, game.vscoresb.Text)
                   Assert.Equal(hscore.ToString, game.hscoresb.Text)
               End Sub)
    End Sub

    <Fact>
    Sub NumbersBecomeNamesAndAPlayerOffTheFieldIsNobody()
        Ui.Run(Sub()
                   Dim game = CpuMatch(1)
                   ' With the visitors in possession, attacker indexes the visitor starters and
                   ' defender the home starters by number minus one. So '9' is row 8, which is
                   ' marked with '-' and becomes ' ', and '3' becomes the name in home row 2.
                   vpossession = True
                   game.Visitorstarters.Item(1, 8).Value = "-" & game.Visitorstarters.Item(1, 8).Value
                   attacker = "9"
                   defender = "3"
                   game.nameattackerdefender()
                   Assert.Equal(" ", attacker)
                   Assert.Equal(game.homestarters.Item(1, 2).Value, defender)

                   ' The roles flip with possession: '11' names home row 10, and '9' lands on the
                   ' marked visitor row 8.
                   vpossession = False
                   attacker = "11"
                   defender = "9"
                   game.nameattackerdefender()
                   Assert.Equal(game.homestarters.Item(1, 10).Value, attacker)
                   Assert.Equal(" ", defender)

                   ' FACAction's row 2 leaves both as they were: a name stays, no name is nobody.
                   defender = Nothing
                   game.nameattackerdefender()
                   Assert.Equal(game.homestarters.Item(1, 10).Value, attacker)
                   Assert.Equal(" ", defender)
               End Sub)
    End Sub

    <Fact>
    Sub HalfEndsAfterItsStoppageTimeThenTheClockRunsOn()
        Ui.Run(Sub()
                   Dim game = CpuMatch(3)
                   ' Two presses take the match past its kick-off before the clock is driven by
                   ' hand.
                   game.NEXTBUTTON.PerformClick()
                   game.NEXTBUTTON.PerformClick()
                   FACrollaction = False
                   ' From 44 the next step reaches 45, ends the regular time of the half and shows
                   ' refstoppage as stoppage time.
                   Module1.timer = 44
                   game.time.Text = "44'"
                   refstoppage = 2
                   game.clockmotion()
                   Assert.Equal("45'", game.time.Text)
                   Assert.True(game.Label2.Visible)
                   Assert.Equal("STOPPAGE TIME: 2'", game.Label2.Text)
                   ' clockrun must be on for stoppage minutes to count. The first step uses one of
                   ' the two minutes and leaves 45', and the second sets END_PERIOD and stops the
                   ' clock at 45.
                   clockrun = True
                   game.clockmotion()
                   Assert.False(END_PERIOD)
                   Assert.Equal("45'", game.time.Text)
                   game.clockmotion()
                   Assert.True(END_PERIOD)
                   Assert.False(clockrun)
                   Assert.Equal(45, Module1.timer)

                   ' NEXT at the end of the period turns the clock to HT and hides the stoppage
                   ' label, and clockmotion then leaves both the text and the minute alone.
                   game.NEXTBUTTON.PerformClick()
                   Assert.Equal("HT", game.time.Text)
                   Assert.False(game.Label2.Visible)
                   game.clockmotion()
                   Assert.Equal("HT", game.time.Text)
                   Assert.Equal(45, Module1.timer)
                   ' The second half's kick-off, its pass back, then the first step that runs the
                   ' clock.
                   Dim presses As Integer = 0
                   ' Bounded at 20 presses, because the clock moves only when play after the
                   ' restart runs it.
                   Do Until Module1.timer = 46 Or presses = 20
                       game.NEXTBUTTON.PerformClick()
                       presses += 1
                   Loop
                   Assert.Equal("46'", game.time.Text)
                   Assert.False(game.Label2.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub GoldenGoalInTheStepThatEndsAnExtraTimeHalfEndsTheMatch()
        Ui.Run(Sub()
                   Dim game = CpuMatch(6)
                   ' The step that counted out the stoppage of the first extra-time half also
                   ' held the goal.
                   startplay = False
                   FACrollaction = False
                   Module1.timer = 105
                   game.time.Text = "105'"
                   vscore = 2
                   hscore = 1
                   Goldengoal = True
                   Goldengoaled = True
                   END_PERIOD = True
                   ' NEXT must end the match here rather than start the second extra-time half.
                   game.NEXTBUTTON.PerformClick()
                   Assert.Equal("FT", game.time.Text)
                   Assert.StartsWith("That'll do it!", game.pbp.Text)
               End Sub)
    End Sub

    <Fact>
    Sub ThirtyMinuteHalvesAndExtraTimeStopAtTheirEnds()
        Ui.Run(Sub()
                   Dice = New Random(4)
                   ' Menu index 1 gives 30-minute halves, so regulation ends at 30 and 60 and the
                   ' extra-time halves end at 75 and 90.
                   Dim game = Ui.StartMatch(Sub(menu) menu.ComboBox1.SelectedIndex = 1)
                   FACrollaction = False
                   Try
                       For Each m In {30, 60, 75, 90}
                           Module1.timer = m - 1
                           game.time.Text = Module1.timer & "'"
                           game.clockmotion()
                           Assert.True(game.Label2.Visible, m & "'")
                           ' Hidden again so that each minute's check starts from a hidden label.
                           game.Label2.Visible = False
                       Next
                       ' These minutes either end a period only with 45-minute halves or fall in
                       ' the middle of a period, so no stoppage is shown.
                       For Each m In {45, 61, 74}
                           Module1.timer = m - 1
                           game.time.Text = Module1.timer & "'"
                           game.clockmotion()
                           Assert.False(game.Label2.Visible, m & "'")
                       Next
                   Finally
                       ' The menu's selection carries into later matches, so it is put back to
                       ' 45-minute halves even when an assert fails.
                       GoalProSoccer.My.MyProject.Forms.Intro.ComboBox1.SelectedIndex = 0
                   End Try
               End Sub)
    End Sub

    <Fact>
    Sub EveryGoalKickLeavesExactlyOneNextStep()
        Ui.Run(Sub()
                   Dim game = CpuMatch(5)
                   ' Each of the 19 goal kick kinds is tried for both sides, starting from the
                   ' same reset state.
                   For Each kicker In {True, False}
                       For kind = 1 To 19
                           vpossession = kicker
                           goalkicktype = kind
                           goalkickpost = True
                           FACrollaction = False
                           shotaction = False
                           clockrun = False
                           game.goalkickpostaction()
                           Dim what = kind & " " & kicker
                           Assert.False(goalkickpost, what)
                           ' Exactly one follow-up is armed: either a FAC roll, which also runs
                           ' the clock, or a shot.
                           Assert.True(FACrollaction Xor shotaction, what)
                           Assert.Equal(FACrollaction, clockrun)
                           Assert.InRange(zone, 1D, 8D)
                           ' The player with the ball is on the field for the side that now has it.
                           Dim side = If(vpossession, game.Visitorstarters, game.homestarters)
                           Dim found As Boolean = False
                           ' Rows 1 to 10 leave out the keeper row, so the ball must end with an
                           ' outfielder.
                           For r = 1 To 10
                               If side.Item(1, r).Value = assistor1 Then found = True
                           Next
                           Assert.True(found, what & " " & assistor1)
                           ' A turnover hands the ball over; every other kick keeps it.
                           Assert.Equal(kind = 2 Or kind = 3 Or kind = 12 Or kind = 13 Or kind = 17 Or kind = 18, vpossession <> kicker)
                       Next
                   Next
                   ' Globals are cleared so that the last kick's follow-up doesn't leak into later
                   ' tests.
                   FACrollaction = False
                   shotaction = False
                   clockrun = False
               End Sub)
    End Sub

    <Fact>
    Sub FightForTheBallIsOneFoulForEachSide()
        Ui.Run(Sub()
                   Dim game = CpuMatch(1)
                   Dim rolls As New QueuedDice
                   ' pcomplete 50, then presult 30: the fight for the ball.
                   rolls.Queued.Enqueue(50)
                   rolls.Queued.Enqueue(30)
                   Dice = rolls
                   vpossession = True
                   ' Play is in zone 5 with the visitor in row 2 as the passer, and attacker and
                   ' defender are blanked so the pass picks them.
                   zone = 5
                   assistor1 = game.Visitorstarters(1, 2).Value
                   attacker = ""
                   defender = ""
                   ' Both foul counts start at 0 so that one foul for each side can be seen, with
                   ' the home count also shown on hfoulssb.
                   vfouls = 0
                   hfouls = 0
                   game.pass1waction()
                   Assert.Contains(", they both go down!", game.pbp.Text)
                   Assert.Equal(1, vfouls)
                   Assert.Equal(1, hfouls)
                   Assert.Equal("1", game.hfoulssb.Text)
               End Sub)
    End Sub

    <Fact>
    Sub SideInItsShootingZoneIsOfferedTheShot()
        Ui.Run(Sub()
                   Dim game = CpuMatch(6)
                   Try
                       ' A HUMAN visitor in its shooting zone 8 gets the shootv button, and NEXT
                       ' stays disabled until it chooses.
                       game.V_CONTROL.Text = "HUMAN"
                       vpossession = True
                       FACrollaction = True
                       zone = 8
                       game.NEXTBUTTON.Enabled = True
                       game.clockmotion()
                       Assert.True(game.shootv.Visible)
                       Assert.False(game.NEXTBUTTON.Enabled)

                       ' Out of play for a throw-in there is no shot.
                       FACrollaction = False
                       game.clockmotion()
                       Assert.False(game.shootv.Visible)

                       vpossession = False
                       FACrollaction = True
                       ' The home side shoots from zone 1, and as a CPU side it gets no button:
                       ' H_SHOT is set instead.
                       zone = 1
                       game.clockmotion()
                       Assert.False(game.shooth.Visible)
                       Assert.True(H_SHOT)
                   Finally
                       ' The shot flags and the button are cleared even when an assert fails, so
                       ' later tests start with no shot pending.
                       FACrollaction = False
                       H_SHOT = False
                       V_SHOT = False
                       game.shootv.Visible = False
                   End Try
               End Sub)
    End Sub
End Class
