' Plays out one pass or dribble of the simulated football match and narrates it in the pbp
' control, reading and writing form-level fields shared with the rest of Form2. A die roll from 1
' to 5 picks one of five phrasings. Whether attacker and defender hold a single space picks one of
' four outcomes: the ball goes out over the touch line, an unmarked advance, an interception, or a
' contested advance. Advances move zone one step toward the opponent's goal and redraw the zone
' graphic, while out-of-play and interception hand the ball to the other side. assistor1 carries
' the receiver or interceptor into the next call, where that player becomes the passer.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per pass step. Names are fixed first, then the passer and the roll, then exactly
    ''' one of four outcome branches runs. Each branch writes the commentary and leaves clockrun
    ''' True, so the clock keeps running after every outcome, including the stoppage for a ball out
    ''' of play.
    ''' </summary>
    Public Sub PASS1action()
        ' When comingofffreekick is True, nameattackerdefender is skipped, so attacker and
        ' defender keep whatever values they already hold when this method is entered.
        If comingofffreekick = True Then
        Else
            nameattackerdefender()
        End If
        ' Cleared straight away, so the skip applies to this one call only; the next pass step
        ' names fresh players again.
        comingofffreekick = False
        ' a and b are captured once, at entry: a is the label of the side in possession and b is
        ' the other side. Later balltohom or balltovis calls do not change them, so every message
        ' still names the ends from the passing side's point of view.
        Dim a, b As String
        ' vraw(0) is used when the visitors have the ball and hraw(0) when the home side does, so
        ' a always follows possession.
        If vpossession Then
            a = vraw(0) : b = hraw(0)
        Else
            a = hraw(0) : b = vraw(0)
        End If
        ' The roll is shared by whichever Select Case runs below. Every Select has exactly Case 1
        ' to 5 and no Case Else, so a value outside 1 to 5 would leave pbp.Text as it was.
        Dim n As Integer = 0
        ' If Dice is a System.Random, the upper bound 6 is exclusive, so n is 1 to 5 and each
        ' phrasing is chosen with equal chance.
        n = Dice.Next(1, 6)
        ' A non-empty assistor1 is the player who received or won the ball at the end of the
        ' previous call, so that player becomes this step's passer. When assistor1 is empty, the
        ' existing assistor is kept.
        If assistor1 = "" Then
        Else
            assistor = assistor1
        End If
        ' A single space, not an empty string, marks "no player" here. With neither an attacker
        ' nor a defender, the pass reaches nobody and goes out of play.
        If defender = " " And attacker = " " Then
            ' The whistle sounds before the text is set, so it plays ahead of the repaint below.
            soundshortwhistle()
            ' Every arm ends with b, the side not in possession, because that side takes the
            ' throw-in.
            Select Case n
                Case 1
                    ' With a as the visitors' label, for example, the sentence ends with the home
                    ' label b followed by "ball.", naming the side that gets the throw.
                    pbp.Text = assistor & " sends a long cross pass to nobody in particular.  It's over the touch line. " & b & " ball."
                    Exit Select
                Case 2
                    pbp.Text = assistor & " sends a curling pass away from everyone and over the touch line. " & b & " ball."
                    Exit Select
                Case 3
                    pbp.Text = assistor & " fires a bad pass over everyone and across the touch line. " & b & " ball."
                    Exit Select
                Case 4
                    pbp.Text = assistor & " sends a bad pass over the touch line and out of play. " & b & " ball."
                    Exit Select
                Case 5
                    pbp.Text = assistor & " sends a bad pass to nobody over the touch line and out of play. " & b & " ball."
                    Exit Select
            End Select
            ' Refresh repaints pbp at once, so the line is visible even though this method keeps
            ' running.
            pbp.Refresh()
            ' The passer chain is cleared. With assistor1 empty, the next call cannot promote
            ' anyone at the assistor1 check near the top, and it starts from whatever assistor is
            ' set elsewhere.
            starter = ""
            assistor = ""
            assistor1 = ""
            ' Both shoot controls are hidden because no one has the ball in play during a
            ' throw-in.
            shootv.Visible = False
            shooth.Visible = False
            ' Possession flips to the side that did not kick the ball out: visitors in possession
            ' means balltohom. The zone is left unchanged in this branch and the graphic is not
            ' redrawn.
            If vpossession = True Then balltohom() Else balltovis()
            ' Other form code reads throwin to know the restart is a throw-in.
            throwin = True
            ' Substitutions are enabled only in this stoppage branch, not after any in-play
            ' outcome.
            enablesubs()
            clockrun = True
        ElseIf defender = " " And attacker <> " " Then
            ' Visitors attack toward higher zones and the home side toward lower ones, so each
            ' advance is one step toward the opponent's goal.
            If vpossession = True Then
                ' A whole zone moves by exactly one, for example 3 becomes 4.
                zone = zone + 1
                ' A half zone is snapped back to a whole one, so the net move is half a step. For
                ' example, 4.5 plus 1 gives 5.5, which becomes 5. zone must therefore be a
                ' non-integer type for these comparisons to mean anything.
                If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 7.5 Or zone = 8.5 Then zone = zone - 0.5
            Else
                ' Mirror of the visitors' step, for example 5 becomes 4.
                zone = zone - 1
                ' The half-step snap goes upward here, for example 5.5 minus 1 gives 4.5, which
                ' becomes 5.
                If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 1.5 Or zone = 0.5 Then zone = zone + 0.5
            End If
            ' The graphic is redrawn after the zone change, so it shows the new zone before the
            ' commentary is written.
            changezonegraphic()
            ' When the passer and the attacker are the same player, the ball was kept, so the
            ' lines describe a dribble; otherwise they describe a pass to attacker.
            If assistor = attacker Then
                ' And binds tighter than Or, so this reads (visitors and zone 2) or (home and zone
                ' 7). A visitor zone z always pairs with home zone 9 minus z, so both sides get
                ' the same wording at the same distance from their own goal. Here that is deep in
                ' their own end, which a names.
                If vpossession = True And zone = 2 Or vpossession = False And zone = 7 Then
                    ' After the step, the zones matched are 2 to 8 for visitors and 1 to 7 for
                    ' home. A step that lands outside those, such as a visitor moving from 8 to 9,
                    ' matches no arm and leaves the previous text in place.
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " races up with the ball, alone deep in the " & a & " end..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " brings the ball up, plenty of room to move in the defensive end..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " dribbles the ball upfield alone, deep in the " & a & " end..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " moves the ball upfield, all alone in the defensive end..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " takes the ball upfield, no defender to be found..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " continues upfield, completely unmarked..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " makes a nice move with plenty of space..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " works the ball up the near side, all alone..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " dribbles into space, still in the " & a & " end..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " slows things down and starts upfield, there's no defender..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " is on the move! Unmarked near midfield..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " dribbles through traffic and has space near midfield..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " picks up the pace, racing alone near midfield..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " moves the ball up to midfield, no defender in the area..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & ", working with space, takes it up near midfield..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " takes it into the attacking end, completely unmarked..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " flies into the " & b & " zone alone with plenty of space..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " finds space across midfield, no defender..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " cuts to the outside with space across midfield..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " fights through a defender and races unmarked across midfield..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " races upfield alone, to the edge of striking range..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " takes the ball into space alone, it would be a long shot from here..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " works the ball to the edge of striking range, all alone..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " takes it to the edge of the attacking zone, no defender..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " brings the ball up with space, just in striking range..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " flies deep into the " & b & " end with no defenders nearby..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " races back to the inside, plenty of shooting space..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " cuts into the open, room to line up a shot..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " works the ball in deep, completely unmarked--watch out!..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " takes the ball in alone, looking for a shot..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 8 Or vpossession = False And zone = 1 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " flies into the box all alone!..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " makes a nice move! Alone to the box!..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " dribbles with space to the edge of the box!..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " holds with space, now moves in alone!..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " races in on the attack all alone!..."
                            Exit Select
                    End Select
                End If
            Else
                ' Pass wording uses the same zone pairs as the dribble lines above, but names both
                ' the passer and the receiver, attacker.
                If vpossession = True And zone = 2 Or vpossession = False And zone = 7 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " passes to " & attacker & ", who is unchallenged deep in the defensive end..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " smartly passes to " & attacker & ", who has room to move in the " & a & " end..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " sends a short pass upfield to " & attacker & ", who is unguarded with room to move..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " connects with " & attacker & ", who is unmarked deep in the defensive end..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " passes it up to " & attacker & ", who has plenty of room to move..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " quickly passes it up to " & attacker & ", who is unmarked in the defensive end..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " zips a clean, short pass to " & attacker & ", who has room to move..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " fires a short pass over to " & attacker & ", who has room to plan a breakout..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " passes a short ball to " & attacker & ", unchallenged in the " & a & " end..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " passes it upfield to " & attacker & ", who has room to move..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " passes it near midfield to " & attacker & ", who is clearly unmarked..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " moves it to " & attacker & ", who has room near midfield..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " passes it up to midfield and " & attacker & ", who has no defender on him..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " sends it up to " & attacker & " near midfield, unchallenged..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " looks near midfield and finds " & attacker & " with room to move..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " quickly passes it into the attacking end for " & attacker & ", who is unmarked..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " sends a short pass to " & attacker & " across midfield... room to move..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " holds, then passes across midfield to " & attacker & ", who has room to operate..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " passes across midfield to " & attacker & ", who is unchallenged..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " dumps it to " & attacker & " in the " & b & " zone, unmarked..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " passes it upfield to " & attacker & ", unmarked and in striking range..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " bends a short pass to " & attacker & ", who has space on the attack..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " sends one to " & attacker & ", who has room to strike..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " connects with " & attacker & ", unchallenged in a dangerous spot..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " fires a short pass to " & attacker & " alone on the attack..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " quickly passes to " & attacker & ", who is unmarked deep in striking range..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " passes to " & attacker & ", alone in a prime scoring area..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " holds, then passes onside to " & attacker & ", who has room to pass or shoot..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " passes to a wide open " & attacker & ", he can pass or shoot it..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " sends an onside ball to " & attacker & ", unmarked and well within shooting range..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 8 Or vpossession = False And zone = 1 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " fires onsides to " & attacker & ", who races into the box alone!..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " passes to " & attacker & ", onsides and alone to the box!..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " makes a nice boot to " & attacker & "... Onsides at the edge of the box..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " holds, looks, and passes to a wide open " & attacker & "! Racing in alone!..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " passes onsides to " & attacker & ", unmarked and looking for an angle!..."
                            Exit Select
                    End Select
                End If
            End If
            ' One repaint covers every dribble and pass arm of this branch.
            pbp.Refresh()
            ' FACrollaction is raised for other form code to act on the new situation. It is set
            ' in every in-play branch, but not after the ball goes out.
            FACrollaction = True
            clockrun = True
            ' The receiver, or the dribbler when assistor equals attacker, becomes the next call's
            ' passer through the assistor1 check at the top. starter is left untouched in this
            ' branch.
            assistor1 = attacker
        ElseIf defender <> " " And attacker = " " Then  'INTERCEPTION
            ' Same zone pairing rule (visitor z, home 9 minus z), except that the arms include the
            ' passer's own box: visitor 1 or home 8. Visitor 2 or home 7 is deep in the passer's
            ' own end, so the defender is close to goal.
            If vpossession = True And zone = 2 Or vpossession = False And zone = 7 Then
                Select Case n
                    Case 1
                        pbp.Text = assistor & " makes a TERRIBLE pass!  Intercepted by " & defender & ", deep in the " & a & " end..."
                        Exit Select
                    Case 2
                        pbp.Text = assistor & " makes a BAD pass!  Collected by " & defender & ", well within striking range..."
                        Exit Select
                    Case 3
                        pbp.Text = assistor & " sends a poor pass to empty space! Taken by " & defender & ", who starts the counterattack!..."
                        Exit Select
                    Case 4
                        pbp.Text = "Oh! " & assistor & " has a soft pass intercepted by " & defender & ", who is in deep!..."
                        Exit Select
                    Case 5
                        pbp.Text = assistor & " turns it over deep in the defensive end! " & defender & "!..."
                        Exit Select
                End Select
            ElseIf vpossession = True And zone = 1 Or vpossession = False And zone = 8 Then
                Select Case n
                    Case 1
                        pbp.Text = assistor & " makes a HORRIBLE pass in the defensive end! " & defender & " has it at the edge of the box..."
                        Exit Select
                    Case 2
                        pbp.Text = "OH NO! " & assistor & " turns the ball over to " & defender & " just outside the box!..."
                        Exit Select
                    Case 3
                        pbp.Text = assistor & " passes it RIGHT to " & defender & "! Oh No! " & defender & " races in alone!..."
                        Exit Select
                    Case 4
                        pbp.Text = "OH NO! " & assistor & " passed it right to the defending " & defender & ", who's in alone!..."
                        Exit Select
                    Case 5
                        pbp.Text = assistor & " turns it over right outside the box! A TERRIBLE MISTAKE! " & defender & " races in alone!..."
                        Exit Select
                End Select
            ElseIf vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                Select Case n
                    Case 1
                        pbp.Text = assistor & " makes a bad pass in the defensive end! " & defender & " has it at the edge of striking range..."
                        Exit Select
                    Case 2
                        pbp.Text = assistor & " turns the ball over to " & defender & "! The counterattack begins at the edge of striking range..."
                        Exit Select
                    Case 3
                        pbp.Text = assistor & " chunks a poor pass, and " & defender & " collects it at the edge of striking range..."
                        Exit Select
                    Case 4
                        pbp.Text = "Oh! " & assistor & " passed it right to the defending " & defender & ", who might be in range..."
                        Exit Select
                    Case 5
                        pbp.Text = assistor & " turns it over in the " & a & " end! " & defender & " has it, and may be in range..."
                        Exit Select
                End Select
            ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                Select Case n
                    Case 1
                        pbp.Text = assistor & " sends an errant pass to no one... Collected by " & defender & " in the attacking zone..."
                        Exit Select
                    Case 2
                        pbp.Text = assistor & " makes a bad pass, taken by " & defender & " on the attacking side of midfield..."
                        Exit Select
                    Case 3
                        pbp.Text = assistor & " floats a weak pass near midfield, chested down by " & defender & ", who looks the other way..."
                        Exit Select
                    Case 4
                        pbp.Text = assistor & " misses his man on the pass... " & defender & " takes over at midfield..."
                        Exit Select
                    Case 5
                        pbp.Text = assistor & " chunks the pass, taken over by " & defender & " at midfield..."
                        Exit Select
                End Select
            ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                Select Case n
                    Case 1
                        pbp.Text = assistor & " lost the handle on the pass, " & defender & " retrieves it short of midfield..."
                        Exit Select
                    Case 2
                        pbp.Text = assistor & " passes it to an empty space on the field... " & defender & " takes it away..."
                        Exit Select
                    Case 3
                        pbp.Text = assistor & " turns the ball over to " & defender & " on the " & a & " side of midfield..."
                        Exit Select
                    Case 4
                        pbp.Text = assistor & " loses the ball to " & defender & ", on the " & a & " side of midfield..."
                        Exit Select
                    Case 5
                        pbp.Text = assistor & " passes to... well, nobody. " & defender & " picks it up..."
                        Exit Select
                End Select
            ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                Select Case n
                    Case 1
                        pbp.Text = assistor & " turns the ball over to " & defender & "..."
                        Exit Select
                    Case 2
                        pbp.Text = assistor & " passes to an empty spot on the field... " & defender & " collects for the defense..."
                        Exit Select
                    Case 3
                        pbp.Text = assistor & " sends an errant pass near the sideline... " & defender & " collects for the defense..."
                        Exit Select
                    Case 4
                        pbp.Text = assistor & " loses the ball to " & defender & " on a bad pass..."
                        Exit Select
                    Case 5
                        pbp.Text = assistor & " makes a bad pass... " & defender & " takes possession..."
                        Exit Select
                End Select
            ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                Select Case n
                    Case 1
                        pbp.Text = assistor & " turns it over to " & defender & "! The scoring chance is wasted!..."
                        Exit Select
                    Case 2
                        pbp.Text = assistor & " passes it wildly, where it's taken away by " & defender & "..."
                        Exit Select
                    Case 3
                        pbp.Text = assistor & " holds, then fires a pass... picked off by " & defender & "..."
                        Exit Select
                    Case 4
                        pbp.Text = assistor & " loses the ball to " & defender & "! They'll go the other way..."
                        Exit Select
                    Case 5
                        pbp.Text = assistor & " passes it to... nobody... " & defender & " gets to the ball first in the defensive end..."
                        Exit Select
                End Select
            ElseIf vpossession = True And zone = 8 Or vpossession = False And zone = 1 Then
                Select Case n
                    Case 1
                        pbp.Text = assistor & " fires a pass... INTERCEPTED by " & defender & "! The scoring chance is lost!..."
                        Exit Select
                    Case 2
                        pbp.Text = assistor & " holds and makes a BAD pass! " & defender & " takes it away deep in the " & b & " end..."
                        Exit Select
                    Case 3
                        pbp.Text = assistor & " makes a nice move but lost the ball in the box! " & defender & " goes the other way..."
                        Exit Select
                    Case 4
                        pbp.Text = assistor & " sends a difficult pass... too much! " & defender & " has it at the edge of the box..."
                        Exit Select
                    Case 5
                        pbp.Text = assistor & " tries for ONE pass too many! " & defender & " steals it in the box!..."
                        Exit Select
                End Select
            End If
            ' Unlike the other in-play branches, possession flips here. pbp is not refreshed and
            ' the shoot controls are left as they were.
            If vpossession = True Then balltohom() Else balltovis()
            clockrun = True
            FACrollaction = True
            ' The interceptor becomes the next call's passer, now playing for the side that just
            ' gained possession.
            assistor1 = defender
            ' starter is cleared after a turnover, as it is after the ball goes out.
            starter = ""
        Else

            ' Contested outcome: both a receiver and a defender are present. The ball still
            ' advances one zone with the same half-step snap, for example a visitor 6.5 goes to
            ' 7.5 and becomes 7.
            If vpossession = True Then
                ' A visitor at zone 2 ends at 3, so the opening arm pair for visitor 2 or home 7
                ' needs the step to start from zone 1 or 1.5.
                zone = zone + 1
                If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 7.5 Or zone = 8.5 Then zone = zone - 0.5
            Else
                ' Home mirror, for example 3.5 minus 1 gives 2.5, which becomes 3.
                zone = zone - 1
                If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 1.5 Or zone = 0.5 Then zone = zone + 0.5
            End If
            ' The graphic is redrawn before the text, as in the unmarked branch.
            changezonegraphic()
            ' The same dribble-or-pass split as the unmarked branch, but every line also names
            ' defender as the player pressuring.
            If assistor = attacker Then
                ' Visitor 2 or home 7: the dribble starts deep in a's end under pressure.
                If vpossession = True And zone = 2 Or vpossession = False And zone = 7 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " races up with the ball, " & defender & " applying pressure deep..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " brings the ball up, challenged by " & defender & "..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " dribbles the ball, deep in the " & a & " end... pressured by " & defender & "..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " moves the ball upfield, pressured by " & defender & "..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " takes the ball upfield, " & defender & " in tow..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " continues upfield, defended by " & defender & "..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " makes a nice move upfield against " & defender & "..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " works the ball up the field against " & defender & "..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " dribbles upfield, worked on by " & defender & "..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " slowly works upfield against " & defender & "..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " dribbles one-on-one against " & defender & " near midfield..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " moves upfield, fighting off " & defender & " near midfield..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " accelerates, trying to get the edge on " & defender & " near midfield..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " moves the ball against " & defender & " near midfield..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " races upfield, challenged by " & defender & " near midfield..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " takes it into the attacking end, challenged by " & defender & "..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " flies into the " & b & " end, pursued hotly by " & defender & "..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " crosses midfield, marked tightly by " & defender & "..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " cuts to the outside against " & defender & " in the " & b & " end..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " fights through " & defender & " and races across midfield..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " races upfield against " & defender & "... To the edge of striking range..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " takes the ball deeper in against " & defender & "... it would be a long shot from here..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " works the ball in against " & defender & "... looking for room for a long shot..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " takes it to the edge of a strong shooter's range, worked on by " & defender & "..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " brings the ball up versus " & defender & "... just in striking range..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " cuts deep into the attacking zone, looking for room against " & defender & "..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " races to the inside, trying to find shooting space against " & defender & "..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " is shoved by " & defender & ", but moves even deeper in the attacking end..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " works the ball in deep against " & defender & "--watch out!..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " takes " & defender & " one-on-one, pushing deep, looking for a shot..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 8 Or vpossession = False And zone = 1 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " flies past " & defender & " into the box all alone!..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " makes a nice move on " & defender & "! Alone to the box!..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " holds off " & defender & "! Racing to the edge of the box!..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " moves quickly around " & defender & "! In all alone!..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " races by " & defender & "! Into the box all alone!..."
                            Exit Select
                    End Select
                End If
            Else
                ' Pass arms: the receiver gets the ball with defender marking or chasing, in the
                ' same zone pairs as above.
                If vpossession = True And zone = 2 Or vpossession = False And zone = 7 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " passes to " & attacker & ", who is challenged by " & defender & "..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " smartly passes away from " & defender & ", finding " & attacker & " in the defensive end..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " sends a short pass upfield to " & attacker & ", who fights off " & defender & "..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " connects with " & attacker & ", who is marked immediately by " & defender & "..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " passes it up to " & attacker & ", who collects the ball against " & defender & "..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " quickly passes it up to " & attacker & ", who takes a shove from " & defender & "..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " moves a short pass to " & attacker & ", worked on by " & defender & "..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " fires a short pass over to " & attacker & ", nearly taken by " & defender & "..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " passes a short ball to " & attacker & "--met immediately by " & defender & "..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " passes it upfield to " & attacker & ", working around " & defender & "..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " passes it near midfield to " & attacker & ", pushed by " & defender & "..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " moves it to " & attacker & ", nearly intercepted by " & defender & "..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " passes it up to midfield and " & attacker & ", " & defender & " giving chase..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " sends it up to " & attacker & " near midfield, " & defender & " closing the gap..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " looks near midfield and finds " & attacker & ", who has a step on " & defender & "..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " passes it into the " & b & " end for " & attacker & ", closely marked by " & defender & "..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " sends a short pass to " & attacker & " across midfield... " & defender & " giving chase..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " avoids a challenge from " & defender & ", then passes across midfield to " & attacker & "..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " passes across midfield to " & attacker & "... " & defender & " defending..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " dumps it to " & attacker & ", who takes a hard bump from " & defender & " in the attacking zone..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " passes it upfield to " & attacker & ", working against " & defender & " in striking range..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " bends a short pass around " & defender & "... " & attacker & " collects on the attack..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " sends one past " & defender & ", over to " & attacker & " at the edge of striking range..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " connects with " & attacker & ", " & defender & " trying to stop the rush..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " fires a short pass to " & attacker & " on the attack... " & defender & " challenging..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " quickly passes to " & attacker & ", working deep in striking range against " & defender & "..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " passes to " & attacker & " in a prime scoring area against " & defender & "..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " holds, then passes onside to " & attacker & ", who can pass or shoot against " & defender & "..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " passes to " & attacker & "... he has room against " & defender & " to pass or shoot..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " sends an onside ball to " & attacker & ", marked by " & defender & ", but well within shooting range..."
                            Exit Select
                    End Select
                ElseIf vpossession = True And zone = 8 Or vpossession = False And zone = 1 Then
                    Select Case n
                        Case 1
                            pbp.Text = assistor & " fires a pass through " & defender & ", onsides to " & attacker & ", who races in alone!..."
                            Exit Select
                        Case 2
                            pbp.Text = assistor & " passes to " & attacker & ", who gets around " & defender & " and heads to the box!..."
                            Exit Select
                        Case 3
                            pbp.Text = assistor & " looks off " & defender & " and passes to " & attacker & "... Onsides at the box..."
                            Exit Select
                        Case 4
                            pbp.Text = assistor & " holds, looks, freezes " & defender & ", and passes to " & attacker & " in DEEP!..."
                            Exit Select
                        Case 5
                            pbp.Text = assistor & " passes onsides to " & attacker & ", who takes a shove from " & defender & ", but heads to the box!..."
                            Exit Select
                    End Select
                End If
            End If
            ' One repaint for whichever contested line was set.
            pbp.Refresh()
            FACrollaction = True
            clockrun = True
            ' starter is cleared here, unlike the unmarked branch, which leaves it as it was.
            starter = ""
            ' As in the unmarked branch, the receiver or dribbler carries over as the next passer,
            ' and possession does not change.
            assistor1 = attacker
        End If

    End Sub

End Class
