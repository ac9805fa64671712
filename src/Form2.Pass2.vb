' Resolves one forward pass in a simulated soccer match. It moves the ball two zones toward the
' attacking end of the side in possession, picks one of five wordings at random and writes the
' narrated outcome to pbp. Two things decide the outcome: whether the new zone is still in the 1
' to 8 range, and which of attacker and defender hold a name rather than a single space. Those two
' tests also decide whether possession flips through balltohom or balltovis, and which action
' flags are left set. All state is shared form state: vpossession, zone, assistor, assistor1,
' starter, comingofffreekick, and the flags clockrun, FACrollaction, goalkickaction and throwin.
' assistor1 is the hand-off between calls: in-play outcomes store the player who ends with the
' ball there, and dead-ball outcomes clear it.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs a whole pass in one call and has no parameters or return value. It reads vpossession,
    ''' zone, attacker, defender, assistor and assistor1 as they stand, writes the outcome to pbp,
    ''' and leaves flags and assistor1 set for the next step. The order is fixed: names are settled
    ''' first, then the passer, then the zone move, and only then is the outcome chosen from the new
    ''' zone and the two names.
    ''' </summary>
    Public Sub PASS2action()

        ' When the play follows a free kick, nameattackerdefender is not called, so the names
        ' already in attacker and defender are used as they are. Otherwise it is called before
        ' either of them is read.
        If comingofffreekick = True Then
        Else
            nameattackerdefender()
        End If

        ' The flag is cleared on every path, so only the first pass after a free kick skips
        ' nameattackerdefender.
        comingofffreekick = False

        ' attack and poss hold element 0 of vraw or hraw. They are only joined into message text
        ' and never steer a branch.
        Dim attack As String
        Dim poss As String
        Dim kind As Integer


        ' attack takes the label of the side making the pass, and poss the label of the other
        ' side. In the messages poss names the side that is given the ball: with vpossession True,
        ' a goal kick is announced for hraw(0).
        If vpossession = True Then
            attack = vraw(0)
            poss = hraw(0)
        Else
            attack = hraw(0)
            poss = vraw(0)
        End If

        ' kind selects one of five wordings, and every outcome below has exactly five branches,
        ' for kind 1 to 5. System.Random.Next excludes its upper bound, so 6 is never drawn and no
        ' branch is left without text.
        kind = Dice.Next(1, 6)

        ' assistor1 holds the player who ended the previous in-play outcome with the ball, and
        ' that player becomes this pass's passer. When assistor1 is empty, assistor keeps whatever
        ' it held on entry.
        If assistor1 <> "" Then
            assistor = assistor1
        End If

        ' With vpossession True the side attacks toward higher zone numbers, so the pass adds 2.
        ' In-play zones run from 1 to 8, as tested further down.
        If vpossession = True Then
            zone = zone + 2
            ' Only half-zone results are pulled back by 0.5, toward the passer's own end, so a
            ' pass that starts on a half zone gains just 1.5. For example 3.5 + 2 = 5.5 becomes 5,
            ' while a whole-zone start gains the full 2, so 6 becomes 8.
            If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 7.5 Or zone = 8.5 Then
                zone = zone - 0.5
            End If
        Else
            ' The other side attacks toward zone 1, so its pass subtracts 2.
            zone = zone - 2
            ' Half-zone results are raised by 0.5, again back toward the passer's own end. For
            ' example 4.5 − 2 = 2.5 becomes 3, and 2.5 − 2 = 0.5 becomes 1, which keeps that pass
            ' in play.
            If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 1.5 Or zone = 0.5 Then
                zone = zone + 0.5
            End If
        End If

        ' The zone graphic is updated before the range test, so it also runs for a pass that ends
        ' out of play.
        changezonegraphic()

        ' Past zone 8 or below zone 1 the ball has crossed an end line. With vpossession True a
        ' pass from 7 reaches 9, and otherwise a pass from 2 reaches 0. All four sub-branches then
        ' end in a goal kick for the side that did not pass.
        If zone > 8 Or zone < 1 Then
            ' Both shoot controls are hidden for every goal-kick outcome; some sub-branches below
            ' hide them again.
            shooth.Visible = False
            shootv.Visible = False

            ' A single space, not an empty string, marks an unnamed attacker or defender. The four
            ' tests cover every combination, so exactly one sub-branch runs. Here neither is
            ' named, so the pass runs out with no one reaching it.
            If defender = " " And attacker = " " Then
                soundshortwhistle()
                ' The wording changes with kind, but the state set afterwards never does. This
                ' five-message list is repeated word for word in the defender-only sub-branch.
                If kind = 1 Then
                    pbp.Text = assistor & " sends a strong pass to nobody in particular.  It's over the goal line. " & poss & " ball."
                ElseIf kind = 2 Then
                    pbp.Text = assistor & " sends a curling pass well wide of the mark... It rolls over the goal line. " & poss & " ball."
                ElseIf kind = 3 Then
                    pbp.Text = assistor & " fires a bad pass... nobody will get to it. It's over the goal line for a  " & poss & " goal kick."
                ElseIf kind = 4 Then
                    pbp.Text = assistor & " passes harder than expected... It's over everyone, and a goal kick for  " & poss & "."
                ElseIf kind = 5 Then
                    pbp.Text = assistor & " sends a bad pass that rolls through the attacking zone and out of play. " & poss & " gets the goal kick."
                End If
                ' Refresh repaints pbp at once, so the new text shows before the possession and
                ' flag changes that follow.
                pbp.Refresh()

                ' The call depends on who passed: balltohom when vpossession is True and balltovis
                ' otherwise. This matches the messages, which award the ball to poss, the side
                ' that did not pass.
                If vpossession = True Then
                    balltohom()
                Else
                    balltovis()
                End If

                ' Goal-kick state: the clock keeps running, FACrollaction is cleared,
                ' goalkickaction is raised and substitutions are re-enabled at this stoppage.
                clockrun = True
                FACrollaction = False
                goalkickaction = True
                enablesubs()
                ' All three name holders are emptied, so the next call does not pick up this
                ' passer through assistor1.
                assistor = ""
                assistor1 = ""
                starter = ""

            ElseIf defender = " " And attacker <> " " Then
                ' assistor equal to attacker means the passer carried the ball himself instead of
                ' passing it on. The wording becomes a run that is lost, but the result is the
                ' same goal kick.
                If assistor = attacker Then
                    shooth.Visible = False
                    shootv.Visible = False
                    soundshortwhistle()
                    If kind = 1 Then
                        pbp.Text = assistor & " bursts to the box, but loses the ball!  It's over the goal line for a " & poss & " goal kick..."
                    ElseIf kind = 2 Then
                        pbp.Text = assistor & " makes a nice move, cutting to the box, but the ball comes free! Out of bounds for a goal kick! Chance wasted!"
                    ElseIf kind = 3 Then
                        pbp.Text = assistor & " makes a nice move, then another! Oh! the ball is tackled free, off " & assistor & " for the goal kick..."
                    ElseIf kind = 4 Then
                        pbp.Text = assistor & " tries to do too much!  The ball rolls free and across the end line for a " & poss & " goal kick..."
                    ElseIf kind = 5 Then
                        pbp.Text = assistor & " races in, but it's too much! Over the goal line for a " & poss & " goal kick..."
                    End If
                Else
                    ' A different attacker means a real pass that ran past its target and over the
                    ' end line.
                    shooth.Visible = False
                    shootv.Visible = False
                    soundshortwhistle()
                    If kind = 1 Then
                        pbp.Text = assistor & " passes for " & attacker & ", but it's too far!  Goal kick for " & poss & "..."
                    ElseIf kind = 2 Then
                        pbp.Text = assistor & " sharply passes for " & attacker & ", who CAN'T run it down! Over the line for a goal kick..."
                    ElseIf kind = 3 Then
                        pbp.Text = assistor & " fires for " & attacker & ", who lets it go--the flag would've gone up.  It's out for a goal kick..."
                    ElseIf kind = 4 Then
                        pbp.Text = assistor & " passes to " & attacker & "--NO! It's behind the attacker, and out of bounds for the goal kick..."
                    ElseIf kind = 5 Then
                        pbp.Text = assistor & " decides to pass it for " & attacker & ", but the ball is long, and rolls out of play for the goal kick..."
                    End If
                End If
                ' One refresh serves both the run wording and the pass wording above.
                pbp.Refresh()

                If vpossession = True Then
                    balltohom()
                Else
                    balltovis()
                End If

                clockrun = True
                FACrollaction = False
                goalkickaction = True
                enablesubs()
                assistor = ""
                assistor1 = ""
                starter = ""
                ' Of the four goal-kick sub-branches, only this one and the last move focus to
                ' NEXTBUTTON.
                NEXTBUTTON.Focus()

            ElseIf defender <> " " And attacker = " " Then
                ' Only a defender is named. The messages are the same as when no one is named, so
                ' the defender's name never appears, and the state changes are the same goal kick.
                shooth.Visible = False
                shootv.Visible = False
                soundshortwhistle()
                If kind = 1 Then
                    pbp.Text = assistor & " sends a strong pass to nobody in particular.  It's over the goal line. " & poss & " ball."
                ElseIf kind = 2 Then
                    pbp.Text = assistor & " sends a curling pass well wide of the mark... It rolls over the goal line. " & poss & " ball."
                ElseIf kind = 3 Then
                    pbp.Text = assistor & " fires a bad pass... nobody will get to it. It's over the goal line for a  " & poss & " goal kick."
                ElseIf kind = 4 Then
                    pbp.Text = assistor & " passes harder than expected... It's over everyone, and a goal kick for  " & poss & "."
                ElseIf kind = 5 Then
                    pbp.Text = assistor & " sends a bad pass that rolls through the attacking zone and out of play. " & poss & " gets the goal kick."
                End If
                pbp.Refresh()

                If vpossession = True Then
                    balltohom()
                Else
                    balltovis()
                End If

                clockrun = True
                FACrollaction = False
                goalkickaction = True
                enablesubs()
                assistor1 = ""
                starter = ""
                assistor = ""

            Else
                ' Both are named, so the wording brings in the defender as the cause of the lost
                ' ball or the failed pass.
                shooth.Visible = False
                shootv.Visible = False

                ' As above, a passer equal to the attacker is a run rather than a pass.
                If assistor = attacker Then
                    soundshortwhistle()
                    If kind = 1 Then
                        pbp.Text = assistor & " bursts to the box, gets tangled with " & defender & " and loses the ball!  It's over the line for a goal kick..."
                    ElseIf kind = 2 Then
                        pbp.Text = assistor & " makes a nice move, fights with " & defender & ", and the ball comes free! Out of bounds for a goal kick! Chance wasted!"
                    ElseIf kind = 3 Then
                        pbp.Text = assistor & " makes a nice move, gets around " & defender & ", but the ball is tackled free, off " & assistor & " and out for the goal kick!"
                    ElseIf kind = 4 Then
                        pbp.Text = assistor & " races in, challenged by " & defender & ", and the ball rolls free and across the end line for a " & poss & " goal kick!..."
                    ElseIf kind = 5 Then
                        pbp.Text = assistor & " races in, and is brought down in the box by " & defender & "! NO CALL! It's over the line for a goal kick! Oh my!"
                    End If
                Else
                    soundshortwhistle()
                    If kind = 1 Then
                        pbp.Text = assistor & ", pushed by " & defender & ", passes long for " & attacker & ", but it's too far! Out for the goal kick!..."
                    ElseIf kind = 2 Then
                        pbp.Text = assistor & " passes downfield for " & attacker & ", who's tangled with " & defender & " and can't get there! It'll be a goal kick..."
                    ElseIf kind = 3 Then
                        pbp.Text = assistor & " fires hard past " & defender & " for " & attacker & ", who lets it go--the flag would've gone up.  It's out for a goal kick..."
                    ElseIf kind = 4 Then
                        pbp.Text = assistor & " passes downfield to " & attacker & ", guarded by " & defender & ", but the pass is long and out of bounds for the goal kick..."
                    ElseIf kind = 5 Then
                        pbp.Text = assistor & " passes long upfield for " & attacker & ", but it's too long, and " & defender & " watches it roll out of play for the goal kick..."
                    End If
                End If
                pbp.Refresh()

                ' Possession flips exactly as in the other goal-kick sub-branches.
                If vpossession = True Then
                    balltohom()
                Else
                    balltovis()
                End If

                clockrun = True
                FACrollaction = False
                goalkickaction = True
                enablesubs()
                ' The same goal-kick state follows, together with the focus move also made by the
                ' attacker-only sub-branch.
                NEXTBUTTON.Focus()
                assistor1 = ""
                starter = ""
                assistor = ""
            End If

        Else

            ' The ball is still within zones 1 to 8 but no one is named. The pass crosses a touch
            ' line instead of an end line, so the other side gets a throw-in rather than a goal
            ' kick.
            If defender = " " And attacker = " " Then
                soundshortwhistle()
                If kind = 1 Then
                    pbp.Text = assistor & " sends a long cross pass to nobody in particular.  It's over the touch line. " & poss & " ball."
                ElseIf kind = 2 Then
                    pbp.Text = assistor & " sends a long curling pass away from everyone and over the touch line. " & poss & " ball."
                ElseIf kind = 3 Then
                    pbp.Text = assistor & " fires a long pass over everyone and across the touch line. " & poss & " ball."
                ElseIf kind = 4 Then
                    pbp.Text = assistor & " sends a bad pass far over the touch line and out of play. " & poss & " ball."
                ElseIf kind = 5 Then
                    pbp.Text = assistor & " sends a bad pass downfield over the touch line and out of play. " & poss & " ball."
                End If
                pbp.Refresh()
                ' The names are cleared before possession flips, as on the goal-kick paths, so no
                ' passer carries into the restart.
                starter = ""
                assistor = ""
                assistor1 = ""

                ' The same flip as for a goal kick: the side that did not pass gets the ball.
                If vpossession = True Then
                    balltohom()
                Else
                    balltovis()
                End If

                ' throwin is raised for the restart. Unlike the goal-kick paths, FACrollaction and
                ' goalkickaction are left as they were.
                shootv.Visible = False
                shooth.Visible = False
                throwin = True
                enablesubs()
                clockrun = True

            ElseIf defender = " " And attacker <> " " Then
                ' Only an attacker is named, so the ball reaches its target and the passing side
                ' keeps it. No balltohom or balltovis call is made in this branch.
                If assistor = attacker Then
                    ' And binds tighter than Or, so each test reads (vpossession True And zone z)
                    ' Or (vpossession False And zone 9 − z). Both sides therefore share one
                    ' message set for the same distance from their own goal. Zone 3 here is
                    ' reached from 1 by a vpossession True pass, and zone 6 is reached from 8 by
                    ' the other side.
                    If vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " bursts upfield, completely unmarked..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " makes a move and is in a full sprint with plenty of space..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " has a BIG opening, and rushes upfield all alone..."
                        ElseIf kind = 4 Then
                            ' attack names the passing side, so at this zone the run is placed in
                            ' that side's own end.
                            pbp.Text = assistor & " races it up, gaining ground all alone in the " & attack & " end..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " shows a burst of speed, there's no defender..."
                        End If
                    ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " flies up the field! Unmarked near midfield..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " dribbles through traffic and breaks out near midfield!..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " picks up the pace, flying past defenders, racing alone near midfield..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " moves the ball deep through the zone, near midfield, no defender in the area..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & ", racing through the defensive end, has it near midfield..."
                        End If
                    ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " takes off unmarked, gaining big yards! Into the attacking end..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " races up alone, to midfield... now across midfield..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " has field to spare!  Near midfield... Across midfield, no defender..."
                        ElseIf kind = 4 Then
                            ' poss names the other side, so once the run is past midfield it is
                            ' placed in the opponent's end.
                            pbp.Text = assistor & " cuts to the outside at midfield... back to the middle in the " & poss & " end..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " fights through a defender and races unmarked across midfield..."
                        End If
                    ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " is across midfield alone... still coming!... to the edge of striking range..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " crosses midfield... Still alone!... Into striking range!..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " crosses the center line and turns on the jets!... To the edge of striking range, with space..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " enters the " & poss & " zone... still coming!... Near striking range with no defender..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " crosses midfield... sheds the defense and breaks into striking range!..."
                        End If
                    ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " cuts through space, deep into shooting range with no defenders nearby..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " accelerates hard, racing deep into the end with shooting space..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " cuts into the open and runs hard straight downfield!... Room to line up a shot..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " fakes the pass and bursts downfield... into the middle, unmarked and in range--watch out!..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " holds then flies past two defenders! Into shooting range alone, looking for a shot..."
                        End If
                    ElseIf vpossession = True And zone = 8 Or vpossession = False And zone = 1 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " makes a magical move!  Cutting through the defense!  Into the box all alone!..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " makes a nice move!... The defense seems confused, " & assistor & " all the way to the box!..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " fakes left, cuts right... still moving alone!... To the edge of the box!..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " holds, sees an opening... speeding up the middle!... Oh! Straight to the box!..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " splits the defense, racing in alone!... Still moving!... To the box! Could it be?!?..."
                        End If
                    End If

                Else

                    ' A different attacker received a real pass. The same six mirrored zone pairs
                    ' choose where the receiver is described.
                    If vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " passes it nicely up to " & attacker & ", who is unmarked in the defensive end..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " passes upfield to " & attacker & ", who has room to move..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " fires a nice pass over to " & attacker & ", who has room to plan a breakout..."
                        ElseIf kind = 4 Then
                            ' attack is the passing side, so zone 3 / 6 is called that side's own
                            ' end.
                            pbp.Text = assistor & " passes a good ball to " & attacker & ", unchallenged in the " & attack & " end..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " passes it smoothly upfield to " & attacker & ", who has room to move..."
                        End If
                    ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " passes it up near midfield to " & attacker & ", who is clearly unmarked..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " moves it nicely to " & attacker & ", who has room near midfield..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " passes it strongly to midfield and " & attacker & ", who has no defender on him..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " sends it flying up to " & attacker & " near midfield, unchallenged..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " looks long near midfield and finds " & attacker & " with room to move..."
                        End If
                    ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " clears the zone, passing nicely into the attacking end for " & attacker & ", who is unmarked..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " sends a great pass to " & attacker & " across midfield... room to move..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " holds, then rockets a pass across midfield to " & attacker & ", who has room to operate..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " passes long, across midfield to " & attacker & ", who is unchallenged..."
                        ElseIf kind = 5 Then
                            ' poss is the other side, so a receiver past midfield is placed in the
                            ' opponent's zone.
                            pbp.Text = assistor & " drives it downfield to " & attacker & " in the " & poss & " zone, unmarked..."
                        End If
                    ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " passes it deep into the attacking end to " & attacker & ", unmarked and in striking range..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " bends a nice long pass over midfield to " & attacker & ", who has space on the attack..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " sends one deep to " & attacker & ", who has room to strike..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " passes nicely, well downfield to " & attacker & ", unchallenged in a dangerous spot..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " fires a long pass deep to " & attacker & " alone on the attack..."
                        End If
                    ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " rips a pass up to " & attacker & ", who is unmarked deep in striking range..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " passes deep to " & attacker & ", alone in a prime scoring area..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " holds, then passes long, but onside to " & attacker & ", who has room to pass or shoot..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " passes deep to a wide open " & attacker & ", who can pass or shoot it..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " sends an onside ball deep to " & attacker & ", unmarked and well within shooting range..."
                        End If
                    ElseIf vpossession = True And zone = 8 Or vpossession = False And zone = 1 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " fires a PERFECT long pass onsides to " & attacker & ", who races into the box alone!..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " sends a PERFECT ball deep to " & attacker & ", onsides and alone to the box!..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " makes a nice move and passes downfield beautifully to " & attacker & "... Onsides at the edge of the box..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " holds, looks, and passes deep to a wide open " & attacker & "! Racing in alone!..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " sends one long!  It's onsides to " & attacker & ", unmarked and looking for an angle!..."
                        End If
                    End If
                End If

                ' The pairs cover zones 3 to 8 when vpossession is True and 1 to 6 otherwise. If
                ' none matches, for example zone 2 after a pass from 0.5, no new text is written
                ' and this refresh shows pbp's earlier text.
                pbp.Refresh()
                ' In-play outcomes raise FACrollaction, and none of them sets goalkickaction or
                ' throwin.
                FACrollaction = True

                clockrun = True
                ' The receiver becomes the next passer, because the next call copies assistor1
                ' into assistor. This is the only outcome in the method that leaves starter
                ' uncleared.
                assistor1 = attacker

            ElseIf defender <> " " And attacker = " " Then
                ' Only a defender is named, so the pass is intercepted. The same mirrored zone
                ' pairs are used, and the messages place where the defender collects the ball.
                If vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                    If kind = 1 Then
                        pbp.Text = assistor & " makes a bad pass that won't clear the defensive end! " & defender & " has it at the edge of striking range..."
                    ElseIf kind = 2 Then
                        pbp.Text = assistor & " turns the ball over downfield to " & defender & "! The counterattack begins at the edge of striking range..."
                    ElseIf kind = 3 Then
                        pbp.Text = assistor & " chunks a poor pass downfield, and " & defender & " collects it at the edge of striking range..."
                    ElseIf kind = 4 Then
                        pbp.Text = "Oh! " & assistor & " passed it downfield right to the defending " & defender & ", who might be in range..."
                    ElseIf kind = 5 Then
                        ' attack is the passing side, so this turnover still happens in the
                        ' passer's own end.
                        pbp.Text = assistor & " tries to clear, but turns it over still in the " & attack & " end! " & defender & " has it, and may be in range..."
                    End If
                ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                    If kind = 1 Then
                        ' poss is the side that did not pass, which now holds the ball through the
                        ' defender.
                        pbp.Text = assistor & " sends one downfield... Collected by " & defender & " for " & poss & " in the attacking zone..."
                    ElseIf kind = 2 Then
                        pbp.Text = assistor & " just kicks one up near midfield... Taken by " & defender & " for " & poss & "..."
                    ElseIf kind = 3 Then
                        pbp.Text = assistor & " blasts the ball up near midfield, chested down by " & defender & " for " & poss & "..."
                    ElseIf kind = 4 Then
                        pbp.Text = assistor & " misses his man on the long pass... " & defender & " takes over at midfield..."
                    ElseIf kind = 5 Then
                        pbp.Text = assistor & " runs into trouble and boots it back to " & defender & " at midfield..."
                    End If
                ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                    If kind = 1 Then
                        pbp.Text = assistor & " clears the ball out of the " & attack & " end, " & defender & " retrieves it for " & poss & "..."
                    ElseIf kind = 2 Then
                        pbp.Text = assistor & " sends the ball out of the " & attack & " end, " & defender & " collecting it for " & poss & "..."
                    ElseIf kind = 3 Then
                        pbp.Text = assistor & " blasts the ball over the midfield stripe, chested down by " & defender & " for " & poss & "..."
                    ElseIf kind = 4 Then
                        pbp.Text = assistor & " clears the ball over midfield... " & defender & " runs it down for " & poss & "..."
                    ElseIf kind = 5 Then
                        pbp.Text = assistor & " runs into some tough defense and clears past midfield... " & defender & " picks it up for " & poss & "..."
                    End If
                ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                    If kind = 1 Then
                        pbp.Text = assistor & " blasts it deep into the attacking end... " & defender & " runs it down for " & poss & "..."
                    ElseIf kind = 2 Then
                        pbp.Text = assistor & " clears it deep into the " & poss & " end... " & defender & " collects for the defense..."
                    ElseIf kind = 3 Then
                        pbp.Text = assistor & " kicks it deep into the " & poss & " end... " & defender & " takes it for the defense..."
                    ElseIf kind = 4 Then
                        pbp.Text = assistor & " is in trouble, and boots it deep downfield... " & defender & " runs it down for " & poss & "..."
                    ElseIf kind = 5 Then
                        pbp.Text = assistor & " gives up possession, kicking it deep downfield... " & defender & " chests it down..."
                    End If
                ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                    If kind = 1 Then
                        pbp.Text = assistor & " boots it too far downfield... " & defender & " takes it for the defense..."
                    ElseIf kind = 2 Then
                        pbp.Text = assistor & " passes too far downfield, where it's taken away by " & defender & "..."
                    ElseIf kind = 3 Then
                        pbp.Text = assistor & " holds, then sends it well downfield... picked off by " & defender & "..."
                    ElseIf kind = 4 Then
                        pbp.Text = assistor & " passes too far and loses possession to " & defender & "! They'll go the other way..."
                    ElseIf kind = 5 Then
                        pbp.Text = assistor & " kicks it too deep downfield... " & defender & " collects the ball in the defensive end..."
                    End If
                ElseIf vpossession = True And zone = 8 Or vpossession = False And zone = 1 Then
                    If kind = 1 Then
                        pbp.Text = assistor & " fires in deep... INTERCEPTED by " & defender & " at the edge of the box!..."
                    ElseIf kind = 2 Then
                        pbp.Text = assistor & " holds then passes into the box! " & defender & " takes it away!..."
                    ElseIf kind = 3 Then
                        pbp.Text = assistor & " makes a nice move, firing a long pass into the box! Intercepted by " & defender & "!..."
                    ElseIf kind = 4 Then
                        pbp.Text = assistor & " sends a long pass to the box... too much! " & defender & " takes it for the defense..."
                    ElseIf kind = 5 Then
                        pbp.Text = assistor & " fires downfield, but it's ONE pass too many! " & defender & " comes away with it in the box!..."
                    End If
                End If

                ' Possession flips to the intercepting side, in the same way as for a ball that
                ' goes out of play.
                If vpossession = True Then
                    balltohom()
                Else
                    balltovis()
                End If

                ' Unlike the dead-ball paths, FACrollaction is raised and enablesubs is not
                ' called. The intercepting defender is stored in assistor1, so the next call
                ' starts with him as the passer.
                clockrun = True
                FACrollaction = True
                assistor1 = defender
                starter = ""

            Else
                ' Both are named and the ball stays in play. The run or pass succeeds despite the
                ' defender, and possession stays with the passing side.
                If assistor = attacker Then
                    ' These are the same mirrored zone pairs as in the unmarked branch; only the
                    ' wording adds the defender.
                    If vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " bursts upfield, " & defender & " trying to slow the rush..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " makes a move on " & defender & " and is on a full sprint upfield..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " avoids a tackle from " & defender & ", and rushes quickly upfield..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " races it up, speeding past " & defender & " in the " & attack & " end..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " shows a burst of speed upfield, " & defender & " giving chase..."
                        End If
                    ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " flies up the field! " & defender & " chasing near midfield..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " dribbles through " & defender & ", racing out near midfield!..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " picks up the pace, flying past " & defender & ", racing near midfield..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " moves the ball deep through the zone, " & defender & " challenging near midfield..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & ", racing through the defensive end, has it near midfield, " & defender & " close nearby..."
                        End If
                    ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " takes off against " & defender & ", gaining big yards! Into the attacking end..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " races up, fighting past " & defender & ", to midfield... now across midfield..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " jostles with " & defender & " but keeps moving!...  Near midfield... Across midfield..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " cuts to the outside against " & defender & " at midfield... back to the middle in the " & poss & " end..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " fights through " & defender & " and races across midfield..."
                        End If
                    ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " is across midfield against " & defender & "... still coming!... to the edge of striking range..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " crosses midfield... " & defender & " trying to slow the charge... Into striking range!..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " crosses the center line and turns on the jets!... To the edge of striking range against " & defender & "..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " enters the " & poss & " zone... still coming!... puts a move on " & defender & "... near striking range!..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " crosses midfield... sheds " & defender & " and breaks into striking range!..."
                        End If
                    ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " cuts through " & defender & ", deep into shooting range..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " accelerates hard, fighting off " & defender & ", racing deep into the attacking end..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " cuts hard against " & defender & " and runs straight downfield!... Room to line up a shot..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " fakes the pass and bursts downfield... into the middle versus " & defender & " and in range--watch out!..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " holds then flies past " & defender & " Into shooting range, looking for that shot..."
                        End If
                    ElseIf vpossession = True And zone = 8 Or vpossession = False And zone = 1 Then
                        ' At 8 / 1 the runner reaches the box, and any further pass from here goes
                        ' past the end line.
                        If kind = 1 Then
                            pbp.Text = assistor & " makes a gorgeous move!...  racing past " & defender & "!...  Into the box!..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " makes a nice move!... " & assistor & " all the way to the box against " & defender & "!..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " fakes left, cuts right... still marked by " & defender & "!... To the edge of the box!..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " holds, sees an opening against " & defender & "... speeds up the middle!... Straight to the box!..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " splits the defense, then fights off " & defender & "!... Still moving!... To the box!..."
                        End If
                    End If
                Else
                    ' A different attacker receives the pass under pressure from the defender,
                    ' described zone by zone as above.
                    If vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " avoids a trap from " & defender & " ands passes nicely up to " & attacker & "..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " passes upfield to " & attacker & ", met quickly by " & defender & "..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " fires a nice pass over " & defender & " to " & attacker & "..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " passes a good ball past a charging " & defender & " to " & attacker & "..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " passes it smoothly upfield to " & attacker & ", marked by " & defender & "..."
                        End If
                    ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " spots the lurking " & defender & " and passes it up near midfield to " & attacker & "..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " moves it nicely to " & attacker & ", met by " & defender & " near midfield..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " fools " & defender & " and passes it strongly to midfield and " & attacker & "..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " sends it flying upfield, misplayed by " & defender & " and taken by " & attacker & " near midfield..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " looks long near midfield and finds " & attacker & ", fighting for position with " & defender & "..."
                        End If
                    ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " feels some pressure from " & defender & " and clears the zone, passing nicely into the attacking end for " & attacker & "..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " sends a great pass to " & attacker & " across midfield... challenged by " & defender & "..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " holds, then rockets a pass across midfield to " & attacker & ", worked on by " & defender & "..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " sees " & defender & " causing problems and passes long, across midfield to " & attacker & "..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " drives it downfield to " & attacker & " in the " & poss & " zone, who wins the ball from " & defender & "..."
                        End If
                    ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " passes it across midfield, deep to " & attacker & ", in striking range against " & defender & "..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " fires a nice long pass into the attacking end to " & attacker & ", working on " & defender & ", barely in range..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " fakes out " & defender & " and sends one deep into the attacking end for " & attacker & "..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " passes nicely past " & defender & ", deep downfield to " & attacker & " at the edge of the danger zone..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " fires a long ball well past midfield... " & defender & " misplays it, and " & attacker & " is on the attack..."
                        End If
                    ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                        If kind = 1 Then
                            pbp.Text = assistor & " passes to " & attacker & ", who takes an elbow from " & defender & " deep in striking range..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " fakes out " & defender & " and passes deep to " & attacker & " in a prime scoring area..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " holds, freezing " & defender & ", then passes long, but onside to " & attacker & ", who can pass or shoot..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " passes deep, where " & attacker & " wins a challenge from " & defender & " deep in the attacking end!..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " sends an onside ball deep to " & attacker & ", well within shooting range as " & defender & " gives chase!..."
                        End If
                    ElseIf vpossession = True And zone = 8 Or vpossession = False And zone = 1 Then
                        ' This is the deepest in-play zone pair, and the same hand-off to the
                        ' receiver follows below.
                        If kind = 1 Then
                            pbp.Text = assistor & " shakes " & defender & " and fires a PERFECT long pass onsides to " & attacker & ", who races to the box!..."
                        ElseIf kind = 2 Then
                            pbp.Text = assistor & " sends one long downfield where " & attacker & " has the angle on " & defender & "!... " & attacker & " to the box!..."
                        ElseIf kind = 3 Then
                            pbp.Text = assistor & " makes a nice pass just beyond " & defender & ", downfield beautifully to " & attacker & "... Onsides at the edge of the box..."
                        ElseIf kind = 4 Then
                            pbp.Text = assistor & " holds, looks off " & defender & ", and passes deep to " & attacker & "! Racing in on net!..."
                        ElseIf kind = 5 Then
                            pbp.Text = assistor & " sends one long!  It's onsides deep to " & attacker & ", who has the shooting angle on " & defender & "!..."
                        End If
                    End If
                End If

                ' pbp is refreshed and FACrollaction raised exactly as for an unmarked receiver,
                ' and possession is not transferred.
                pbp.Refresh()
                FACrollaction = True

                clockrun = True

                ' starter is cleared here, unlike in the unmarked branch. As there, the attacker
                ' is stored in assistor1 and becomes the passer on the next call.
                starter = ""
                assistor1 = attacker
            End If
        End If
    End Sub

End Class
