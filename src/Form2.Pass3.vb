Imports System.IO.Ports
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    '***The pass descriptions
    Public Sub PASS3action()
        ' Plays out one long three-zone pass. It moves zone three zones toward the goal being
        ' attacked and writes a random line into pbp, chosen by zone and by which of attacker and
        ' defender are filled. It then sets the flags for the outcome: goal kick, throw-in,
        ' turnover or continued attack. attacker and defender are read only after
        ' nameattackerdefender has run.
        nameattackerdefender()
        ' Both names are fixed here, before any possession call further down, so every line
        ' written in this call names the sides as they stood when the pass was struck. teamattack
        ' is read in only two lines, both in the interception branch. teamlose appears in most
        ' outcome branches as the side that gets the restart or wins the ball.
        Dim teamattack, teamlose As String
        ' teamattack is the side in possession and teamlose the other side. The names come from
        ' the first entry of vraw and hraw.
        If vpossession = True Then
            ' With the visitors in possession, vraw(0) names the attacking side and hraw(0) the
            ' other. No other element of either array is read in this method.
            teamattack = vraw(0)
            teamlose = hraw(0)
        Else
            ' The home case swaps the same two entries, so teamattack and teamlose always hold
            ' opposite sides whichever way possession stands.
            teamattack = hraw(0)
            teamlose = vraw(0)
        End If
        ' pass3 is drawn once per call, before any branching. So one random value is used however
        ' the outcome falls, and the same number picks the line in whichever single Select ends up
        ' running.
        Dim pass3 As Integer
        ' pass3 picks one of five lines in every Select below, each of which has only Case 1 to 5.
        ' The upper bound of Next is exclusive, so (1, 6) yields 1 to 5. A value outside that
        ' range would leave pbp.Text as it was.
        pass3 = Dice.Next(1, 6)
        ' A non-empty assistor1 is the player left with the ball by the previous play: the
        ' receiver, or the defender who collected it. That player becomes this pass's passer. The
        ' dead-ball branches clear it, so after a restart the existing assistor is kept.
        If assistor1 <> "" Then
            ' assistor1 overwrites assistor outright and is not reset here. Every outcome branch
            ' below writes assistor1, either clearing it or naming the next passer. A value read
            ' here was therefore left by an earlier call or by code outside this method.
            assistor = assistor1
        End If
        'this is the new 3 zone change
        If vpossession = True Then
            ' Visitors attack toward higher zones, so a three-zone pass adds 3. Zone can hold half
            ' values, and the listed ones are snapped down by half a zone. For example, 4.5 + 3 =
            ' 7.5 becomes 7. A result of 9 or more means the ball crossed the end line at the high
            ' end.
            zone = zone + 3
            ' Only 2.5 to 8.5 are snapped. Any other half value, such as 9.5, keeps its fraction
            ' and is sorted by the range tests below.
            If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 7.5 Or zone = 8.5 Then
                ' Whole numbers and halves added to 3 stay exact, so these equality tests match
                ' reliably. Worked cases: 5.5 + 3 = 8.5 becomes 8 and stays in play. 6 + 3 = 9
                ' takes the over-the-line wording. 6.5 + 3 = 9.5 is not listed, stays above 8 and
                ' gets the in-the-stands wording.
                zone = zone - 0.5
            End If
        End If

        ' The two possession checks are exclusive because the first block never changes
        ' vpossession, so exactly one move is applied.
        If vpossession = False Then
            ' Home attacks toward lower zones, so the pass subtracts 3, and the listed half values
            ' are snapped up. For example, 4.5 - 3 = 1.5 becomes 2. In both directions the half is
            ' dropped on the side nearer the passer, so the pass comes up short rather than long.
            zone = zone - 3
            ' This list runs from 0.5 to 6.5. A result of 0 or less means the ball crossed the end
            ' line at the low end.
            If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 1.5 Or zone = 0.5 Then
                ' Worked cases: 3.5 - 3 = 0.5 becomes 1 and stays in play in the deepest zone. 3 -
                ' 3 = 0 takes the over-the-line wording. 2.5 - 3 = -0.5 is not listed, stays below
                ' 1 and gets the stands wording. The same 4.5 lands differently by direction: a
                ' visitor pass from 1.5 snaps to 4, a home pass from 7.5 snaps to 5.
                zone = zone + 0.5
            End If
        End If

        ' changezonegraphic runs once, after the zone move and before any outcome is chosen. It
        ' therefore sees zone exactly as computed, including values outside 1 to 8 such as 9, 11
        ' or -0.5 when the pass ends in a goal kick.
        changezonegraphic()
        ' Past either end line (above 8 or below 1) the pass is dead and the side without the ball
        ' gets a goal kick, whoever is involved.
        If zone > 8 Or zone < 1 Then '(goal kick)
            ' Both shoot controls are hidden on every goal kick, whichever branch below is taken.
            shooth.Visible = False
            shootv.Visible = False
            ' A single space, not an empty string, marks an empty role. The four branches below
            ' cover: nobody, attacker only, defender only, and both.
            If defender = " " And attacker = " " Then
                ' The whistle sounds before pbp is written, so the sound comes ahead of the text,
                ' which reaches the screen at the Refresh further down.
                soundshortwhistle()
                ' Zone 9 or 0 is one zone past the end line and uses the "over the goal line"
                ' wording. Anything farther, or a leftover half value, uses the "in the stands"
                ' lines.
                If zone = 9 Or zone = 0 Then
                    ' A visitor pass from zone 6 (6 + 3 = 9) or a home pass from zone 3 (3 - 3 =
                    ' 0) lands here. All five lines have the ball just over the end line.
                    Select Case pass3
                        Case 1
                            pbp.Text = assistor & " sends a strong pass to nobody in particular.  It's over the goal line. " & teamlose & " ball."
                        Case 2
                            pbp.Text = assistor & " sends a very long curling pass well wide of the mark... It rolls over the goal line. " & teamlose & " ball."
                        Case 3
                            pbp.Text = assistor & " fires a very long pass... nobody will get to it. It's over the goal line for a  " & teamlose & " goal kick."
                        Case 4
                            pbp.Text = assistor & " passes much harder than expected... It's over everyone, and a goal kick for  " & teamlose & "."
                        Case 5
                            pbp.Text = assistor & " sends a very long errant pass that rolls through the attacking zone and out of play. " & teamlose & " gets the goal kick."
                    End Select
                Else
                    ' Reached by, for example, a visitor pass from 8 (8 + 3 = 11), a visitor pass
                    ' from 6.5 (9.5, left unsnapped), or a home pass from 1 (1 - 3 = -2). All five
                    ' lines put the ball well beyond the line or in the stands.
                    Select Case pass3
                        Case 1
                            pbp.Text = assistor & " crushes a pass WAY over the goal line... Goodness.  " & teamlose & " ball."
                        Case 2
                            pbp.Text = assistor & " blasts a pass well beyond the goal line... No finesse at all...  " & teamlose & " ball."
                        Case 3
                            pbp.Text = assistor & " fires a very long pass... so long it lands in the stands for a  " & teamlose & " goal kick."
                        Case 4
                            pbp.Text = assistor & " passes WAY too hard... It's in the stands, and a goal kick for  " & teamlose & "."
                        Case 5
                            pbp.Text = assistor & " lobs a LONG pass... too long--it's past the end line and in the stands for a  " & teamlose & " gets the goal kick."
                    End Select
                End If
                ' Refresh repaints the label at once instead of waiting for the message loop, so
                ' the line is on screen before possession and flags change.
                pbp.Refresh()
                ' On a goal kick possession passes to the side that did not make the pass: a
                ' visitor pass gives the ball to home, and the reverse.
                If vpossession = True Then
                    ' Exactly one of balltohom and balltovis is called. vpossession picks which,
                    ' and the zone move above leaves it unchanged.
                    balltohom()
                Else : balltovis()
                End If

                ' On a goal kick goalkickaction is set and FACrollaction is cleared. This is the
                ' reverse of the live-play branches further down, which set FACrollaction.
                clockrun = True
                ' The same pair, FACrollaction cleared and goalkickaction set, is written in all
                ' four goal-kick branches. clockrun, set just above, is True at the end of every
                ' branch of this method, whether the ball is dead or live.
                FACrollaction = False
                goalkickaction = True
                ' In this method enablesubs is called only on dead balls: the four goal-kick
                ' branches and the throw-in branch. None of the three live-play branches calls it.
                enablesubs()
                ' These are cleared so the next PASS3action starts with no name carried from the
                ' dead play. assistor1 is what the check near the top copies into assistor.
                assistor = ""
                assistor1 = ""
                ' starter is cleared on every dead ball and in two of the three live branches. The
                ' attacker-only live branch leaves it as it was.
                starter = ""
            ElseIf defender = " " And attacker <> " " Then
                ' Only attacker is filled. teamlose still gets the goal kick, but the wording
                ' depends on whether the passer ran with the ball or sent it to a different
                ' attacker.
                soundshortwhistle()
                ' Passer and attacker are the same player, so the lines describe a solo run that
                ' ends over the end line.
                If assistor = attacker Then
                    ' Within the solo run, 9 or 0 again picks the just-over-the-line wording and
                    ' any other value picks the blunter lines in the Else. The shoot controls are
                    ' hidden here a second time; the outer branch has already hidden them.
                    If zone = 9 Or zone = 0 Then
                        shooth.Visible = False
                        shootv.Visible = False
                        Select Case pass3
                            Case 1
                                pbp.Text = assistor & " has a burst of speed... through everyone!... To the box, but the ball is free!...  It's over the line for a " & teamlose & " goal kick..."
                            Case 2
                                pbp.Text = assistor & " makes a nice move... now another!...  cutting free to the box! Oh! The ball is free! Out of bounds for a goal kick! Chance wasted!"
                            Case 3
                                ' assistor appears twice because the runner is the one the ball is
                                ' tackled off.
                                pbp.Text = assistor & " makes a nice move, then another! Racing in on goal!... OH! The ball is tackled free, off " & assistor & " for the goal kick..."
                            Case 4
                                pbp.Text = assistor & " Races deeper into the zone... now to the box! OH! One move too many! The ball rolls free and across the end line for a " & teamlose & " goal kick..."
                            Case 5
                                pbp.Text = assistor & " races in, trying to do it all!  To the box!... Too much! The ball is over the goal line for a " & teamlose & " goal kick..."
                        End Select
                    Else
                        ' Reached by a solo run that ends farther out, such as a visitor carry
                        ' from 7.5 to 10.5 or a home carry from 1.5 to -1.5. Neither value is
                        ' snapped, since both lie outside the snap lists.
                        Select Case pass3
                            Case 1
                                pbp.Text = assistor & " bursts to the box, but loses the ball!  It's over the goal line for a " & teamlose & " goal kick..."
                            Case 2
                                pbp.Text = assistor & " makes a nice move, cutting to the box, but the ball comes free! Out of bounds for a goal kick! Chance wasted!"
                            Case 3
                                pbp.Text = assistor & " makes a nice move, then another! Oh! the ball is tackled free, off " & assistor & " for the goal kick..."
                            Case 4
                                pbp.Text = assistor & " tries to do too much!  The ball rolls free and across the end line for a " & teamlose & " goal kick..."
                            Case 5
                                pbp.Text = assistor & " races in, but it's too much! Over the goal line for a " & teamlose & " goal kick..."
                        End Select
                    End If
                Else
                    ' Passer and attacker differ, so these lines describe an overhit pass that the
                    ' attacker cannot reach before it goes out.
                    shooth.Visible = False
                    shootv.Visible = False
                    ' Same split as the solo run: 9 or 0 gives the deep-pass wording, and anything
                    ' farther gives the plain too-far lines.
                    If zone = 9 Or zone = 0 Then
                        Select Case pass3
                            Case 1
                                pbp.Text = assistor & " passes for VERY long for " & attacker & ", but it's too far!  Goal kick for " & teamlose & "..."
                            Case 2
                                pbp.Text = assistor & " sharply passes DEEP for " & attacker & ", who CAN'T run it down! Over the line for a goal kick..."
                            Case 3
                                pbp.Text = assistor & " lobs a DEEP volley for " & attacker & ", who lets it go--the flag would've gone up.  It's out for a goal kick..."
                            Case 4
                                pbp.Text = assistor & " passes as far as possible to " & attacker & "--NO! It's behind the attacker, and out of bounds for the goal kick..."
                            Case 5
                                pbp.Text = assistor & " decides to air one out for " & attacker & ", but the ball is long, and rolls out of play for the goal kick..."
                        End Select
                    Else
                        Select Case pass3
                            Case 1
                                pbp.Text = assistor & " passes for " & attacker & ", but it's way too far!  Goal kick for " & teamlose & "..."
                            Case 2
                                pbp.Text = assistor & " sharply passes for " & attacker & ", who CAN'T run it down! It lands over the line for a goal kick..."
                            Case 3
                                pbp.Text = assistor & " fires for " & attacker & ", who lets it go--the flag would've gone up.  It's out for a goal kick..."
                            Case 4
                                pbp.Text = assistor & " passes to " & attacker & "--NO! It's behind the attacker, and even lands out of bounds for the goal kick..."
                            Case 5
                                pbp.Text = assistor & " decides to pass it deep for " & attacker & ", but the ball is long, and hits out of play for the goal kick..."
                        End Select
                    End If
                    ' This Refresh sits inside the Else, so it runs only after the
                    ' pass-to-attacker lines. The solo-run lines above have no Refresh of their
                    ' own in this branch.
                    pbp.Refresh()
                End If
                ' The flip comes after the text is set. The team names in the text were fixed at
                ' the top of the method, so this order does not change what the line says.
                If vpossession = True Then
                    balltohom()
                Else : balltovis()
                End If

                clockrun = True
                FACrollaction = False
                goalkickaction = True
                enablesubs()
                ' Focus moves to NEXTBUTTON, so a press of Enter or Space acts on it next. Only
                ' the attacker-only and both-players goal-kick branches do this. The nobody and
                ' defender-only branches and the throw-in branch leave focus where it was.
                NEXTBUTTON.Focus()
                assistor = ""
                assistor1 = ""
                starter = ""
            ElseIf defender <> " " And attacker = " " Then
                ' Only defender is filled. The pass misses everyone and goes out, and none of the
                ' ten lines in this branch names defender. The outcome is the same goal kick for
                ' teamlose.
                shooth.Visible = False
                shootv.Visible = False
                soundshortwhistle()
                ' Same 9-or-0 split as the other branches: just over the line versus well past it
                ' or into the stands.
                If zone = 9 Or zone = 0 Then
                    Select Case pass3
                        Case 1
                            pbp.Text = assistor & " sends a VERY strong pass to nobody in particular.  It's rolls over the goal line. " & teamlose & " ball."
                        Case 2
                            pbp.Text = assistor & " crushes a curling pass well wide of the mark... It rolls over the goal line. " & teamlose & " ball."
                        Case 3
                            pbp.Text = assistor & " fires a pass VERY deep... nobody will get to it. It rolls over the goal line for a  " & teamlose & " goal kick."
                        Case 4
                            pbp.Text = assistor & " passes MUCH harder than expected... It's over everyone, and a goal kick for  " & teamlose & "."
                        Case 5
                            pbp.Text = assistor & " sends a powerful pass that overshoots everyone and flies and out of play. " & teamlose & " gets the goal kick."
                    End Select
                Else
                    Select Case pass3
                        Case 1
                            pbp.Text = assistor & " sends a strong pass to nobody in particular.  It lands over the goal line. " & teamlose & " ball."
                        Case 2
                            pbp.Text = assistor & " sends a curling pass well wide and long of the mark... It hits over the goal line. " & teamlose & " ball."
                        Case 3
                            pbp.Text = assistor & " fires a bad pass... nobody will get to it. It's in the stands for a  " & teamlose & " goal kick."
                        Case 4
                            pbp.Text = assistor & " passes harder than expected... It's in the stands, and a goal kick for  " & teamlose & "."
                        Case 5
                            pbp.Text = assistor & " sends a bad pass that rolls through the attacking zone and out of play. " & teamlose & " gets the goal kick."
                    End Select
                End If
                pbp.Refresh()
                ' The possession flip, flags and enablesubs call are identical to the nobody
                ' goal-kick branch. Only the text chosen above differs.
                If vpossession = True Then
                    balltohom()
                Else : balltovis()
                End If

                clockrun = True
                FACrollaction = False
                goalkickaction = True
                enablesubs()
                ' The same three names are cleared as in the other goal-kick branches, only in a
                ' different order. None of them is read between these lines, so the order has no
                ' effect.
                assistor1 = ""
                starter = ""
                assistor = ""
            Else
                ' Both roles are filled. Unlike the other three goal-kick branches, this one has
                ' no 9-or-0 split: one set of lines is used however far past the end line the ball
                ' went. It splits instead on whether the passer is also the attacker.
                shooth.Visible = False
                shootv.Visible = False
                soundshortwhistle()
                ' Solo run against the defender. In case 3 assistor appears twice because the
                ' runner is the one the ball is tackled off.
                If assistor = attacker Then
                    Select Case pass3
                        Case 1
                            pbp.Text = assistor & " bursts deeper in, met by " & defender & ", and the ball comes free!  It's over the line for a goal kick..."
                        Case 2
                            pbp.Text = assistor & " makes a hard run, then a nice move, fighting with " & defender & ", and the ball comes free! Out of bounds for a goal kick! Chance wasted!"
                        Case 3
                            pbp.Text = assistor & " makes a nice move and races to the box against " & defender & ", but the ball is tackled free, off " & assistor & " and out for the goal kick!"
                        Case 4
                            pbp.Text = assistor & " fakes the long shot, races in, challenged by " & defender & ", and the ball rolls free and across the end line for a " & teamlose & " goal kick!..."
                        Case 5
                            pbp.Text = assistor & " takes off! Racing downfield!... Into the box! BROUGHT DOWN BY " & defender & "! NO CALL! It's over the line for a goal kick! Oh my!"
                    End Select
                Else
                    ' Overhit pass to a different attacker, with defender in the line as the
                    ' nearby player who watches, pushes or guards.
                    Select Case pass3
                        Case 1
                            pbp.Text = assistor & ", pushed by " & defender & ", passes VERY long for " & attacker & ", but it's too far! Out for the goal kick!..."
                        Case 2
                            pbp.Text = assistor & " passes DEEP downfield for " & attacker & ", who's tangled with " & defender & " and can't get there! It'll be a goal kick..."
                        Case 3
                            pbp.Text = assistor & " fires hard past " & defender & " for " & attacker & ", who lets it go--the flag would've gone up.  It's out for a goal kick..."
                        Case 4
                            pbp.Text = assistor & " passes downfield to " & attacker & ", guarded by " & defender & ", but the pass is long and out of bounds for the goal kick..."
                        Case 5
                            pbp.Text = assistor & " passes long for " & attacker & ", but it's too long, and " & defender & " watches it land out of play for the goal kick..."
                    End Select
                End If
                pbp.Refresh()
                ' As in every goal-kick branch, possession goes to the side that did not make the
                ' pass. The flags set just below are the same four as elsewhere.
                If vpossession = True Then
                    balltohom()
                Else : balltovis()
                End If

                clockrun = True
                FACrollaction = False
                goalkickaction = True
                enablesubs()
                NEXTBUTTON.Focus()
                assistor1 = ""
                starter = ""
                assistor = ""
            End If
        ElseIf zone < 9 Or zone > 0 Then
            ' With nobody involved, a pass that stays inside the end lines goes over a touch line,
            ' giving a throw-in to the other side.
            If defender = " " And attacker = " " Then    'the touchline option is open in all ways
                ' The whistle marks the throw-in as a dead ball. None of the three live-play
                ' branches that follow calls soundshortwhistle.
                soundshortwhistle()
                Select Case pass3
                    Case 1
                        ' Every one of the five lines ends with teamlose getting the ball, which
                        ' matches the possession flip below.
                        pbp.Text = assistor & " blasts a long cross pass to nobody in particular.  It's over the touch line. " & teamlose & " ball."
                    Case 2
                        pbp.Text = assistor & " sends a long curling pass away from everyone and over the touch line. " & teamlose & " ball."
                    Case 3
                        pbp.Text = assistor & " fires a long pass over everyone and across the touch line. " & teamlose & " ball."
                    Case 4
                        pbp.Text = assistor & " sends a LONG pass far over the touch line and out of play. " & teamlose & " ball."
                    Case 5
                        pbp.Text = assistor & " sends a bad pass well downfield, over the touch line and out of play. " & teamlose & " ball."
                End Select
                pbp.Refresh()
                ' The same three names as on a goal kick are cleared, before the possession flip,
                ' so the next pass starts with no carried-over passer.
                starter = ""
                assistor = ""
                assistor1 = ""
                ' This is the same possession flip as a goal kick, but the restart flag is throwin
                ' rather than goalkickaction.
                If vpossession = True Then : balltohom() : Else : balltovis()
                End If
                ' The shoot controls are hidden here as on every goal kick. The live-play branches
                ' below leave them untouched.
                shootv.Visible = False
                shooth.Visible = False
                ' throwin is set, but FACrollaction and goalkickaction are not written here, so
                ' each keeps whatever value it had before this call.
                throwin = True
                enablesubs()
                clockrun = True

            ElseIf defender = " " And attacker <> " " Then 'touchline option is open only in certain ways
                ' Only attacker is filled, so the run or pass succeeds and play continues with the
                ' same side. If zone started between 1 and 8, a visitor pass cannot land below 4
                ' and a home pass cannot land above 5. That is why the zone bands below stop where
                ' they do.
                If assistor = attacker Then
                    ' Zone z for visitors and 9 - z for home are the same distance from the
                    ' attacking side's own goal. Each pair below therefore shares one set of
                    ' lines. For example, visitor 7 and home 2 are both deep in shooting range.
                    ' Only visitor zones 4 to 8 and home zones 1 to 5 have lines, and any other
                    ' zone leaves pbp.Text unchanged.
                    If (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then
                        ' Visitor zone 4 and home zone 5 are the shortest landings: a visitor pass
                        ' from 1, or from 1.5 via 4.5 snapped to 4, and a home pass from 8, or
                        ' from 7.5 via 4.5 snapped to 5. These lines leave the runner near
                        ' midfield.
                        Select Case pass3
                            Case 1
                                pbp.Text = assistor & " flies up the field! Still coming! Unmarked near midfield..."
                            Case 2
                                pbp.Text = assistor & " dribbles through traffic, finds a BIG hole, and breaks out near midfield!..."
                            Case 3
                                pbp.Text = assistor & " picks up the pace in a BIG way, flying past defenders, alone near midfield..."
                            Case 4
                                pbp.Text = assistor & " moves the ball deep through the zone... STILL coming!... Near midfield, no defender in the area..."
                            Case 5
                                pbp.Text = assistor & ", racing through the defensive end, still coming! Near midfield!..."
                        End Select
                    ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then
                        ' Visitor 5 (from 2, or from 2.5 via 5.5) and home 4 (from 7, or from 6.5
                        ' via 3.5). These lines carry the runner across midfield.
                        Select Case pass3
                            Case 1
                                pbp.Text = assistor & " takes off unmarked, gaining big yards! All the way into the attacking end!..."
                            Case 2
                                pbp.Text = assistor & " races up through the defensive end... alone to midfield!... now across midfield!..."
                            Case 3
                                pbp.Text = assistor & " has field to spare! Still running! Near midfield... Across midfield! No defender!..."
                            Case 4
                                pbp.Text = assistor & " cuts to the outside, now races up! To midfield... now back to the middle in the " & teamlose & " end!..."
                            Case 5
                                pbp.Text = assistor & " fights through a defender and breaks free!  Still coming! Unmarked across midfield!..."
                        End Select
                    ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then
                        ' Visitor 6 (from 3 or 3.5) and home 3 (from 6 or 5.5). These lines bring
                        ' the runner to the edge of striking range.
                        Select Case pass3
                            Case 1
                                pbp.Text = assistor & " dribbles quickly through space... across midfield alone... still coming!... to the edge of striking range!..."
                            Case 2
                                pbp.Text = assistor & " makes a nice move, accelerates... crosses midfield... Still coming!... Into striking range!..."
                            Case 3
                                pbp.Text = assistor & " breaks free!... What a run!... Across the the center line!... With speed!... To the edge of striking range, with space..."
                            Case 4
                                pbp.Text = assistor & " burst quickly upfield... into the " & teamlose & " zone... still coming with speed!... Near striking range with no defender..."
                            Case 5
                                ' attacker equals assistor in this branch, so this line names the
                                ' same player under both variables.
                                pbp.Text = assistor & " fakes the pass and races up... to midfield... beyond!... " & attacker & " sheds the defense and breaks into striking range!..."
                        End Select
                    ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then
                        ' Visitor 7 (from 4 or 4.5) and home 2 (from 5 or 4.5). These lines put
                        ' the runner deep in shooting range.
                        Select Case pass3
                            Case 1
                                pbp.Text = assistor & " cuts across midfield... still coming!... DEEP into shooting range with no defenders nearby..."
                            Case 2
                                pbp.Text = assistor & " accelerates hard across the center line... Still coming! DEEP into range with shooting space..."
                            Case 3
                                pbp.Text = assistor & " crosses midfield and turns on the speed!  Into the open!  Straight downfield with room to line up a shot!..."
                            Case 4
                                pbp.Text = assistor & " crosses the center line, fakes the pass and bursts downfield... Wow! Into the middle, unmarked and in range!..."
                            Case 5
                                pbp.Text = assistor & ", past midfield, flying past defenders! Into shooting range alone!... Looking for a shot!..."
                        End Select
                    ElseIf (vpossession = True And zone = 8) Or (vpossession = False And zone = 1) Then
                        ' Visitor 8 (from 5, or from 5.5 via 8.5) and home 1 (from 4, or from 3.5
                        ' via 0.5). These lines take the runner to the box.
                        Select Case pass3
                            Case 1
                                pbp.Text = assistor & " makes a move!... Cutting through the defense!... Still not stopping!...  Into the box all alone!..."
                            Case 2
                                ' The runner's name appears twice in this line through assistor
                                ' alone.
                                pbp.Text = assistor & " makes a nice move!... Still coming with space!... Watch out! " & assistor & " will take it all the way to the box!..."
                            Case 3
                                pbp.Text = assistor & " fakes left, cuts right... still coming!... STILL coming!... Where's the defense?... To the edge of the box!..."
                            Case 4
                                pbp.Text = assistor & " holds, sees an opening... Takes it... speeding up the middle!... STILL coming! Straight to the box!..."
                            Case 5
                                pbp.Text = assistor & " splits the defense, fakes a pass... Still moving!... " & attacker & " wants the shot!... To the BOX!..."
                        End Select
                    End If
                Else
                    ' Passer and receiver differ. The zone bands mirror the solo-run bands above,
                    ' with the ball sent to attacker instead.
                    If (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then
                        Select Case pass3
                            Case 1
                                ' Same midfield band as the solo run: visitor 4 or home 5.
                                pbp.Text = assistor & " CRUSHES a pass up near midfield to " & attacker & ", who is clearly unmarked..."
                            Case 2
                                pbp.Text = assistor & " HAMMERS a long pass, chested down by " & attacker & ", who has room near midfield..."
                            Case 3
                                pbp.Text = assistor & " blasts a LONG pass all the way up to midfield and " & attacker & ", who has no defender on him..."
                            Case 4
                                pbp.Text = assistor & " sends a LONG pass deep to " & attacker & " near midfield, unchallenged..."
                            Case 5
                                pbp.Text = assistor & " puts a foot into one, DEEP downfield, where " & attacker & " chests it down near midfield with space..."
                        End Select
                    ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then
                        Select Case pass3
                            Case 1
                                ' Visitor 5 or home 4, across midfield, as in the matching
                                ' solo-run band.
                                pbp.Text = assistor & " BLASTS a pass all the way out of the zone, finding " & attacker & " unmarked..."
                            Case 2
                                pbp.Text = assistor & " sends a LONG pass all the way out to " & attacker & ", who chests it down across midfield... room to move..."
                            Case 3
                                pbp.Text = assistor & " holds, then rockets a pass DEEP, " & attacker & " chests it down across midfield, room to operate..."
                            Case 4
                                pbp.Text = assistor & " clears it deep, across midfield, where it's somehow taken by " & attacker & ", who is unchallenged..."
                            Case 5
                                pbp.Text = assistor & " drives it DEEP downfield to " & attacker & " in the " & teamlose & " zone, unmarked..."
                        End Select
                    ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then
                        Select Case pass3
                            Case 1
                                ' Visitor 6 or home 3. The receiver is placed at the edge of
                                ' striking range.
                                pbp.Text = assistor & " HAMMERS a ball out of the zone, deep into the attacking end where it's chested down by " & attacker & "!... Unmarked and in striking range!..."
                            Case 2
                                pbp.Text = assistor & " blasts a ball out of the zone, past midfield and then some... Oh! " & attacker & ", gets there first!... Space on the attack..."
                            Case 3
                                pbp.Text = assistor & " rockets a ball out of the zone, DEEP downfield to " & attacker & ", who has it with room to strike!..."
                            Case 4
                                pbp.Text = assistor & " pounds a deep ball, well downfield to " & attacker & ", who has it onside, unchallenged, and in a dangerous spot!..."
                            Case 5
                                pbp.Text = assistor & " clears it DEEP downfield, where " & attacker & " chests it down, onside!  Alone on the attack!..."
                        End Select
                    ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then
                        Select Case pass3
                            Case 1
                                ' Visitor 7 or home 2, deep in shooting range.
                                pbp.Text = assistor & " blasts a long pass up to " & attacker & ", onside and unmarked deep in striking range!..."
                            Case 2
                                pbp.Text = assistor & " crushes a ball DEEP to " & attacker & ", who has it alone in a prime scoring area!..."
                            Case 3
                                pbp.Text = assistor & " holds, sends a DEEP ball onside to " & attacker & ", who has it with room to pass or shoot!..."
                            Case 4
                                pbp.Text = assistor & " HAMMERS a DEEP ball to a wide open " & attacker & "--onsides--who can pass or shoot it!..."
                            Case 5
                                pbp.Text = assistor & " sees a play developing and sends a DEEP ball an onside for " & attacker & ", unmarked and well within shooting range!..."
                        End Select
                    ElseIf (vpossession = True And zone = 8) Or (vpossession = False And zone = 1) Then
                        Select Case pass3
                            Case 1
                                ' Visitor 8 or home 1. The receiver has the ball at or near the
                                ' box.
                                pbp.Text = assistor & " waits and blasts a PERFECT DEEP BALL onsides to " & attacker & ", who races into the box alone!..."
                            Case 2
                                pbp.Text = assistor & " sends a ball deep to " & attacker & ", who has it! Onsides! Breaking alone to the box!..."
                            Case 3
                                pbp.Text = assistor & " makes a nice move and sends it deep beautifully for " & attacker & "!... YES! Onsides at the edge of the box!..."
                            Case 4
                                pbp.Text = assistor & " holds, looks, and hammers one deep... " & attacker & " chests it down with space! Onsides! Looking on net!..."
                            Case 5
                                pbp.Text = assistor & " sends a DEEP ball for " & attacker & "! Got it! " & attacker & " is onsides, unmarked and looking for an angle!..."
                        End Select
                    End If
                End If
                ' A single Refresh here serves both the solo-run and the pass lines of this
                ' branch.
                pbp.Refresh()
                ' This branch is live play: FACrollaction is set and no ball-change call is made,
                ' so the side in possession keeps the ball.
                FACrollaction = True
                ' No possession call, no restart flag and no enablesubs call here. The only state
                ' changes are the two flags and assistor1.
                clockrun = True
                ' The receiver becomes the passer on the next pass through the assistor1 check at
                ' the top.
                assistor1 = attacker
            ElseIf defender <> " " And attacker = " " Then
                ' Only defender is filled, so the other side collects the ball. No whistle sounds
                ' and the shoot controls are left as they are, since play stays live.
                If (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then
                    Select Case pass3
                        Case 1
                            ' In these lines teamlose is the side that now wins the ball, the
                            ' reverse of its role in the out-of-play lines.
                            pbp.Text = assistor & " blasts one downfield... Collected by " & defender & " for " & teamlose & " in the attacking zone..."
                        Case 2
                            pbp.Text = assistor & " just HAMMERS one up near midfield... Taken by " & defender & " for " & teamlose & "..."
                        Case 3
                            pbp.Text = assistor & " blasts the ball deep up near midfield, chested down by " & defender & " for " & teamlose & "..."
                        Case 4
                            pbp.Text = assistor & " misses his man on the long pass... Not quite a clear... " & defender & " takes over at midfield..."
                        Case 5
                            pbp.Text = assistor & " runs into trouble and just boots a DEEP ball back to " & defender & " at midfield..."
                    End Select
                ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then
                    ' Visitor 5 or home 4. These are the only lines that read teamattack, naming
                    ' the end the passer is clearing out of.
                    Select Case pass3
                        Case 1
                            pbp.Text = assistor & " winds up and clears the ball out of the " & teamattack & " end, " & defender & " retrieves it for " & teamlose & "..."
                        Case 2
                            pbp.Text = assistor & " sends a DEEP ball out of the " & teamattack & " end, " & defender & " collecting it for " & teamlose & "..."
                        Case 3
                            pbp.Text = assistor & " BLASTS the ball over the midfield stripe, chested down by " & defender & " for " & teamlose & "..."
                        Case 4
                            pbp.Text = assistor & " clears the ball deep, over midfield... " & defender & " runs it down for " & teamlose & "..."
                        Case 5
                            pbp.Text = assistor & " runs into some tough defense and crushes a clearing attempt past midfield... " & defender & " picks it up for " & teamlose & "..."
                    End Select
                ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then
                    ' Visitor 6 or home 3. The ball goes into the end of teamlose, the side about
                    ' to collect it.
                    Select Case pass3
                        Case 1
                            pbp.Text = assistor & " blasts it deep into the attacking end... " & defender & " runs it down for " & teamlose & "..."
                        Case 2
                            pbp.Text = assistor & " clears it well, deep into the " & teamlose & " end... " & defender & " collects for the defense..."
                        Case 3
                            pbp.Text = assistor & " clears it deep into the " & teamlose & " end... " & defender & " takes it for the defense..."
                        Case 4
                            pbp.Text = assistor & " is in trouble, and boots it deep downfield... " & defender & " runs it down for " & teamlose & "..."
                        Case 5
                            pbp.Text = assistor & " gives up possession, blasting one deep downfield... " & defender & " chests it down..."
                    End Select
                ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then
                    ' Visitor 7 or home 2. The pass runs too deep and the defender gathers it in
                    ' that side's own defensive end.
                    Select Case pass3
                        Case 1
                            pbp.Text = assistor & " boots it way too far downfield... " & defender & " takes it for the defense..."
                        Case 2
                            pbp.Text = assistor & " hammers a pass too far downfield, where it's taken away by " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " holds, then crushes one downfield... picked off by " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " blasts a kick too far and loses possession to " & defender & "! They'll go the other way..."
                        Case 5
                            pbp.Text = assistor & " kicks it WAY too deep downfield... " & defender & " collects the ball in the defensive end..."
                    End Select
                ElseIf (vpossession = True And zone = 8) Or (vpossession = False And zone = 1) Then
                    ' Visitor 8 or home 1, the deepest zone. The defender collects the ball in or
                    ' at the edge of the box.
                    Select Case pass3
                        Case 1
                            pbp.Text = assistor & " dumps in deep... Taken by " & defender & " at the edge of the box..."
                        Case 2
                            pbp.Text = assistor & " holds then clears one into the box... " & defender & " takes it away..."
                        Case 3
                            pbp.Text = assistor & " makes a nice move, then BLASTS a long pass into the box! Intercepted by " & defender & "!..."
                        Case 4
                            pbp.Text = assistor & " sends a VERY long pass to the box... too much! " & defender & " takes it for the defense..."
                        Case 5
                            pbp.Text = assistor & " fires downfield, but it's too far! " & defender & " catches up to the rolling ball in the box!..."
                    End Select
                End If
                ' Possession flips as on a restart, but FACrollaction is set and no restart flag
                ' is, so play goes on with the new side in possession.
                If vpossession = True Then
                    ' This branch has no pbp.Refresh, so the new text appears with the form's next
                    ' normal repaint rather than at once.
                    balltohom()
                Else : balltovis()
                End If

                clockrun = True
                ' FACrollaction is set after the flip, so live play continues with the new side
                ' holding the ball.
                FACrollaction = True
                ' The defender who collected the ball becomes the passer for the side now in
                ' possession.
                assistor1 = defender
                ' starter is cleared but assistor is not. assistor still holds the old passer
                ' until the next call copies defender over it from assistor1.
                starter = ""
            Else
                ' Passer and attacker are the same player, so the lines describe a solo run past
                ' the defender rather than a pass.
                If assistor = attacker Then
                    ' Same zone bands as the attacker-only solo run, now with defender tracking
                    ' the runner in each line.
                    If (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then
                        Select Case pass3
                            Case 1
                                pbp.Text = assistor & " BURSTS up the field!... Gaining huge yardage!... " & defender & " chasing near midfield..."
                            Case 2
                                pbp.Text = assistor & " dribbles through " & defender & ", still advancing the ball!... racing out near midfield!..."
                            Case 3
                                pbp.Text = assistor & " picks up the pace, cutting through the zone... flying past " & defender & "!... Racing near midfield!..."
                            Case 4
                                pbp.Text = assistor & " moves the ball deep through the zone... still coming!... " & defender & " challenging near midfield..."
                            Case 5
                                pbp.Text = assistor & ", racing through the defensive end, makes a few defenders miss!... Near midfield, " & defender & " close nearby..."
                        End Select
                    ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then
                        Select Case pass3
                            Case 1
                                pbp.Text = assistor & " takes off against " & defender & ", gaining big yards!... All the way into the attacking end..."
                            Case 2
                                pbp.Text = assistor & " races up, reversing field... fighting past " & defender & ", to midfield!... now across midfield..."
                            Case 3
                                pbp.Text = assistor & " jostles with " & defender & " but keeps moving!... Now breaking free!...  Near midfield... Across midfield..."
                            Case 4
                                pbp.Text = assistor & " cuts to the outside against " & defender & "... rushing to midfield... back to the middle in the " & teamlose & " end!..."
                            Case 5
                                pbp.Text = assistor & " takes a big run... fights through " & defender & " and heads to midfield!... past the center stripe!..."
                        End Select
                    ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then
                        Select Case pass3
                            Case 1
                                pbp.Text = assistor & " runs hard up the middle... across midfield versus " & defender & "... still coming!... to the edge of striking range!..."
                            Case 2
                                ' assistor appears twice because the same runner is both the one
                                ' slowed and the one who breaks through.
                                pbp.Text = assistor & " pushes towards midfield... " & defender & " trying to slow the charge, but " & assistor & " flies downfield! All the way into striking range!..."
                            Case 3
                                pbp.Text = assistor & " heads towards midfield... then crosses the center line and turns on the jets!... Near striking range against " & defender & "!..."
                            Case 4
                                pbp.Text = assistor & " pushes forward quickly!... Into the " & teamlose & " zone... still coming!... puts a move on " & defender & "... near striking range!..."
                            Case 5
                                pbp.Text = assistor & " races upfield with speed!... crosses midfield... shoved by " & defender & ", but breaking into striking range!..."
                        End Select
                    ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then
                        Select Case pass3
                            Case 1
                                pbp.Text = assistor & " cuts through " & defender & "... makes another nice move!... racing DEEP into shooting range!..."
                            Case 2
                                pbp.Text = assistor & " accelerates hard, gaining big ground!... fighting off " & defender & ", racing deep into the attacking end!..."
                            Case 3
                                pbp.Text = assistor & " cuts hard against " & defender & " and runs straight downfield!  Flying through the defense!... Room to line up a shot..."
                            Case 4
                                pbp.Text = assistor & " fakes the pass and bursts downfield... running with purpose!... into the middle versus " & defender & ", well in range!..."
                            Case 5
                                pbp.Text = assistor & " holds then flies past two defenders!... picked up by " & defender & "... flying into shooting range!..."
                        End Select
                    ElseIf (vpossession = True And zone = 8) Or (vpossession = False And zone = 1) Then
                        Select Case pass3
                            Case 1
                                pbp.Text = assistor & " makes a gorgeous move!...  racing in!... taking it all the way?... " & defender & " chasing!...  Into the box!..."
                            Case 2
                                ' The runner is named twice through assistor.
                                pbp.Text = assistor & " makes a nice move!... " & assistor & "!... Racing with speed!.. All the way to the box against " & defender & "!..."
                            Case 3
                                pbp.Text = assistor & " fakes left, cuts right... still marked by " & defender & "!... Another move!... Still coming!... To the edge of the box!..."
                            Case 4
                                pbp.Text = assistor & " holds, working against " & defender & "... then a sudden burst of speed!... Racing for an angle!... Straight to the box!..."
                            Case 5
                                pbp.Text = assistor & " splits the defense, then fights off " & defender & "!... Still moving!... Racing towards the goal!...  All the way to the box!..."
                        End Select
                    End If
                Else
                    ' Pass to a different attacker with defender contesting. The flags below keep
                    ' possession with the passing side.
                    If (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then
                        Select Case pass3
                            Case 1
                                pbp.Text = assistor & " looks off " & defender & " and passes it all the way up near midfield to " & attacker & "!..."
                            Case 2
                                pbp.Text = assistor & " sends a deep ball out to " & attacker & ", met by " & defender & " near midfield..."
                            Case 3
                                pbp.Text = assistor & " sees " & defender & ", changes the angle and blasts a pass out to midfield and " & attacker & "..."
                            Case 4
                                ' Even where the text has defender misplaying the ball, the flags
                                ' below keep possession with the passing side.
                                pbp.Text = assistor & " winds up and clears a ball deep downfield... Oh! It's misplayed by " & defender & " and taken by " & attacker & " near midfield!..."
                            Case 5
                                pbp.Text = assistor & " looks and boots one LONG near midfield, finding " & attacker & ", who fights for position with " & defender & "!..."
                        End Select
                    ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then
                        Select Case pass3
                            Case 1
                                pbp.Text = assistor & " looks off " & defender & " and clears the zone, blasting it into the attacking end for " & attacker & "..."
                            Case 2
                                pbp.Text = assistor & " sends a LONG pass downfield... Chested down by " & attacker & " across midfield... challenged by " & defender & "..."
                            Case 3
                                pbp.Text = assistor & " holds, then rockets a ball across midfield, finding " & attacker & ", worked on by " & defender & "..."
                            Case 4
                                pbp.Text = assistor & " looks off " & defender & " and boots one LONG, all the way across midfield to " & attacker & "..."
                            Case 5
                                pbp.Text = assistor & " drives it downfield to " & attacker & ", all the way in the " & teamlose & " zone, who battles " & defender & "..."
                        End Select
                    ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then
                        ' Visitor 6 or home 3. The receiver is at the edge of range, with defender
                        ' in the line as the marker.
                        Select Case pass3
                            Case 1
                                pbp.Text = assistor & " BLASTS the ball well across midfield, deep to " & attacker & ", in striking range against " & defender & "..."
                            Case 2
                                pbp.Text = assistor & " CRUSHES a ball deep into the attacking end to " & attacker & ", working on " & defender & ", barely in range..."
                            Case 3
                                pbp.Text = assistor & " takes a challenge from " & defender & " and uncorks a DEEP ball, well into the attacking end for " & attacker & "..."
                            Case 4
                                pbp.Text = assistor & " passes nicely past " & defender & ", DEEP downfield to " & attacker & " at the edge of the danger zone..."
                            Case 5
                                pbp.Text = assistor & " hammers a long ball well past midfield!... " & defender & " misplays it, and " & attacker & " is on the attack..."
                        End Select
                    ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then
                        ' Visitor 7 or home 2, deep in range, with defender chasing or challenging
                        ' the receiver.
                        Select Case pass3
                            Case 1
                                pbp.Text = assistor & " takes a shot from " & defender & " and crushes a LONG pass to " & attacker & ", onsides, deep in striking range..."
                            Case 2
                                pbp.Text = assistor & " breaks past " & defender & " and kicks a DEEP ball out to " & attacker & ", who's onsides in a prime scoring area..."
                            Case 3
                                pbp.Text = assistor & " holds, freezing " & defender & ", then blasts a deep ball onside to " & attacker & ", who can pass or shoot!..."
                            Case 4
                                pbp.Text = assistor & " passes VERY deep, where " & attacker & " wins a challenge from " & defender & " deep in the attacking end!..."
                            Case 5
                                pbp.Text = assistor & " sends an onside ball DEEP downfield to " & attacker & ", well within shooting range as " & defender & " gives chase!..."
                        End Select
                    ElseIf (vpossession = True And zone = 8) Or (vpossession = False And zone = 1) Then
                        ' Visitor 8 or home 1. The receiver is at the box, with defender beaten or
                        ' trailing.
                        Select Case pass3
                            Case 1
                                pbp.Text = assistor & " shakes " & defender & " and hammers a PERFECT deep ball onsides to " & attacker & ", who races to the box!..."
                            Case 2
                                pbp.Text = assistor & " waits, then crushes a deep ball to the edge of the box, where " & attacker & " has it, and has the angle on " & defender & "!... " & attacker & " to the box!..."
                            Case 3
                                pbp.Text = assistor & " makes a nice move on " & defender & " and unloads a LONG pass downfield--beautifully received by " & attacker & "!... Onsides at the edge of the box..."
                            Case 4
                                pbp.Text = assistor & " holds, looks off " & defender & ", and blasts DEEP to " & attacker & ", who has it onsides! Racing in on net!..."
                            Case 5
                                pbp.Text = assistor & " sends one VERY long!  It's onsides deep to " & attacker & ", who has the shooting angle on " & defender & "!..."
                        End Select
                    End If
                End If
                ' As in the attacker-only live branch, a single Refresh shows whichever line was
                ' chosen above.
                pbp.Refresh()
                ' Same flags as the attacker-only live branch: FACrollaction and clockrun are set
                ' and no possession call is made, so the passing side keeps the ball.
                FACrollaction = True
                clockrun = True
                ' starter is cleared here, which the attacker-only live branch does not do, so the
                ' two otherwise matching branches differ in that one name.
                starter = ""
                ' The receiver carries over as the next passer, as in the attacker-only branch.
                assistor1 = attacker
            End If
        End If
    End Sub

End Class
