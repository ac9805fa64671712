Imports System.Media
Imports System.Math

Partial Public Class Form2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Resolves one shot by assistor1 for the side in possession (vpossession True means the
    ''' visitors shoot). It rates the shooter, then rolls the shot table for the current zone. For a
    ''' shot on target it rolls the spot and the keeper. Finally it updates counters, scoreboard
    ''' labels, sounds, commentary and the flags that drive the next step.
    ''' </summary>
    Sub checkshot()

        Dim shrating As Integer
        If vpossession = True Then
            ' Row 1 holds player names and row 2 their ratings. Columns 1..10 are the outfield
            ' starters; column 0 is the keeper, used further down. If assistor1 matches no column,
            ' shrating stays 0.
            If assistor1 = Visitorstarters(1, 1).Value Then
                ' Because this is an ElseIf chain, the columns are compared in order and the first
                ' match wins, so a name that appears in two columns is rated from the lower column
                ' number. Only the shooting side's roster is searched here.
                shrating = Visitorstarters(2, 1).Value
            ElseIf assistor1 = Visitorstarters(1, 2).Value Then
                shrating = Visitorstarters(2, 2).Value
            ElseIf assistor1 = Visitorstarters(1, 3).Value Then
                shrating = Visitorstarters(2, 3).Value
            ElseIf assistor1 = Visitorstarters(1, 4).Value Then
                shrating = Visitorstarters(2, 4).Value
            ElseIf assistor1 = Visitorstarters(1, 5).Value Then
                shrating = Visitorstarters(2, 5).Value
            ElseIf assistor1 = Visitorstarters(1, 6).Value Then
                shrating = Visitorstarters(2, 6).Value
            ElseIf assistor1 = Visitorstarters(1, 7).Value Then
                shrating = Visitorstarters(2, 7).Value
            ElseIf assistor1 = Visitorstarters(1, 8).Value Then
                shrating = Visitorstarters(2, 8).Value
            ElseIf assistor1 = Visitorstarters(1, 9).Value Then
                shrating = Visitorstarters(2, 9).Value
            ElseIf assistor1 = Visitorstarters(1, 10).Value Then
                shrating = Visitorstarters(2, 10).Value
            End If
            ' homeroad 3..4 helps the visitors by one step and 5..9 by two; -3..-4 and -5..-9 hurt
            ' them the same way. Values -2..2, or beyond 9 either way, change nothing. Gains are
            ' squeezed at the top. With +1, 3 stays 3 and 4 stays 4. With +2, 0 becomes 2, 1
            ' becomes 3, 2 becomes 3, and 3 or 4 become 4.
            If homeroad = 3 Or homeroad = 4 Then
                ' The squeeze catches only 4 and 5, which are what raw 3 and raw 4 turn into. A
                ' raw value of 5 or more becomes 6 or more and passes through unsqueezed, so
                ' shrating stays outside the 0..4 tables unless a bonus cap pulls it back later.
                ' Example: raw 2 becomes 3 and is left alone.
                shrating += 1
                If shrating = 4 Then
                    shrating = 3
                ElseIf shrating = 5 Then
                    shrating = 4
                End If
            ElseIf homeroad = 5 Or homeroad = 6 Or homeroad = 7 Or homeroad = 8 Or homeroad = 9 Then
                ' With +2 the squeeze catches 4, 5 and 6, the results of raw 2, 3 and 4. A raw 2
                ' therefore ends at 3, the same as with +1. Only raw 0 and raw 1 gain the full two
                ' steps. A raw 5 or more becomes 7 or more and is not touched here.
                shrating += 2
                If shrating = 4 Then
                    shrating = 3
                ElseIf shrating = 5 Or shrating = 6 Then
                    shrating = 4
                End If
            ElseIf homeroad = -3 Or homeroad = -4 Then
                ' Penalties have no squeeze, and only the floor below limits them. Example: raw 3
                ' with homeroad -4 gives 2, and raw 3 with homeroad -7 gives 1.
                shrating -= 1
            ElseIf homeroad = -5 Or homeroad = -6 Or homeroad = -7 Or homeroad = -8 Or homeroad = -9 Then
                shrating -= 2
            End If
            ' Penalties can push the rating below zero, and the floor keeps the table lookup
            ' valid. Example: raw 1 with homeroad -6 gives -1, floored to 0.
            If shrating < 0 Then
                shrating = 0
            End If
        Else
            ' The home roster is searched only when vpossession is False. The lookup therefore
            ' relies on vpossession already naming the side assistor1 plays for. A shooter missing
            ' from that roster is rated 0.
            If assistor1 = homestarters(1, 1).Value Then
                shrating = homestarters(2, 1).Value
            ElseIf assistor1 = homestarters(1, 2).Value Then
                shrating = homestarters(2, 2).Value
            ElseIf assistor1 = homestarters(1, 3).Value Then
                shrating = homestarters(2, 3).Value
            ElseIf assistor1 = homestarters(1, 4).Value Then
                shrating = homestarters(2, 4).Value
            ElseIf assistor1 = homestarters(1, 5).Value Then
                shrating = homestarters(2, 5).Value
            ElseIf assistor1 = homestarters(1, 6).Value Then
                shrating = homestarters(2, 6).Value
            ElseIf assistor1 = homestarters(1, 7).Value Then
                shrating = homestarters(2, 7).Value
            ElseIf assistor1 = homestarters(1, 8).Value Then
                shrating = homestarters(2, 8).Value
            ElseIf assistor1 = homestarters(1, 9).Value Then
                shrating = homestarters(2, 9).Value
            ElseIf assistor1 = homestarters(1, 10).Value Then
                shrating = homestarters(2, 10).Value
            End If

            ' Mirror of the visitor branch: negative homeroad favours the home shooter and
            ' positive homeroad hurts them, with the same squeeze.
            If homeroad = -3 Or homeroad = -4 Then
                ' Example for a home shooter: raw 2 with homeroad -6 rises to 4 and is squeezed to
                ' 3. Raw 2 with homeroad 6 drops to 0.
                shrating += 1
                If shrating = 4 Then
                    shrating = 3
                ElseIf shrating = 5 Then
                    shrating = 4
                End If
            ElseIf homeroad = -5 Or homeroad = -6 Or homeroad = -7 Or homeroad = -8 Or homeroad = -9 Then
                shrating += 2
                If shrating = 4 Then
                    shrating = 3
                ElseIf shrating = 5 Or shrating = 6 Then
                    shrating = 4
                End If
            ElseIf homeroad = 3 Or homeroad = 4 Then
                shrating -= 1
            ElseIf homeroad = 5 Or homeroad = 6 Or homeroad = 7 Or homeroad = 8 Or homeroad = 9 Then
                shrating -= 2
            End If
            ' Example: a raw 0 home shooter with homeroad 4 gives -1 and is floored back to 0, so
            ' the lowest rating absorbs any penalty without leaving the tables.
            If shrating < 0 Then
                shrating = 0
            End If
        End If
        ' Only one bonus is spent per shot, and each flag is cleared as it is used. If both are
        ' set, plus2bonus wins and plus1bonus stays set for a later shot. The cap at 4 keeps
        ' shrating inside the shot tables: a raw 3 with plus2bonus gives 5, which is capped to 4.
        If plus2bonus = True Then
            ' The flag is cleared before the rating is raised, so the bonus is used up on this
            ' shot even if the roll that follows is a miss.
            plus2bonus = False
            ' The bonus is added after the homeroad step and its floor, so a penalty cannot cancel
            ' it below zero. Example: a raw 1 visitor with homeroad -6 falls to -1, is floored to
            ' 0, then rises to 2 with this bonus.
            shrating += 2
            If shrating > 4 Then
                shrating = 4
            End If
        ElseIf plus1bonus = True Then
            plus1bonus = False
            ' Example: raw 4 with plus1bonus gives 5, which is capped to 4. A top-rated shooter
            ' gains nothing from this flag, and the flag is still spent.
            shrating += 1
            If shrating > 4 Then
                shrating = 4
            End If
        End If
        ' If shrating ends outside 0..4, no table row matches and shotresult stays empty. The
        ' final Else then handles the shot as on target.
        Dim shotresult As String = ""
        ' Every table below covers rolls 1 to 100.
        Dim roll As Integer = Dice.Next(1, 101)
        ' Zones 3 and 6 give the poorest odds, zones 2 and 7 better, and every other zone the
        ' best, including 1 and 8, which are set after saves and rebounds. Example: rating 0 is on
        ' net 21% here, 41% in zones 2/7 and 58% elsewhere.
        If zone = 6 Or zone = 3 Then
            ' HIGH, WIDE and ON NET in these zones are 28/51/21, 17/49/34, 8/40/52 and 3/32/65 for
            ' ratings 0 to 3, and 0/30/70 for rating 4. No row here gives AUTOGOAL, so from zones
            ' 3 and 6 a goal can only come from the on-target spot roll further down.
            Select Case shrating
                Case 0
                    ' Example: a rating-0 shooter who rolls 50 lands in 29 To 79 here and goes
                    ' WIDE. The same roll in zones 2 or 7 (18 To 59) is also WIDE, but in any
                    ' other zone (43 To 100) it is ON NET.
                    Select Case roll
                        Case 1 To 28
                            shotresult = "HIGH"
                        Case 29 To 79
                            shotresult = "WIDE"
                        Case 80 To 100
                            shotresult = "ON NET"
                    End Select
                Case 1
                    Select Case roll
                        Case 1 To 17
                            shotresult = "HIGH"
                        Case 18 To 66
                            shotresult = "WIDE"
                        Case 67 To 100
                            shotresult = "ON NET"
                    End Select
                Case 2
                    Select Case roll
                        Case 1 To 8
                            shotresult = "HIGH"
                        Case 9 To 48
                            shotresult = "WIDE"
                        Case 49 To 100
                            shotresult = "ON NET"
                    End Select
                Case 3
                    Select Case roll
                        Case 1 To 3
                            shotresult = "HIGH"
                        Case 4 To 35
                            shotresult = "WIDE"
                        Case 36 To 100
                            shotresult = "ON NET"
                    End Select
                ' Rating 4 in these zones has no HIGH row: rolls 1 to 30 are WIDE and every other
                ' roll goes on net.
                Case 4
                    Select Case roll
                        Case 1 To 30
                            shotresult = "WIDE"
                        Case 31 To 100
                            shotresult = "ON NET"
                    End Select
            End Select
        ElseIf zone = 7 Or zone = 2 Then
            ' The middle table runs one rating behind the best table. Its ratings 1, 2 and 3 use
            ' the same cut points as the best table's ratings 0, 1 and 2.
            Select Case shrating
                Case 0
                    Select Case roll
                        Case 1 To 17
                            shotresult = "HIGH"
                        Case 18 To 59
                            shotresult = "WIDE"
                        Case 60 To 100
                            shotresult = "ON NET"
                    End Select
                Case 1
                    Select Case roll
                        Case 1 To 17
                            shotresult = "HIGH"
                        Case 18 To 42
                            shotresult = "WIDE"
                        Case 43 To 100
                            shotresult = "ON NET"
                    End Select
                Case 2
                    Select Case roll
                        Case 1 To 8
                            shotresult = "HIGH"
                        Case 9 To 27
                            shotresult = "WIDE"
                        Case 28 To 100
                            shotresult = "ON NET"
                    End Select
                Case 3
                    Select Case roll
                        Case 1 To 3
                            shotresult = "HIGH"
                        Case 4 To 17
                            shotresult = "WIDE"
                        Case 18 To 98
                            shotresult = "ON NET"
                        ' AUTOGOAL scores at once with no keeper roll, and it can only happen
                        ' outside zones 3 and 6.
                        Case 99 To 100
                            shotresult = "AUTOGOAL"
                    End Select
                ' Rating 4 here is 14% wide, 82% on net and 4% straight goal. Example: a roll of
                ' 97 or more scores outright here, while the same roll in zones 3 or 6 is only ON
                ' NET.
                Case 4
                    Select Case roll
                        Case 1 To 14
                            shotresult = "WIDE"
                        Case 15 To 96
                            shotresult = "ON NET"
                        Case 97 To 100
                            shotresult = "AUTOGOAL"
                    End Select
            End Select
        Else
            Select Case shrating
                Case 0
                    Select Case roll
                        Case 1 To 17
                            shotresult = "HIGH"
                        Case 18 To 42
                            shotresult = "WIDE"
                        Case 43 To 100
                            shotresult = "ON NET"
                    End Select
                ' Best-table rating 1 is 8% high, 19% wide and 73% on net, with no straight goal.
                ' Straight goals begin at rating 2 in this table.
                Case 1
                    Select Case roll
                        Case 1 To 8
                            shotresult = "HIGH"
                        Case 9 To 27
                            shotresult = "WIDE"
                        Case 28 To 100
                            shotresult = "ON NET"
                    End Select
                Case 2
                    Select Case roll
                        Case 1 To 3
                            shotresult = "HIGH"
                        Case 4 To 17
                            shotresult = "WIDE"
                        Case 18 To 98
                            shotresult = "ON NET"
                        Case 99 To 100
                            shotresult = "AUTOGOAL"
                    End Select
                ' Rating 3 here has no HIGH row. A roll of 93 to 100 scores without the spot roll,
                ' which is 8%, four times the 2% that rating 2 gets.
                Case 3
                    Select Case roll
                        Case 1 To 8
                            shotresult = "WIDE"
                        Case 9 To 92
                            shotresult = "ON NET"
                        Case 93 To 100
                            shotresult = "AUTOGOAL"
                    End Select
                ' Best case: rating 4 outside the poor zones is 88% on net, 9% straight goal and
                ' 3% wide.
                Case 4
                    Select Case roll
                        Case 1 To 3
                            shotresult = "WIDE"
                        Case 4 To 91
                            shotresult = "ON NET"
                        Case 92 To 100
                            shotresult = "AUTOGOAL"
                    End Select
            End Select
        End If
        ' banter (1..10) only chooses the commentary line.
        Dim banter As Integer = Dice.Next(1, 11)
        ' HIGH and WIDE end the attack. The shot is counted but not as on target, and the ball
        ' goes to the defending side for a goal kick.
        If shotresult = "HIGH" Then
            ' A HIGH miss raises only the shooting side's shot total. Shots on target, score and
            ' saves stay as they were, so the scoreboard gains one shot and nothing else.
            Select Case banter
                Case 1
                    pbp.Text = "The shot sails too high! That's a goal kick."
                Case 2
                    pbp.Text = "The shot floats high! That's a goal kick."
                Case 3
                    pbp.Text = "The shot misses high! That's a goal kick."
                Case 4
                    pbp.Text = "The shot goes high! That's a goal kick."
                Case 5
                    pbp.Text = "JUST over the bar! That's a goal kick."
                Case 6
                    pbp.Text = "The shot is high! That'll be a goal kick."
                Case 7
                    pbp.Text = "No goal! The shot misses high!"
                Case 8
                    pbp.Text = "No goal! The shot sailed high!"
                Case 9
                    pbp.Text = "JUST over the bar! No goal!"
                Case 10
                    pbp.Text = "OFF THE CROSSBAR! No goal!  It's in the stands for a goal kick."
            End Select
            ' Refresh repaints immediately, because the whole shot runs inside one handler and the
            ' form would otherwise not redraw until it returns.
            pbp.Refresh()
            ' The field picture is reset to the blank image. The same reset is done on every miss,
            ' late miss and corner outcome in this method.
            Field.Image = My.Resources.zoneblank
            Field.Refresh()
            If vpossession = True Then
                ' The counter is raised before its label is written, so the label shows the new
                ' total.
                vshots += 1
                vshotssb.Text = vshots.ToString
                ' The visitors' sound depends on Intro.ComboBox3 being at index 1; the home side
                ' always plays soundroadPKgoal.
                If Intro.ComboBox3.SelectedIndex = 1 Then
                    soundroadPKgoal()
                Else
                    soundhomePKgoal()
                End If
                balltohom()

            Else
                hshots += 1
                soundroadPKgoal()
                hshotssb.Text = hshots.ToString
                balltovis()
            End If
            ' Clearing the names keeps a stale assistor1 from being rated as the shooter on a
            ' later shot.
            attacker = ""
            assistor = ""
            assistor1 = ""
            ' goalkickaction tells the next step to take a goal kick, and the clock keeps running.
            goalkickaction = True
            enablesubs()
            clockrun = True
        ElseIf shotresult = "WIDE" Then
            Select Case banter
                Case 1
                    pbp.Text = "The shot misses well wide! That's a goal kick."
                Case 2
                    pbp.Text = "The shot misses wide! That's a goal kick."
                Case 3
                    pbp.Text = "The shot misses left! That's a goal kick."
                Case 4
                    pbp.Text = "The shot goes wide! That's a goal kick."
                Case 5
                    pbp.Text = "JUST wide of the net! That's a goal kick."
                Case 6
                    pbp.Text = "The shot is wide! That'll be a goal kick."
                Case 7
                    pbp.Text = "No goal! The shot misses right!"
                Case 8
                    pbp.Text = "No goal! The shot sailed wide!"
                Case 9
                    pbp.Text = "JUST wide of the net! No goal!"
                Case 10
                    pbp.Text = "OFF THE POST! No goal!  It's in the stands for a goal kick."
            End Select
            Field.Image = My.Resources.zoneblank
            Field.Refresh()
            pbp.Refresh()
            If vpossession = True Then
                vshots += 1
                vshotssb.Text = vshots.ToString
                If Intro.ComboBox3.SelectedIndex = 1 Then
                    soundroadPKgoal()
                Else
                    soundhomePKgoal()
                End If
                balltohom()
            Else
                hshots += 1
                hshotssb.Text = hshots.ToString
                soundroadPKgoal()
                balltovis()
            End If
            attacker = ""
            assistor = ""
            assistor1 = ""
            goalkickaction = True
            enablesubs()
            clockrun = True
        ElseIf shotresult = "AUTOGOAL" Then
            ' assistor1 is the name in this commentary and, further down, is copied into
            ' goalscorer and printed in the scoring summary. It must still hold the shooter until
            ' those lines have run.
            pbp.Text = "GOAL!!! An unstoppable shot from " & assistor1 & "!"
            If vpossession = True Then
                vshots += 1
                ' For goals the sound mapping is the reverse of misses. With Intro.ComboBox3 at
                ' index 1 a visitor goal plays soundhomegoal, otherwise soundroadgoal, and a home
                ' goal always plays soundhomegoal.
                If Intro.ComboBox3.SelectedIndex = 1 Then
                    soundhomegoal()
                Else
                    soundroadgoal()
                End If
                vsog += 1
                vscore += 1
                vsogsb.Text = vsog.ToString
                ' vscore is an Integer assigned directly to Text. VB's implicit conversion writes
                ' it as decimal text, the same text ToString gives on the neighbouring labels.
                vscoresb.Text = vscore
                vshotssb.Text = vshots.ToString
                ' The goal image depends on the scoring side: zonehgoal after a visitor goal and
                ' zonevgoal after a home goal. The keeper-beaten and straight-goal branches of the
                ' spot roll use the same mapping.
                Field.Image = My.Resources.zonehgoal
            Else
                hshots += 1
                soundhomegoal()
                hsog += 1
                hscore += 1
                hsogsb.Text = hsog.ToString
                hscoresb.Text = hscore
                hshotssb.Text = hshots.ToString
                Field.Image = My.Resources.zonevgoal
            End If
            ' In golden-goal mode the goal only sets Goldengoaled. The restart (startplay) and the
            ' substitution window are opened only in normal play.
            If Module1.Goldengoal = True Then
                Goldengoaled = True
            Else
                startplay = True
                enablesubs()
            End If
            ' goalscorer is set before goalscoreid runs. assistor1 is cleared only after the
            ' summary lines below, which print it as the scorer.
            goalscorer = assistor1
            goalscoreid()
            If vpossession = True Then
                ' The score is always written visitor first and home second, whichever side
                ' scored. The bracketed field comes from the scoring side's vraw or hraw entry 3.
                scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & vscore.ToString & " - " & hscore.ToString & vbTab & " (" & vraw(3) & ") " & vbTab & "GOAL" + vbTab & assistor1)
            Else
                scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & vscore.ToString & " - " & hscore.ToString & vbTab & " (" & hraw(3) & ") " & vbTab & "GOAL" + vbTab & assistor1)
            End If
            scoringsummary.Refresh()
            attacker = ""
            assistor = ""
            assistor1 = ""
            ' Matchsummary copies the commentary already shown in pbp, so pbp.Text has to be set
            ' before this line.
            Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " + pbp.Text)
            Matchsummary.Refresh()
            ' Pending auto-substitutions run here. Each flag is cleared before its call so it
            ' fires once, and NEXTBUTTON is disabled first. Both sides can run on the same goal.
            If vautosubtime = True Then
                NEXTBUTTON.Enabled = False
                vautosubtime = False
                vautosub()
            End If
            If hautosubtime = True Then
                NEXTBUTTON.Enabled = False
                hautosubtime = False
                hautosub()
            End If
        Else
            ' spot (1..36) decides what happens to a shot on target. 1-7 is a keeper duel, 8-10 a
            ' goal outright, 11-12 a save with a possible keeper injury, and 13-21 a save with a
            ' quick counter. 22-30 gives a corner, 31-33 a rebound, 34-35 a late miss and 36 a
            ' shot off the woodwork. Example: 3 of 36, about 8%, score with no keeper roll.
            Dim spot As Integer = Dice.Next(1, 37)
            ' shresult (1..5) chooses the commentary line in each branch below.
            Dim shresult As Integer = Dice.Next(1, 6)
            ' goalie and skill are used only in the keeper duel. The other spot ranges read the
            ' keeper's name into their own savername.
            Dim goalie As String
            Dim skill As Integer
            Select Case spot
                ' Of the 36 spot values, 7 go to this duel (about 19%). The quick counter and the
                ' corner get 9 each (25% each), the straight goal and the rebound 3 each, the
                ' injury save and the late miss 2 each, and the woodwork 1.
                Case 1 To 7
                    ' The defending keeper is column 0 of the other side's starters. homeroad
                    ' shifts the keeper's skill with the opposite sign to the shooter's
                    ' adjustment.
                    If vpossession = True Then
                        ' The keeper is read from column 0 in the same way as the shooter lookup:
                        ' first index 1 gives the name and first index 2 the skill.
                        goalie = homestarters(1, 0).Value
                        skill = homestarters(2, 0).Value
                        If homeroad = -3 Or homeroad = -4 Then
                            skill += 1
                        ElseIf homeroad = -5 Or homeroad = -6 Or homeroad = -7 Or homeroad = -8 Or homeroad = -9 Then
                            skill += 2
                        ElseIf homeroad = 3 Or homeroad = 4 Then
                            skill -= 1
                        ElseIf homeroad = 5 Or homeroad = 6 Or homeroad = 7 Or homeroad = 8 Or homeroad = 9 Then
                            skill -= 2
                        End If
                        ' Skill is clamped to 6..10. Example: skill 9 facing a visitor shot with
                        ' homeroad 6 drops to 7.
                        If skill > 10 Then
                            skill = 10
                        ElseIf skill < 6 Then
                            skill = 6
                        End If
                    Else
                        goalie = Visitorstarters(1, 0).Value
                        skill = Visitorstarters(2, 0).Value
                        If homeroad = 3 Or homeroad = 4 Then
                            skill += 1
                        ElseIf homeroad = 5 Or homeroad = 6 Or homeroad = 7 Or homeroad = 8 Or homeroad = 9 Then
                            skill += 2
                        ElseIf homeroad = -3 Or homeroad = -4 Then
                            skill -= 1
                        ElseIf homeroad = -5 Or homeroad = -6 Or homeroad = -7 Or homeroad = -8 Or homeroad = -9 Then
                            skill -= 2
                        End If
                        ' Example: a visiting keeper of skill 6 facing a home shot with homeroad
                        ' -4 drops to 5 and is raised back to 6. With homeroad 7 the same keeper
                        ' rises to 8.
                        If skill > 10 Then
                            skill = 10
                        ElseIf skill < 6 Then
                            skill = 6
                        End If
                    End If
                    ' keeper is a separate 1..100 roll from the shot roll. Worked chance of a goal
                    ' for a rating-4 shooter in the best zones against a skill-8 keeper: 9%
                    ' straight goal, plus 88% on net times (3/36 + 7/36 × 28%), about 21% in all.
                    Dim keeper As Integer = Dice.Next(1, 101)
                    ' keeper (1..100) is read against skill: S is a save, C a tip for a corner, G
                    ' a goal. Example: skill 8 saves 42%, gives a corner 30% and concedes 28%;
                    ' skill 10 concedes 8%.
                    Dim keepresult As String = "S"
                    ' Skill 6 saves 17%, gives a corner 25% and concedes 58%. Skill 7 saves 28%,
                    ' gives a corner 30% and concedes 42%. Skill 9 saves 59%, gives a corner 25%
                    ' and concedes 16%. The last case takes any value of 10 or more.
                    Select Case skill
                        Case -10 To 4
                            Select Case keeper
                                Case 1 To 3
                                    keepresult = "S"
                                Case 4 To 17
                                    keepresult = "C"
                                Case 18 To 100
                                    keepresult = "G"
                            End Select
                        Case 5
                            Select Case keeper
                                Case 1 To 9
                                    keepresult = "S"
                                Case 10 To 29
                                    keepresult = "C"
                                Case 30 To 100
                                    keepresult = "G"
                            End Select
                        Case 6
                            Select Case keeper
                                Case 1 To 17
                                    keepresult = "S"
                                Case 18 To 42
                                    keepresult = "C"
                                Case 43 To 100
                                    keepresult = "G"
                            End Select
                        Case 7
                            Select Case keeper
                                Case 1 To 28
                                    keepresult = "S"
                                Case 29 To 58
                                    keepresult = "C"
                                Case 59 To 100
                                    keepresult = "G"
                            End Select
                        Case 8
                            Select Case keeper
                                Case 1 To 42
                                    keepresult = "S"
                                Case 43 To 72
                                    keepresult = "C"
                                Case 73 To 100
                                    keepresult = "G"
                            End Select
                        Case 9
                            Select Case keeper
                                Case 1 To 59
                                    keepresult = "S"
                                Case 60 To 84
                                    keepresult = "C"
                                Case 85 To 100
                                    keepresult = "G"
                            End Select
                        Case 10 To 100000
                            Select Case keeper
                                Case 1 To 73
                                    keepresult = "S"
                                Case 74 To 92
                                    keepresult = "C"
                                Case 93 To 100
                                    keepresult = "G"
                            End Select
                    End Select
                    ' A beaten keeper gets the same bookkeeping as the AUTOGOAL branch: shot, shot
                    ' on target and score for the shooter's side, the same sounds and images, the
                    ' golden-goal check, goalscoreid and both summaries. It differs in its
                    ' commentary, in enabling NEXTBUTTON before the auto-substitution checks, and
                    ' in clearing only assistor1 and assistor.
                    If keepresult = "G" Then
                        Select Case shresult
                            Case 1
                                pbp.Text = "GOAL!!! " & assistor1 & "! What a tremendous blast just inside the upper corner!"
                            Case 2
                                pbp.Text = "GOAL!!! " & assistor1 & "! Right on the mark with that one!"
                            Case 3
                                pbp.Text = "GOAL!!! " & assistor1 & "! A cracking shot just past the diving keeper!"
                            Case 4
                                pbp.Text = "GOAL!!! " & assistor1 & "! Oh my! The keeper had no chance on that one!"
                            Case 5
                                pbp.Text = "GOAL!!! " & assistor1 & "! The keeper got a piece, but it wasn't enough to stop the effort!"
                        End Select
                        If vpossession = True Then
                            If Intro.ComboBox3.SelectedIndex = 1 Then
                                soundhomegoal()
                            Else
                                soundroadgoal()
                            End If
                            vshots += 1
                            vsog += 1
                            vscore += 1
                            vsogsb.Text = vsog.ToString
                            vscoresb.Text = vscore
                            vshotssb.Text = vshots.ToString
                            Field.Image = My.Resources.zonehgoal
                        Else
                            hshots += 1
                            hsog += 1
                            soundhomegoal()
                            hscore += 1
                            hsogsb.Text = hsog.ToString
                            hscoresb.Text = hscore
                            hshotssb.Text = hshots.ToString
                            Field.Image = My.Resources.zonevgoal
                        End If
                        ' In golden-goal mode startplay is not set and enablesubs is not called,
                        ' but NEXTBUTTON is still enabled below.
                        If Module1.Goldengoal = True Then
                            Goldengoaled = True
                        Else
                            startplay = True
                            enablesubs()
                        End If
                        goalscorer = assistor1
                        goalscoreid()
                        If vpossession = True Then
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & vscore.ToString & " - " & hscore.ToString & vbTab & " (" & vraw(3) & ") " & vbTab & "GOAL" + vbTab & assistor1)
                        Else
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & vscore.ToString & " - " & hscore.ToString & vbTab & " (" & hraw(3) & ") " & vbTab & "GOAL" + vbTab & assistor1)
                        End If
                        scoringsummary.Refresh()
                        ' assistor1 is cleared only after goalscoreid and the scoring summary have
                        ' read it.
                        assistor1 = ""
                        assistor = ""
                        ' NEXTBUTTON is turned on first and then off again for each pending
                        ' auto-substitution, so it ends disabled whenever vautosub or hautosub is
                        ' started.
                        NEXTBUTTON.Enabled = True
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " + pbp.Text)
                        Matchsummary.Refresh()
                        If vautosubtime = True Then
                            NEXTBUTTON.Enabled = False
                            vautosubtime = False
                            vautosub()
                        End If
                        If hautosubtime = True Then
                            NEXTBUTTON.Enabled = False
                            hautosubtime = False
                            hautosub()
                        End If
                    ElseIf keepresult = "S" Then
                        ' Re-reads the keeper's name from column 0 for the save commentary.
                        If vpossession = True Then
                            goalie = homestarters(1, 0).Value
                            skill = homestarters(2, 0).Value
                        Else
                            goalie = Visitorstarters(1, 0).Value
                            skill = Visitorstarters(2, 0).Value
                        End If

                        ' Every save line reads goalie, the name just re-read from column 0 of the
                        ' keeper's side.
                        Select Case shresult
                            Case 1
                                pbp.Text = "SAVE made by " & goalie & "!"
                            Case 2
                                pbp.Text = goalie & " makes the save!"
                            Case 3
                                pbp.Text = goalie & " is there to make the save!"
                            Case 4
                                pbp.Text = goalie & " makes the DIVING save!"
                            Case 5
                                pbp.Text = "SAVE MADE! " & goalie & " comes up with it!"
                        End Select
                        pbp.Refresh()
                        ' Every save outcome in this method plays soundhomePKgoal, whichever side
                        ' made the save. This holds for plain saves, tips for corners, injury
                        ' saves, quick counters and rebounds.
                        soundhomePKgoal()
                        ' After a save the ball passes to the keeper's side. zone becomes 8 when
                        ' the home keeper saves and 1 when the visiting keeper saves, and savekick
                        ' is raised for the next step.
                        If vpossession = True Then
                            zone = 8
                            Field.Image = My.Resources.zonehgoalie
                            ' A save adds to the shooter's shots and shots on target and to the
                            ' keeper side's saves. Each label is written and refreshed on its own.
                            vshots += 1
                            hsaves += 1
                            hsavessb.Text = hsaves.ToString
                            vshotssb.Text = vshots.ToString
                            vshotssb.Refresh()
                            vsog += 1
                            vsogsb.Text = vsog.ToString
                            vsogsb.Refresh()
                            hsavessb.Refresh()
                            balltohom()
                        Else
                            zone = 1
                            Field.Image = My.Resources.zonevgoalie
                            hshots += 1
                            vsaves += 1
                            vsavessb.Text = vsaves.ToString
                            hshotssb.Text = hshots.ToString
                            hshotssb.Refresh()
                            hsog += 1
                            hsogsb.Text = hsog.ToString
                            hsogsb.Refresh()
                            vsavessb.Refresh()
                            balltovis()
                        End If


                        ' The clock keeps running after a plain save. savekick hands the restart
                        ' to the next step, with zone already set to the keeper's end and
                        ' possession already passed.
                        clockrun = True
                        savekick = True

                    Else
                        ' comingoff uses Next(1, 10), so it is 1..9 and each of the nine lines
                        ' below has a chance of 1/9.
                        Dim comingoff As Integer = Dice.Next(1, 10)
                        Dim savername As String
                        soundhomePKgoal()
                        ' All four counters are raised before the commentary roll. The two block
                        ' lines below then take back the shot on target and the save, leaving only
                        ' the shot and the corner. Example: vsog 3 and hsaves 2 become 4 and 3,
                        ' and return to 3 and 2 if the line is a block.
                        If vpossession = True Then
                            savername = homestarters(1, 0).Value
                            vshots += 1
                            vsog += 1
                            ' The corner goes to the shooting side. There is no balltohom or
                            ' balltovis call, so the attackers keep the ball to take it.
                            vcorners += 1
                            hsaves += 1
                        Else
                            savername = Visitorstarters(1, 0).Value
                            hshots += 1
                            hsog += 1
                            hcorners += 1
                            vsaves += 1
                        End If

                        ' comingoff values 1 and 9 describe a defender's block. In 2 of 9 cases,
                        ' about 22%, the shot is therefore counted but not as on target, and no
                        ' save is credited.
                        Select Case comingoff
                            Case 1
                                pbp.Text = "The shot is partially blocked by a defender, and it's over the goal line for a corner kick!"
                                If vpossession = True Then
                                    vsog -= 1
                                    hsaves -= 1
                                Else
                                    hsog -= 1
                                    vsaves -= 1
                                End If
                            Case 2
                                pbp.Text = savername & " DIVES... and tips it just wide! That's a corner kick!"
                            Case 3
                                pbp.Text = "What a save with the fingertips! " & savername & "! That'll be a corner kick!"
                            Case 4
                                pbp.Text = "A DIVING save tips the ball wide of the post! " & savername & " was fooled, but recovered! It'll be a corner kick!"
                            Case 5
                                pbp.Text = savername & " stretches for a MAGNIFICENT save, tipping the ball wide! Corner kick forthcoming!"
                            Case 6
                                pbp.Text = "SUPERB save by the keeper, tipping the ball just over the bar! That's a corner kick!"
                            Case 7
                                pbp.Text = "ROCKET shot SAVED by the keeper! It's tipped wide for the corner kick!"
                            Case 8
                                pbp.Text = savername & " comes out and gets a piece of it, sending the shot wide! That'll be a corner kick!"
                            Case 9
                                pbp.Text = "BLOCKED by a DIVING defender, and it's over the goal line for a corner kick!"
                                If vpossession = True Then
                                    vsog -= 1
                                    hsaves -= 1
                                Else
                                    hsog -= 1
                                    vsaves -= 1
                                End If
                        End Select
                        shooth.Visible = False
                        shootv.Visible = False
                        Field.Image = My.Resources.zoneblank
                        Field.Refresh()
                        pbp.Refresh()
                        ' The labels are written after the block correction, so they show the
                        ' corrected totals.
                        vsogsb.Text = vsog
                        hsogsb.Text = hsog
                        vsavessb.Text = vsaves
                        hsavessb.Text = hsaves
                        vshotssb.Text = vshots
                        hshotssb.Text = hshots
                        vcornerssb.Text = vcorners
                        ' zone is set to 4 for the corner whichever side takes it, so corners at
                        ' either end resume from the same zone value.
                        zone = 4
                        hcornerssb.Text = hcorners
                        vsogsb.Refresh()
                        zone = 4
                        hsogsb.Refresh()
                        vsavessb.Refresh()
                        hsavessb.Refresh()
                        vshotssb.Refresh()
                        hshotssb.Refresh()
                        ' corneraction hands the next step a corner; shotaction is cleared so no
                        ' further shot is pending.
                        corneraction = True
                        enablesubs()
                        shotaction = False
                        shooth.Visible = False
                        shootv.Visible = False
                        ' NEXTBUTTON is enabled and given focus, so keyboard input goes to it when
                        ' the corner is shown.
                        NEXTBUTTON.Enabled = True
                        NEXTBUTTON.Focus()
                        clockrun = True
                    End If
                ' A goal without a keeper roll; the bookkeeping matches the branch where the
                ' keeper is beaten.
                Case 8 To 10
                    ' The commentary comes from the same five lines used when the keeper is
                    ' beaten, chosen by shresult.
                    Select Case shresult
                        Case 1
                            pbp.Text = "GOAL!!! " & assistor1 & "! What a tremendous blast just inside the upper corner!"
                        Case 2
                            pbp.Text = "GOAL!!! " & assistor1 & "! Right on the mark with that one!"
                        Case 3
                            pbp.Text = "GOAL!!! " & assistor1 & "! A cracking shot just past the diving keeper!"
                        Case 4
                            pbp.Text = "GOAL!!! " & assistor1 & "! Oh my! The keeper had no chance on that one!"
                        Case 5
                            pbp.Text = "GOAL!!! " & assistor1 & "! The keeper got a piece, but it wasn't enough to stop the effort!"
                    End Select
                    If vpossession = True Then
                        vshots += 1
                        vsog += 1
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundhomegoal()
                        Else
                            soundroadgoal()
                        End If
                        vscore += 1
                        vsogsb.Text = vsog.ToString
                        vscoresb.Text = vscore
                        vshotssb.Text = vshots.ToString
                        Field.Image = My.Resources.zonehgoal
                    Else
                        hshots += 1
                        hsog += 1
                        soundhomegoal()
                        hscore += 1
                        hsogsb.Text = hsog.ToString
                        hscoresb.Text = hscore
                        hshotssb.Text = hshots.ToString
                        Field.Image = My.Resources.zonevgoal
                    End If
                    If Module1.Goldengoal = True Then
                        Goldengoaled = True
                    Else
                        startplay = True
                        enablesubs()
                    End If
                    goalscorer = assistor1
                    goalscoreid()
                    If vpossession = True Then
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & vscore.ToString & " - " & hscore.ToString & vbTab & " (" & vraw(3) & ") " & vbTab & "GOAL" + vbTab & assistor1)
                    Else
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & vscore.ToString & " - " & hscore.ToString & vbTab & " (" & hraw(3) & ") " & vbTab & "GOAL" + vbTab & assistor1)
                    End If
                    scoringsummary.Refresh()
                    Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " + pbp.Text)
                    Matchsummary.Refresh()
                    ' NEXTBUTTON is re-enabled here and disabled again below if an
                    ' auto-substitution is pending.
                    NEXTBUTTON.Enabled = True
                    assistor1 = ""
                    assistor = ""
                    If vautosubtime = True Then
                        NEXTBUTTON.Enabled = False
                        vautosubtime = False
                        vautosub()
                    End If
                    If hautosubtime = True Then
                        NEXTBUTTON.Enabled = False
                        hautosubtime = False
                        hautosub()
                    End If
                ' Only 2 of the 36 spot values reach this branch, and only 17 of 100 injury rolls
                ' can hurt the keeper. An injury therefore happens on at most about 0.9% of
                ' on-target results (2/36 × 17%).
                Case 11 To 12
                    Dim savername As String
                    Dim empty As String
                    ' injuryroll 1..17 (17%) is the injury chance.
                    Dim injuryroll As Integer = Dice.Next(1, 101)
                    ' The bench read here belongs to the keeper's side: homebench when the
                    ' visitors shot and Visitorbench when the home side shot.
                    If vpossession = True Then
                        savername = homestarters(1, 0).Value
                        empty = homebench(1, 5).Value
                    Else
                        savername = Visitorstarters(1, 0).Value
                        empty = Visitorbench(1, 5).Value
                    End If
                    ' The keeper plays on whenever a replacement cannot come on. The injury branch
                    ' needs bench column 5 filled (no leading "-") and neither substitutions label
                    ' reading exactly "Substitutions remaining: 0". Substring(0, 1) needs a
                    ' non-empty name.
                    If injuryroll > 17 Or empty.Substring(0, 1) = "-" Or hsubstitutes.Text = "Substitutions remaining: 0" Or vsubstitutes.Text = "Substitutions remaining: 0" Then
                        ' This path is an ordinary save. It has the same counters, zone, picture,
                        ' possession change and savekick as the S result of the keeper duel, with
                        ' a hurt-but-fine line in place of the plain save commentary.
                        soundhomePKgoal()
                        Select Case shresult
                            Case 1
                                pbp.Text = "SAVE made by " & savername & "! Ooh! " & savername & " took a boot to the head, but seems to be okay!"
                            Case 2
                                pbp.Text = savername & " makes the save! OUCH! " & savername & " took a boot to the chest, but seems to be okay!"
                            Case 3
                                pbp.Text = savername & " is there to make the save! OH! " & savername & " took a boot to the head, but seems to be okay!"
                            Case 4
                                pbp.Text = savername & " makes the DIVING save! Ooh! " & savername & " hit the ground hard, but seems to be okay!"
                            Case 5
                                pbp.Text = "SAVE MADE! " & savername & " comes up with it! OW! " & savername & " took a boot to the chest, but seems to be okay!"
                        End Select
                        pbp.Refresh()
                        If vpossession = True Then
                            zone = 8
                            Field.Image = My.Resources.zonehgoalie
                            vshots += 1
                            hsaves += 1
                            hsavessb.Text = hsaves.ToString
                            vshotssb.Text = vshots.ToString
                            vshotssb.Refresh()
                            vsog += 1
                            vsogsb.Text = vsog.ToString
                            vsogsb.Refresh()
                            hsavessb.Refresh()
                            balltohom()

                        Else
                            zone = 1
                            Field.Image = My.Resources.zonevgoalie
                            hshots += 1
                            vsaves += 1
                            vsavessb.Text = vsaves.ToString
                            hshotssb.Text = hshots.ToString
                            hshotssb.Refresh()
                            hsog += 1
                            hsogsb.Text = hsog.ToString
                            hsogsb.Refresh()
                            vsavessb.Refresh()
                            balltovis()
                        End If

                        clockrun = True
                        savekick = True
                    Else
                        ' An injured keeper gets a long whistle as well as the save sound. The
                        ' save is still counted and possession still changes as in an ordinary
                        ' save.
                        soundhomePKgoal()
                        soundlongwhistle()
                        Select Case shresult
                            Case 1
                                pbp.Text = "SAVE made by " & savername & "! Ooh! " & savername & " took a boot to the head, and seems to be hurt rather badly!"
                            Case 2
                                pbp.Text = savername & " makes the save! OUCH! " & savername & " took a boot to the chest, and is down and out!"
                            Case 3
                                pbp.Text = savername & " is there to make the save! OH! " & savername & " took a boot to the head, and is down!"
                            Case 4
                                pbp.Text = savername & " makes the DIVING save! Ooh! " & savername & " hit the ground hard, and appears to be hurt!"
                            Case 5
                                pbp.Text = "SAVE MADE! " & savername & " comes up with it! OW! " & savername & " took a boot to the chest, and is down!"
                        End Select
                        ' An injury stops the clock, counts a referee stoppage and sets
                        ' goalieisinjured for the next step to handle.
                        refstoppage += 1
                        pbp.Refresh()
                        ' Injured or not, the save counts the same: shots and shots on target for
                        ' the shooter, and a save for the keeper's side.
                        If vpossession = True Then
                            zone = 8
                            Field.Image = My.Resources.zonehgoalie
                            vshots += 1
                            hsaves += 1
                            hsavessb.Text = hsaves.ToString
                            vshotssb.Text = vshots.ToString
                            vshotssb.Refresh()
                            vsog += 1
                            vsogsb.Text = vsog.ToString
                            vsogsb.Refresh()
                            hsavessb.Refresh()
                            balltohom()
                            ' hdefense is lowered by one only when the injured keeper is the home
                            ' side's.
                            hdefense -= 1
                        Else
                            zone = 1
                            Field.Image = My.Resources.zonevgoalie
                            hshots += 1
                            vsaves += 1
                            vsavessb.Text = vsaves.ToString
                            hshotssb.Text = hshots.ToString
                            hshotssb.Refresh()
                            hsog += 1
                            hsogsb.Text = hsog.ToString
                            hsogsb.Refresh()
                            vsavessb.Refresh()
                            balltovis()
                        End If

                        ' The clock stops and savekick is not raised. goalieisinjured is the flag
                        ' the next step sees instead.
                        clockrun = False
                        ' Only the injury outcome of this spot range is logged in Matchsummary.
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " + pbp.Text)
                        Matchsummary.Refresh()
                        goalieisinjured = True
                        NEXTBUTTON.Enabled = True
                    End If
                ' A quick counter gives the keeper's side the ball with a named receiver. Play
                ' continues from that receiver rather than from a restart flag such as savekick.
                Case 13 To 21
                    Dim savername As String
                    ' shname (1..5) picks a defending starter to receive the keeper's quick pass.
                    Dim shname As Integer = Dice.Next(1, 6)
                    If vpossession = True Then
                        ' zone becomes 7 after a home save and 2 after a visiting save; the
                        ' counter-attack starts from there.
                        zone = 7
                        ' The save is credited exactly as in the other save branches before the
                        ' receiver is chosen.
                        vshots += 1
                        hsaves += 1
                        hsavessb.Text = hsaves.ToString
                        vshotssb.Text = vshots.ToString
                        vshotssb.Refresh()
                        vsog += 1
                        vsogsb.Text = vsog.ToString
                        vsogsb.Refresh()
                        hsavessb.Refresh()
                        savername = homestarters(1, 0).Value
                        ' shname picks column 1..5 of the keeper's own side. Column 0 is the
                        ' keeper, so the keeper is never picked as the receiver.
                        attacker = homestarters(1, shname).Value
                        ' A leading "-" marks an empty slot. The fallback tries columns 1 to 5 in
                        ' order and takes column 6 without checking.
                        If attacker.Substring(0, 1) = "-" Then
                            ' Example: shname 3 with column 3 empty and column 1 filled gives
                            ' column 1's player, not column 4's. The fallback always restarts from
                            ' column 1.
                            attacker = homestarters(1, 1).Value
                            If attacker.Substring(0, 1) = "-" Then
                                attacker = homestarters(1, 2).Value
                                If attacker.Substring(0, 1) = "-" Then
                                    attacker = homestarters(1, 3).Value
                                    If attacker.Substring(0, 1) = "-" Then
                                        attacker = homestarters(1, 4).Value
                                        If attacker.Substring(0, 1) = "-" Then
                                            attacker = homestarters(1, 5).Value
                                            If attacker.Substring(0, 1) = "-" Then
                                                attacker = homestarters(1, 6).Value
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    Else
                        ' zone 2 for the visiting keeper's counter mirrors zone 7 for the home
                        ' keeper's. Both are middle-table zones in the shot roll above.
                        zone = 2
                        hshots += 1
                        vsaves += 1
                        hshotssb.Text = hshots.ToString
                        vsavessb.Text = vsaves.ToString
                        hsog += 1
                        hsogsb.Text = hsog.ToString
                        hshotssb.Refresh()
                        hsogsb.Refresh()
                        vsavessb.Refresh()
                        savername = Visitorstarters(1, 0).Value
                        attacker = Visitorstarters(1, shname).Value
                        ' Mirror of the home fallback using Visitorstarters. Each Substring(0, 1)
                        ' test needs a name of at least one character.
                        If attacker.Substring(0, 1) = "-" Then
                            attacker = Visitorstarters(1, 1).Value
                            If attacker.Substring(0, 1) = "-" Then
                                attacker = Visitorstarters(1, 2).Value
                                If attacker.Substring(0, 1) = "-" Then
                                    attacker = Visitorstarters(1, 3).Value
                                    If attacker.Substring(0, 1) = "-" Then
                                        attacker = Visitorstarters(1, 4).Value
                                        If attacker.Substring(0, 1) = "-" Then
                                            attacker = Visitorstarters(1, 5).Value
                                            If attacker.Substring(0, 1) = "-" Then
                                                attacker = Visitorstarters(1, 6).Value
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    End If

                    soundhomePKgoal()
                    Select Case shresult
                        Case 1
                            pbp.Text = "SAVE made by " & savername & "!!! Wasting no time, " & savername & " passes up to " & attacker & "..."
                        Case 2
                            pbp.Text = savername & " makes an easy save!  Quickly, " & savername & " passes up to " & attacker & "..."
                        Case 3
                            pbp.Text = savername & " is there to make the punch save!  The rebound goes the other way to " & attacker & "..."
                        Case 4
                            pbp.Text = savername & " makes the DIVING save!  Quickly back upright, " & savername & " passes up to " & attacker & "..."
                        Case 5
                            pbp.Text = "SAVE MADE! " & savername & " distributes quickly up to " & attacker & "..."
                    End Select
                    ' changezonegraphic is called after zone has been set, and this branch sets no
                    ' Field.Image itself.
                    changezonegraphic()
                    If vpossession = True Then
                        balltohom()
                    Else
                        balltovis()
                    End If
                    ' The receiver becomes assistor1 for the next step, and FACrollaction queues
                    ' the next roll. comingofffreekick is cleared because this play does not come
                    ' from a free kick.
                    assistor1 = attacker
                    FACrollaction = True
                    comingofffreekick = False
                    clockrun = True
                ' Same corner handling as the C result of the keeper duel.
                Case 22 To 30
                    Dim savername As String
                    ' comingoff is 1..9 here too. The counters, block correction, label writes,
                    ' zone 4 and the flags match the corner from the keeper duel.
                    Dim comingoff As Integer = Dice.Next(1, 10)
                    ' Example: a visitor shot with hsaves 5 raises vcorners by one and hsaves to
                    ' 6. A block line then returns hsaves to 5, but the corner stays counted.
                    If vpossession = True Then
                        savername = homestarters(1, 0).Value
                        vshots += 1
                        vsog += 1
                        vcorners += 1
                        hsaves += 1
                    Else
                        savername = Visitorstarters(1, 0).Value
                        hshots += 1
                        hsog += 1
                        hcorners += 1
                        vsaves += 1
                    End If
                    soundhomePKgoal()
                    Select Case comingoff
                        Case 1
                            pbp.Text = "The shot is partially blocked by a defender, and it's over the goal line for a corner kick!"
                            If vpossession = True Then
                                vsog -= 1
                                hsaves -= 1
                            Else
                                hsog -= 1
                                vsaves -= 1
                            End If
                        Case 2
                            pbp.Text = savername & " DIVES... and tips it just wide! That's a corner kick!"
                        Case 3
                            pbp.Text = "What a save with the fingertips! " & savername & "! That'll be a corner kick!"
                        Case 4
                            pbp.Text = "A DIVING save tips the ball wide of the post! " & savername & " was fooled, but recovered! It'll be a corner kick!"
                        Case 5
                            pbp.Text = savername & " stretches for a MAGNIFICENT save, tipping the ball wide! Corner kick forthcoming!"
                        Case 6
                            pbp.Text = "SUPERB save by the keeper, tipping the ball just over the bar! That's a corner kick!"
                        Case 7
                            pbp.Text = "ROCKET shot SAVED by the keeper! It's tipped wide for the corner kick!"
                        Case 8
                            pbp.Text = savername & " comes out and gets a piece of it, sending the shot wide! That'll be a corner kick!"
                        Case 9
                            pbp.Text = "BLOCKED by a DIVING defender, and it's over the goal line for a corner kick!"
                            If vpossession = True Then
                                vsog -= 1
                                hsaves -= 1
                            Else
                                hsog -= 1
                                vsaves -= 1
                            End If
                    End Select
                    Field.Image = My.Resources.zoneblank
                    Field.Refresh()
                    pbp.Refresh()
                    vsogsb.Text = vsog
                    hsogsb.Text = hsog
                    vsavessb.Text = vsaves
                    hsavessb.Text = hsaves
                    vshotssb.Text = vshots
                    hshotssb.Text = hshots
                    vcornerssb.Text = vcorners
                    hcornerssb.Text = hcorners
                    vsogsb.Refresh()
                    zone = 4
                    hsogsb.Refresh()
                    vsavessb.Refresh()
                    hsavessb.Refresh()
                    vshotssb.Refresh()
                    hshotssb.Refresh()
                    corneraction = True
                    enablesubs()
                    shotaction = False
                    shooth.Visible = False
                    shootv.Visible = False
                    NEXTBUTTON.Enabled = True
                    NEXTBUTTON.Focus()
                    clockrun = True
                Case 31 To 33
                    ' brokensave (8..10) picks an attacking starter to collect the rebound.
                    Dim brokensave As Integer = Dice.Next(8, 11)
                    Dim rebounder As String
                    ' On a rebound the shooters keep possession. zone 8 or 1 is not 2, 3, 6 or 7,
                    ' so the follow-up shot rolls on the best table.
                    If vpossession = True Then
                        zone = 8
                        ' The save and the shot on target are credited before the rebound, so the
                        ' follow-up shot counts as a second shot for the same side.
                        vshots += 1
                        hsaves += 1
                        hsavessb.Text = hsaves.ToString
                        vshotssb.Text = vshots.ToString
                        vshotssb.Refresh()
                        vsog += 1
                        vsogsb.Text = vsog.ToString
                        vsogsb.Refresh()
                        hsavessb.Refresh()
                        ' brokensave picks column 8, 9 or 10 of the shooting side, each with a
                        ' chance of one third.
                        rebounder = Visitorstarters(1, brokensave).Value
                        ' Empty slots fall back through columns 10, 9, 8 and 7, and column 6 is
                        ' taken without checking.
                        If rebounder.Substring(0, 1) = "-" Then
                            ' Example: brokensave 9 with column 9 empty tries column 10 next. If
                            ' column 10 is also empty it tries column 9 again and then column 8.
                            rebounder = Visitorstarters(1, 10).Value
                            If rebounder.Substring(0, 1) = "-" Then
                                rebounder = Visitorstarters(1, 9).Value
                                If rebounder.Substring(0, 1) = "-" Then
                                    rebounder = Visitorstarters(1, 8).Value
                                    If rebounder.Substring(0, 1) = "-" Then
                                        rebounder = Visitorstarters(1, 7).Value
                                        If rebounder.Substring(0, 1) = "-" Then
                                            rebounder = Visitorstarters(1, 6).Value
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    Else
                        zone = 1
                        hshots += 1
                        vsaves += 1
                        hshotssb.Text = hshots.ToString
                        vsavessb.Text = vsaves.ToString
                        hsog += 1
                        hsogsb.Text = hsog.ToString
                        hshotssb.Refresh()
                        hsogsb.Refresh()
                        vsavessb.Refresh()
                        rebounder = homestarters(1, brokensave).Value
                        If rebounder.Substring(0, 1) = "-" Then
                            rebounder = homestarters(1, 10).Value
                            If rebounder.Substring(0, 1) = "-" Then
                                rebounder = homestarters(1, 9).Value
                                If rebounder.Substring(0, 1) = "-" Then
                                    rebounder = homestarters(1, 8).Value
                                    If rebounder.Substring(0, 1) = "-" Then
                                        rebounder = homestarters(1, 7).Value
                                        If rebounder.Substring(0, 1) = "-" Then
                                            rebounder = homestarters(1, 6).Value
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    End If

                    soundhomePKgoal()

                    Select Case shresult
                        Case 1
                            pbp.Text = "SAVE MADE! Rebound to " & rebounder & ", who SHOOTS!"
                        Case 2
                            pbp.Text = "SAVE MADE! Rebound right to " & rebounder & ", who SHOOTS!"
                        Case 3
                            pbp.Text = "SAVE MADE! Rebound to " & rebounder & ", who FIRES!"
                        Case 4
                            pbp.Text = "SAVE MADE! The rebound is right to " & rebounder & ", who SHOOTS!"
                        Case 5
                            pbp.Text = "SAVE MADE! The rebound is right to " & rebounder & ", who FIRES!"
                    End Select
                    ' changezonegraphic runs after zone has been set to the rebound zone, and no
                    ' Field.Image is assigned directly in this branch.
                    changezonegraphic()
                    NEXTBUTTON.Enabled = True
                    ' The rebounder shoots next: plus2bonus and shotaction make the next step a +2
                    ' shot. Example: a raw 2 shooter with no homeroad effect rises to 4, which is
                    ' 88% on net and 9% straight goal.
                    assistor1 = rebounder
                    plus2bonus = True
                    shotaction = True
                    ' The save and rebound are logged here, before pbp is reused for the follow-up
                    ' shot.
                    Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " + pbp.Text)
                    Matchsummary.Refresh()
                ' A late miss is handled exactly like the WIDE result: a goal kick to the
                ' defenders.
                Case 34 To 35
                    Select Case shresult
                        Case 1
                            pbp.Text = "...and the shot misses well wide! That's a goal kick."
                        Case 2
                            pbp.Text = "...and the shot misses right! That's a goal kick."
                        Case 3
                            pbp.Text = "...and the shot misses left! That's a goal kick."
                        Case 4
                            pbp.Text = "...and the shot goes wide! That's a goal kick."
                        Case 5
                            pbp.Text = "...just wide of the net! That's a goal kick."
                    End Select
                    Field.Image = My.Resources.zoneblank
                    Field.Refresh()
                    pbp.Refresh()
                    ' Only the shot total rises. vsog and hsog are not changed, so a shot that
                    ' came out of the ON NET roll is still not counted as on target here.
                    If vpossession = True Then
                        vshots += 1
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadPKgoal()
                        Else
                            soundhomePKgoal()
                        End If
                        vshotssb.Text = vshots.ToString
                        balltohom()
                    Else
                        hshots += 1
                        soundroadPKgoal()
                        hshotssb.Text = hshots.ToString
                        balltovis()
                    End If
                    attacker = ""
                    assistor = ""
                    assistor1 = ""
                    ' As after a WIDE roll, goalkickaction is the only next-step flag raised, and
                    ' all three player names are cleared.
                    goalkickaction = True
                    enablesubs()
                    clockrun = True
                Case 36
                    ' A woodwork result changes no counter or scoreboard label: shots, shots on
                    ' target and saves all stay as they were.
                    soundhomePKgoal()
                    ' shstartnum (1..5) picks a defending starter to collect the ball off the
                    ' woodwork. The fallback tries columns 1 to 4 and takes column 5 without
                    ' checking.
                    Dim shstartnum As Integer = Dice.Next(1, 6)
                    Dim shstartname As String
                    If vpossession = True Then
                        ' shstartnum indexes columns 1..5 of the defending side, never column 0.
                        ' Example: shstartnum 4 with column 4 empty tries columns 1, 2 and 3 in
                        ' turn.
                        shstartname = homestarters(1, shstartnum).Value
                        If shstartname.Substring(0, 1) = "-" Then
                            shstartname = homestarters(1, 1).Value
                            If shstartname.Substring(0, 1) = "-" Then
                                shstartname = homestarters(1, 2).Value
                                If shstartname.Substring(0, 1) = "-" Then
                                    shstartname = homestarters(1, 3).Value
                                    If shstartname.Substring(0, 1) = "-" Then
                                        shstartname = homestarters(1, 4).Value
                                        If shstartname.Substring(0, 1) = "-" Then
                                            shstartname = homestarters(1, 5).Value
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Else
                        shstartname = Visitorstarters(1, shstartnum).Value
                        If shstartname.Substring(0, 1) = "-" Then
                            shstartname = Visitorstarters(1, 1).Value
                            If shstartname.Substring(0, 1) = "-" Then
                                shstartname = Visitorstarters(1, 2).Value
                                If shstartname.Substring(0, 1) = "-" Then
                                    shstartname = Visitorstarters(1, 3).Value
                                    If shstartname.Substring(0, 1) = "-" Then
                                        shstartname = Visitorstarters(1, 4).Value
                                        If shstartname.Substring(0, 1) = "-" Then
                                            shstartname = Visitorstarters(1, 5).Value
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    Select Case shresult
                        Case 1
                            pbp.Text = "OFF THE CROSSBAR! Taken away by " & shstartname & "!..."
                        Case 2
                            pbp.Text = "OFF THE NEAR POST! Taken away by " & shstartname & "!..."
                        Case 3
                            pbp.Text = "OFF THE FAR POST! Taken away by " & shstartname & "!..."
                        Case 4
                            pbp.Text = "IT'S OFF THE BAR! Taken away by " & shstartname & "!..."
                        Case 5
                            pbp.Text = "OFF THE POST! Taken away by " & shstartname & "!..."
                    End Select
                    ' The defenders take the ball; zone becomes 8 when they are the home side and
                    ' 1 when they are the visitors.
                    If vpossession = True Then
                        zone = 8
                        balltohom()
                    Else
                        zone = 1
                        balltovis()
                    End If
                    ' changezonegraphic is called after zone has been set to the defending side's
                    ' end, 8 or 1.
                    changezonegraphic()
                    clockrun = True
                    FACrollaction = True
                    ' The player who collected the ball becomes the ball carrier, and
                    ' FACrollaction queues the next roll.
                    assistor1 = shstartname
                    starter = ""
            End Select
            ' One repaint covers every branch of the spot roll.
            pbp.Refresh()
        End If
    End Sub


End Class
