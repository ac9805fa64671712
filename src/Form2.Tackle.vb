' Resolves a tackle in a soccer match simulation on Form2. Either the ball carrier goes past the
' tackle and advances one zone, or the defender wins the ball and possession switches sides. Each
' outcome writes one of five randomly chosen play-by-play lines, keyed on the zone, to pbp.
' tacklenums decides the outcome by comparing the defending side's rating with the level taken
' from FACtype, as well as by whether a defender is named. TACKLEaction decides on the defender
' alone. Both methods work on shared form fields (vpossession, zone, assistor, assistor1,
' defender), set FACrollaction and clockrun, and leave the next play's ball carrier in assistor1.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tackle resolution that also takes a tackle rating into account. Only one of two paths runs.
    ''' In the first, zone moves one step toward the goal the possessing side attacks and an
    ''' "unmarked" line is shown. In the second, zone stays where it is, a "turnover" line is shown
    ''' and the ball goes to the other side.
    ''' </summary>
    Public Sub tacklenums()
        ' Runs before any of the name fields (assistor, defender) are read below, so the text and
        ' the defender test use the values for this play.
        Call nameattackerdefender()
        Dim ourside, theirside As String
        ' ourside is always the team holding the ball and theirside the other one. The first
        ' element of vraw or hraw is the label used in the commentary text.
        If vpossession = True Then
            ourside = vraw(0)
            theirside = hraw(0)
        Else
            ourside = hraw(0)
            theirside = vraw(0)
        End If
        ' Used only to pick which of the five lines in each Select Case is shown. In the
        ' System.Random style, Next(1, 6) excludes the upper bound and yields 1 through 5, which
        ' matches the five arms.
        Dim diceroll1 As Integer = Dice.Next(1, 6)
        ' A non-empty assistor1 carries the ball holder over from the previous play and overrides
        ' assistor. When assistor1 is empty, assistor keeps whatever value it already has.
        If assistor1 <> "" Then
            assistor = assistor1
        End If
        ' Stays at 0 when FACtype matches none of the seven labels below. In that case any
        ' defending rating of 0 or more passes the comparison further down.
        Dim tacklelevel As Integer
        ' Maps the card label to its number, for example "TACKLE-3" gives 3. The comparison is
        ' exact, so a label with different case or extra spaces leaves tacklelevel at 0.
        If FACtype = "TACKLE-1" Then
            tacklelevel = 1
        ElseIf FACtype = "TACKLE-2" Then
            tacklelevel = 2
        ElseIf FACtype = "TACKLE-3" Then
            tacklelevel = 3
        ElseIf FACtype = "TACKLE-4" Then
            tacklelevel = 4
        ElseIf FACtype = "TACKLE-5" Then
            tacklelevel = 5
        ElseIf FACtype = "TACKLE-6" Then
            tacklelevel = 6
        ElseIf FACtype = "TACKLE-7" Then
            tacklelevel = 7
        End If
        ' The rating comes from the side without the ball: hdefense when the visitors have
        ' possession and vdefense when the home side does.
        Dim defrating As Integer
        If vpossession = True Then
            defrating = hdefense
        Else
            defrating = vdefense
        End If
        ' The ball carrier keeps the ball when the defender field is a single space or when the
        ' defending rating reaches the card level. For example, with FACtype "TACKLE-4": hdefense
        ' 5 keeps the ball (5 >= 4), and hdefense 3 with a named defender gives it away. VB's Or
        ' evaluates both sides.
        If defender = " " Or defrating >= tacklelevel Then
            If vpossession = True Then
                ' The visitors attack toward higher zone numbers (zone 8 is "into the box"), so
                ' their advance adds one.
                zone = zone + 1
                ' Removes a half step left over from an earlier half-zone position, so the ball
                ' lands on a whole zone. For example, 3.5 + 1 = 4.5, then minus 0.5 = 4, a net
                ' gain of half a zone. A result of 1.5 is not in this list and stays as it is.
                If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 7.5 Or zone = 8.5 Then
                    zone = zone - 0.5
                End If
            Else
                ' The home side attacks toward lower numbers (zone 1 is their box), so their
                ' advance subtracts one.
                zone = zone - 1
                ' This is the mirror of the visitor rule, rounding up after the step. For example,
                ' 5.5 - 1 = 4.5, then plus 0.5 = 5. A result of 7.5 is not listed and stays as it
                ' is.
                If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 1.5 Or zone = 0.5 Then
                    zone = zone + 0.5
                End If
            End If
            ' The zone graphic is redrawn from the new zone before the commentary line is chosen.
            Call changezonegraphic()
            ' And binds tighter than Or, so each test reads (visitors and zone z) Or (home and
            ' zone 9 - z). The field is mirrored, so visitor zone 2 and home zone 7 are the same
            ' spot, deep in the possessing team's own end. If the new zone matches no arm, for
            ' example a leftover half value, pbp.Text keeps its previous contents.
            If vpossession = True And zone = 2 Or vpossession = False And zone = 7 Then
                Select Case diceroll1
                    Case 1
                        ' ourside names the possessing team here, because this is their own end.
                        pbp.Text = assistor + " races up with the ball, alone deep in the " + ourside + " end..."
                    Case 2
                        pbp.Text = assistor + " brings the ball up, plenty of room to move in the defensive end..."
                    Case 3
                        pbp.Text = assistor + " dribbles the ball upfield alone, deep in the " + ourside + " end..."
                    Case 4
                        pbp.Text = assistor + " moves the ball upfield, all alone in the defensive end..."
                    Case 5
                        pbp.Text = assistor + " takes the ball upfield, no defender to be found..."
                End Select
            ElseIf vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " continues upfield, completely unmarked..."
                    Case 2
                        pbp.Text = assistor + " makes a nice move with plenty of space..."
                    Case 3
                        pbp.Text = assistor + " works the ball up the near side, all alone..."
                    Case 4
                        pbp.Text = assistor + " dribbles into space, still in the " + ourside + " end..."
                    Case 5
                        pbp.Text = assistor + " slows things down and starts upfield, there's no defender..."
                End Select
            ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " is on the move! Unmarked near midfield..."
                    Case 2
                        pbp.Text = assistor + " dribbles through traffic and has space near midfield..."
                    Case 3
                        pbp.Text = assistor + " picks up the pace, racing alone near midfield..."
                    Case 4
                        pbp.Text = assistor + " moves the ball up to midfield, no defender in the area..."
                    Case 5
                        pbp.Text = assistor + ", working with space, takes it up near midfield..."
                End Select
            ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " takes it into the attacking end, completely unmarked..."
                    Case 2
                        pbp.Text = assistor + " flies into the " + theirside + " zone alone with plenty of space..."
                    Case 3
                        pbp.Text = assistor + " finds space across midfield, no defender..."
                    Case 4
                        pbp.Text = assistor + " cuts to the outside with space across midfield..."
                    Case 5
                        pbp.Text = assistor + " fights through a defender and races unmarked across midfield..."
                End Select
            ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " races upfield alone, to the edge of striking range..."
                    Case 2
                        pbp.Text = assistor + " takes the ball into space alone, it would be a long shot from here..."
                    Case 3
                        pbp.Text = assistor + " works the ball to the edge of striking range, all alone..."
                    Case 4
                        pbp.Text = assistor + " takes it to the edge of the attacking zone, no defender..."
                    Case 5
                        pbp.Text = assistor + " brings the ball up with space, just in striking range..."
                End Select
            ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " flies deep into the " + theirside + " end with no defenders nearby..."
                    Case 2
                        pbp.Text = assistor + " races back to the inside, plenty of shooting space..."
                    Case 3
                        pbp.Text = assistor + " cuts into the open, room to line up a shot..."
                    Case 4
                        pbp.Text = assistor + " works the ball in deep, completely unmarked--watch out!..."
                    Case 5
                        pbp.Text = assistor + " takes the ball in alone, looking for a shot..."
                End Select
            ElseIf vpossession = True And zone = 8 Or vpossession = False And zone = 1 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " flies into the box all alone!..."
                    Case 2
                        pbp.Text = assistor + " makes a nice move! Alone to the box!..."
                    Case 3
                        pbp.Text = assistor + " dribbles with space to the edge of the box!..."
                    Case 4
                        pbp.Text = assistor + " holds with space, now moves in alone!..."
                    Case 5
                        pbp.Text = assistor + " races in on the attack all alone!..."
                End Select
            End If
            ' Refresh repaints the label immediately rather than waiting for the message loop, so
            ' the line is visible even if later processing blocks.
            pbp.Refresh()
            ' Both flags are set on this path as well as on the turnover path, so the caller sees
            ' the same state for the next step whichever outcome occurred.
            FACrollaction = True
            clockrun = True
            ' The same player keeps the ball for the next play, because the next call copies
            ' assistor1 back into assistor.
            assistor1 = assistor
        Else
            ' The zone is not moved on a turnover, so the line describes where the ball was lost.
            ' The arms cover visitor zones 1 to 7 and the mirrored home zones 8 to 2. The other
            ' side's end is visitor zone 8 or home zone 1, which has no arm, so pbp.Text is left
            ' unchanged there.
            If vpossession = True And zone = 2 Or vpossession = False And zone = 7 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " has it taken away by " + defender + " deep in the " + ourside + " end!..."
                    Case 2
                        pbp.Text = assistor + " has it tackled away by " + defender + ", well within striking range!..."
                    Case 3
                        pbp.Text = assistor + " passes it--Intercepted by " + defender + ", who starts the counterattack!..."
                    Case 4
                        pbp.Text = "Oh! " + assistor + " has the ball taken away by " + defender + ", who is in deep!..."
                    Case 5
                        pbp.Text = assistor + " turns it over deep in the defensive end! " + defender + "!..."
                End Select
            ElseIf vpossession = True And zone = 1 Or vpossession = False And zone = 8 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " is challenged fiercely, and " + defender + " takes it away at the edge of the box!..."
                    Case 2
                        pbp.Text = "OH NO! " + assistor + " turns the ball over to " + defender + " just outside the box!..."
                    Case 3
                        pbp.Text = assistor + " passes it RIGHT to " + defender + "! Oh No! " + defender + " races in alone!..."
                    Case 4
                        pbp.Text = "OH NO! " + assistor + " lost the ball! " + defender + " has it! Racing in alone!..."
                    Case 5
                        pbp.Text = assistor + " has it taken away by " + defender + "! Racing in alone!!!..."
                End Select
            ElseIf vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " goes one-on-one with " + defender + " and loses! " + defender + " has it at the edge of striking range..."
                    Case 2
                        pbp.Text = assistor + " turns the ball over to " + defender + "! The counterattack begins at the edge of striking range..."
                    Case 3
                        pbp.Text = assistor + " chunks a poor pass, and " + defender + " collects it at the edge of striking range..."
                    Case 4
                        pbp.Text = "Oh! " + assistor + " lost it to the defending " + defender + ", who might be in range..."
                    Case 5
                        pbp.Text = assistor + " has it tackled away in the defensive end! " + defender + " has it, and may be in range..."
                End Select
            ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " sends a bad pass wide, collected by " + defender + " in the attacking zone..."
                    Case 2
                        ' The text is written before possession flips, so ourside still names the
                        ' team that is losing the ball.
                        pbp.Text = assistor + " has it tackled away by " + defender + " on the " + ourside + " side of midfield..."
                    Case 3
                        pbp.Text = assistor + " looks for help, but has it tackled away by " + defender + "..."
                    Case 4
                        pbp.Text = assistor + " misses his man on the pass... " + defender + " takes over at midfield..."
                    Case 5
                        pbp.Text = assistor + " works into some trouble, and it's taken away by " + defender + " at midfield..."
                End Select
            ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " lost the handle on the ball, taken by " + defender + " short of midfield..."
                    Case 2
                        pbp.Text = assistor + " is hit by a hard tackle--no call! " + defender + " takes it away..."
                    Case 3
                        pbp.Text = assistor + " hesitates on the pass, and it's taken by " + defender + "..."
                    Case 4
                        pbp.Text = assistor + " fights through one tackle, but can't make it through another... " + defender + " takes possession..."
                    Case 5
                        pbp.Text = assistor + " makes a nice move, but lost possession... " + defender + " picks it up..."
                End Select
            ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " turns the ball over to " + defender + "..."
                    Case 2
                        pbp.Text = assistor + " has it tackled away... " + defender + " collects for the defense..."
                    Case 3
                        ' theirside here is the defender's team, because it was chosen before
                        ' possession changes below.
                        pbp.Text = assistor + " looks to pass, but runs out of time... " + defender + " steals the ball for " + theirside + "..."
                    Case 4
                        pbp.Text = assistor + " loses the ball to " + defender + " on a bad pass..."
                    Case 5
                        pbp.Text = assistor + " makes a bad pass... " + defender + " takes possession..."
                End Select
            ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " has it tackled away by " + defender + "! The scoring chance is wasted!..."
                    Case 2
                        pbp.Text = assistor + " passes it into the box, where " + defender + " tackles it away! Oh my!..."
                    Case 3
                        pbp.Text = assistor + " holds, then fires a pass... picked off by " + defender + "! Poor decision!..."
                    Case 4
                        pbp.Text = assistor + " makes a nice move, but loses the ball to " + defender + "! They'll go the other way..."
                    Case 5
                        pbp.Text = assistor + " is tackled HARD, but the referee says play on! " + defender + " is going the other way!..."
                End Select
            End If
            ' Possession is handed over only after the text is set. This keeps ourside, theirside
            ' and assistor describing the team that lost the ball. A visitor turnover calls
            ' balltohom and a home turnover calls balltovis.
            If vpossession = True Then
                balltohom()
            Else
                balltovis()
            End If
            ' Any free-kick state ends once the ball has changed hands in open play.
            comingofffreekick = False
            clockrun = True
            FACrollaction = True
            ' The defender who won the ball becomes the ball carrier for the next play through the
            ' assistor1 override near the top.
            assistor1 = defender
            ' starter is cleared only on the turnover path. The advance path leaves it unchanged.
            starter = ""
        End If
    End Sub
    ''' <summary>
    ''' The same resolution as tacklenums, except that no rating is compared. Only the defender
    ''' field decides, so a single space means the carrier advances and any other value means a
    ''' turnover. After an advance, the next carrier is taken from attacker instead of assistor.
    ''' </summary>
    Public Sub TACKLEaction()
        ' Runs first for the same reason as in tacklenums: defender is tested right after this
        ' call.
        Call nameattackerdefender()
        Dim ourside, theirside As String
        ' The team labels come from the possessing side, as in tacklenums.
        If vpossession = True Then
            ourside = vraw(0)
            theirside = hraw(0)
        Else
            ourside = hraw(0)
            theirside = vraw(0)
        End If
        ' This draw picks which of the five lines in every Select Case below is used.
        Dim diceroll1 As Integer = Dice.Next(1, 6)
        ' A carried-over ball holder in assistor1 takes precedence over the name already in
        ' assistor.
        If assistor1 <> "" Then
            assistor = assistor1
        End If
        ' No FACtype or rating is consulted here. Any defender value other than exactly one space,
        ' including an empty string, goes to the turnover branch.
        If defender = " " Then
            If vpossession = True Then
                ' A visitor advance moves up one zone.
                zone = zone + 1
                ' The half-zone snapping matches tacklenums. For example, 6.5 + 1 = 7.5, then
                ' minus 0.5 = 7.
                If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 7.5 Or zone = 8.5 Then
                    zone = zone - 0.5
                End If
            Else
                zone = zone - 1
                ' A home advance moves down one zone with the mirrored snapping. For example, 2.5
                ' - 1 = 1.5, then plus 0.5 = 2.
                If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 1.5 Or zone = 0.5 Then
                    zone = zone + 0.5
                End If
            End If
            ' The graphic reflects the moved zone before the text is chosen.
            Call changezonegraphic()
            ' The arms pair visitor zone z with home zone 9 - z. A zone that matches none of them
            ' leaves pbp.Text as it was.
            If vpossession = True And zone = 2 Or vpossession = False And zone = 7 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " races up with the ball, alone deep in the " + ourside + " end..."
                    Case 2
                        pbp.Text = assistor + " brings the ball up, plenty of room to move in the defensive end..."
                    Case 3
                        pbp.Text = assistor + " dribbles the ball upfield alone, deep in the " + ourside + " end..."
                    Case 4
                        pbp.Text = assistor + " moves the ball upfield, all alone in the defensive end..."
                    Case 5
                        pbp.Text = assistor + " takes the ball upfield, no defender to be found..."
                End Select
            ElseIf vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " continues upfield, completely unmarked..."
                    Case 2
                        pbp.Text = assistor + " makes a nice move with plenty of space..."
                    Case 3
                        pbp.Text = assistor + " works the ball up the near side, all alone..."
                    Case 4
                        pbp.Text = assistor + " dribbles into space, still in the " + ourside + " end..."
                    Case 5
                        pbp.Text = assistor + " slows things down and starts upfield, there's no defender..."
                End Select
            ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " is on the move! Unmarked near midfield..."
                    Case 2
                        pbp.Text = assistor + " dribbles through traffic and has space near midfield..."
                    Case 3
                        pbp.Text = assistor + " picks up the pace, racing alone near midfield..."
                    Case 4
                        pbp.Text = assistor + " moves the ball up to midfield, no defender in the area..."
                    Case 5
                        pbp.Text = assistor + ", working with space, takes it up near midfield..."
                End Select
            ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " takes it into the attacking end, completely unmarked..."
                    Case 2
                        pbp.Text = assistor + " flies into the " + theirside + " zone alone with plenty of space..."
                    Case 3
                        pbp.Text = assistor + " finds space across midfield, no defender..."
                    Case 4
                        pbp.Text = assistor + " cuts to the outside with space across midfield..."
                    Case 5
                        pbp.Text = assistor + " fights through a defender and races unmarked across midfield..."
                End Select
            ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " races upfield alone, to the edge of striking range..."
                    Case 2
                        pbp.Text = assistor + " takes the ball into space alone, it would be a long shot from here..."
                    Case 3
                        pbp.Text = assistor + " works the ball to the edge of striking range, all alone..."
                    Case 4
                        pbp.Text = assistor + " takes it to the edge of the attacking zone, no defender..."
                    Case 5
                        pbp.Text = assistor + " brings the ball up with space, just in striking range..."
                End Select
            ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " flies deep into the " + theirside + " end with no defenders nearby..."
                    Case 2
                        pbp.Text = assistor + " races back to the inside, plenty of shooting space..."
                    Case 3
                        pbp.Text = assistor + " cuts into the open, room to line up a shot..."
                    Case 4
                        pbp.Text = assistor + " works the ball in deep, completely unmarked--watch out!..."
                    Case 5
                        pbp.Text = assistor + " takes the ball in alone, looking for a shot..."
                End Select
            ElseIf vpossession = True And zone = 8 Or vpossession = False And zone = 1 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " flies into the box all alone!..."
                    Case 2
                        pbp.Text = assistor + " makes a nice move! Alone to the box!..."
                    Case 3
                        pbp.Text = assistor + " dribbles with space to the edge of the box!..."
                    Case 4
                        pbp.Text = assistor + " holds with space, now moves in alone!..."
                    Case 5
                        pbp.Text = assistor + " races in on the attack all alone!..."
                End Select
            End If
            ' Forces the advance line on screen immediately.
            pbp.Refresh()
            FACrollaction = True
            clockrun = True
            ' The next carrier comes from attacker, which nameattackerdefender's call above leaves
            ' as the current value. This differs from tacklenums, which keeps assistor.
            assistor1 = attacker
        Else
            ' This is the turnover path. The zone stays put and the lines are keyed on the spot
            ' where the ball was lost.
            If vpossession = True And zone = 2 Or vpossession = False And zone = 7 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " has it taken away by " + defender + " deep in the " + ourside + " end!..."
                    Case 2
                        pbp.Text = assistor + " has it tackled away by " + defender + ", well within striking range!..."
                    Case 3
                        pbp.Text = assistor + " passes it--Intercepted by " + defender + ", who starts the counterattack!..."
                    Case 4
                        pbp.Text = "Oh! " + assistor + " has the ball taken away by " + defender + ", who is in deep!..."
                    Case 5
                        pbp.Text = assistor + " turns it over deep in the defensive end! " + defender + "!..."
                End Select
            ElseIf vpossession = True And zone = 1 Or vpossession = False And zone = 8 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " is challenged fiercely, and " + defender + " takes it away at the edge of the box!..."
                    Case 2
                        pbp.Text = "OH NO! " + assistor + " turns the ball over to " + defender + " just outside the box!..."
                    Case 3
                        pbp.Text = assistor + " passes it RIGHT to " + defender + "! Oh No! " + defender + " races in alone!..."
                    Case 4
                        pbp.Text = "OH NO! " + assistor + " lost the ball! " + defender + " has it! Racing in alone!..."
                    Case 5
                        pbp.Text = assistor + " has it taken away by " + defender + "! Racing in alone!!!..."
                End Select
            ElseIf vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " goes one-on-one with " + defender + " and loses! " + defender + " has it at the edge of striking range..."
                    Case 2
                        pbp.Text = assistor + " turns the ball over to " + defender + "! The counterattack begins at the edge of striking range..."
                    Case 3
                        pbp.Text = assistor + " chunks a poor pass, and " + defender + " collects it at the edge of striking range..."
                    Case 4
                        pbp.Text = "Oh! " + assistor + " lost it to the defending " + defender + ", who might be in range..."
                    Case 5
                        pbp.Text = assistor + " has it tackled away in the defensive end! " + defender + " has it, and may be in range..."
                End Select
            ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " sends a bad pass wide, collected by " + defender + " in the attacking zone..."
                    Case 2
                        ' The wording differs slightly from tacklenums but uses the same zone
                        ' pairing, visitor 4 or home 5. ourside is still the team losing the ball.
                        pbp.Text = assistor + " has it tackled away and taken by " + defender + " on the " + ourside + " side of midfield..."
                    Case 3
                        pbp.Text = assistor + " looks for help, but has it tackled away by " + defender + "..."
                    Case 4
                        pbp.Text = assistor + " misses his man on the pass... " + defender + " takes over at midfield..."
                    Case 5
                        pbp.Text = assistor + " works into some trouble, and it's taken away by " + defender + " at midfield..."
                End Select
            ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " lost the handle on the ball, taken by " + defender + " short of midfield..."
                    Case 2
                        pbp.Text = assistor + " is hit by a hard tackle--no call! " + defender + " takes it away..."
                    Case 3
                        ' theirside names the defending team, because possession has not been
                        ' switched yet.
                        pbp.Text = assistor + " hesitates on the pass, and it's taken by " + defender + " on the " + theirside + " side of midfield..."
                    Case 4
                        pbp.Text = assistor + " fights through one tackle, but can't make it through another... " + defender + " takes possession..."
                    Case 5
                        pbp.Text = assistor + " makes a nice move, but lost possession... " + defender + " picks it up..."
                End Select
            ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " turns the ball over to " + defender + "..."
                    Case 2
                        pbp.Text = assistor + " has it tackled away... " + defender + " collects for the defense..."
                    Case 3
                        pbp.Text = assistor + " looks to pass, but runs out of time... " + defender + " steals the ball away for " + theirside + "..."
                    Case 4
                        pbp.Text = assistor + " loses the ball to " + defender + " on a bad pass..."
                    Case 5
                        pbp.Text = assistor + " makes a bad pass... " + defender + " takes possession..."
                End Select
            ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                Select Case diceroll1
                    Case 1
                        pbp.Text = assistor + " has it tackled away by " + defender + "! The scoring chance is wasted!..."
                    Case 2
                        pbp.Text = assistor + " passes it into the box, where " + defender + " tackles it away! Oh my!..."
                    Case 3
                        pbp.Text = assistor + " holds, then fires a pass... picked off by " + defender + "! Poor decision!..."
                    Case 4
                        pbp.Text = assistor + " makes a nice move, but loses the ball to " + defender + "! They'll go the other way..."
                    Case 5
                        pbp.Text = assistor + " is tackled HARD, but the referee says play on! " + defender + " is going the other way!..."
                End Select
            End If
            ' The ball is handed to the other side only after the commentary is set, as in
            ' tacklenums.
            If vpossession = True Then
                balltohom()
            Else
                balltovis()
            End If
            clockrun = True
            ' The free-kick state is cleared because play continues from a turnover.
            comingofffreekick = False
            FACrollaction = True
            ' The defender becomes the next play's ball carrier through assistor1.
            assistor1 = defender
            ' starter is cleared after a turnover, the same as in tacklenums.
            starter = ""
        End If
    End Sub
End Class
