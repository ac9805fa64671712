Partial Public Class Form2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Plays out one rare incident chosen by a single roll and writes its effects straight into the
    ''' form: counters, score-sheet text boxes, lineup grids, commentary and logs. Callers must set
    ''' attacker, defender and assistor1 first, because most arms build their commentary from them.
    ''' vpossession must say which side has the ball. True means the visitors attack and the home
    ''' side defends, and every lineup search below depends on that mapping. Every arm stops the
    ''' clock except the single booking, which sets clockrun to True.
    ''' </summary>
    Sub unusual()
        ' The Select below has arms for 1 through 19 only. Any other value matches no Case, and
        ' the routine then changes nothing.
        Dim primdice As Integer = Dice.Next(1, 20)
        ' Team names for this incident by role, each taken from index 0 of a side's raw array:
        ' primatt for the side with the ball, primdef for the other.
        Dim primatt As String
        Dim primdef As String
        ' The attacking side's team name, index 0 of its raw array, feeds the restart line in the
        ' fan arm.
        If vpossession = True Then
            ' The visitors have the ball here, so their name goes to the attacking role.
            primatt = vraw(0)
            primdef = hraw(0)
        ElseIf vpossession = False Then
            ' With a Boolean vpossession this arm covers the remaining case, so primatt is always
            ' assigned before the fan arm reads it.
            primatt = hraw(0)
            primdef = vraw(0)

        End If
        ' Arm widths set the odds over 1 to 19: fan 2, two yellows 2, double red 3, single booking
        ' 2, away chant 2, home chant 3, season-ending injury 3, shorter injury 2. Example: three
        ' of the nineteen values, 5 to 7, send two players off.
        Select Case primdice

            ' Fan on the pitch. No player is booked, hurt or sent off, and refstoppage is the only
            ' count that changes.
            Case 1 To 2
                ' This is the only arm with the short whistle. The foul and injury arms use the
                ' long one, and the chants play none. playsound stays silent whenever Button1
                ' reads anything other than "SOUND [ON]".
                soundshortwhistle()
                ' Restart goes to primatt's side. No fouls or cards change in this arm, and
                ' NEXTBUTTON is left as it was.
                pbp.Text = assistor1 & " passes to " & attacker & ", but we have a whistle... An intoxicated fan has run onto the pitch, and the ref halted play. Security will deal with him, and " & primatt & " will get the restart."
                pbp.Refresh()
                ' refstoppage rises once in the fan, double red, single booking and both injury
                ' arms. The chants and the two-yellow fight leave it unchanged.
                refstoppage = refstoppage + 1
                ' The attacker becomes assistor1, so the restart commentary names this player as
                ' the passer.
                assistor1 = attacker
                IDKaction = True
                ' The clock stops. clockmotion counts extratime up to refstoppage once Label2 is
                ' showing, so the extra minute added above is one more step before END_PERIOD.
                ' Example: refstoppage 2 becomes 3, and the period ends on the third step of
                ' stoppage instead of the second. If this happens while Label2 already shows
                ' stoppage, the count uses the new value but Label2 keeps its old text.
                clockrun = False
                ' Hiding both shot buttons withdraws any shot that clockmotion offered a human
                ' side on the step before.
                shooth.Visible = False
                shootv.Visible = False
                shooth.Visible = False
                shootv.Visible = False
                ' Matchsummary lines are the clock text, a tab, a space and the commentary. pbp is
                ' refreshed first so the same text is on screen when it is logged.
                Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
                Matchsummary.Refresh()
            ' A fight after a foul. Unlike the single booking, both carded1 slots are filled. The
            ' arm stops the clock and sets DKaction.
            Case 3 To 4
                soundlongwhistle()
                ' Both players are named in the text. The yellow counts then rise for both sides,
                ' whichever side has the ball.
                pbp.Text = assistor1 & " passes to " & attacker & ", who is dropped by " & defender & "! There's the whistle! Oh! Now " & attacker & " and " & defender & " are fighting! The ref separates them and books them both!"
                pbp.Refresh()
                ' Both sides take one foul for the fight, and the branch below adds a second to
                ' the defending side only. Example with vpossession True: 4 home and 2 visitor
                ' fouls become 6 home and 3 visitor.
                hfouls = hfouls + 1
                ' The Integer becomes text by implicit conversion here, while the yellow boxes
                ' below call ToString; both show plain digits. Each box is rewritten and refreshed
                ' right after its count changes.
                hfoulssb.Text = hfouls
                hfoulssb.Refresh()
                vfouls = vfouls + 1
                vfoulssb.Text = vfouls
                vfoulssb.Refresh()
                shooth.Visible = False
                shootv.Visible = False
                clockrun = False
                ' One player per side is booked. With vpossession True the defender is on the home
                ' side and the attacker on the visitors'. The second carded slots are emptied so
                ' that no name from an earlier incident remains in them.
                If vpossession = True Then
                    hcarded1 = defender
                    vcarded1 = attacker
                    hcarded2 = ""
                    vcarded2 = ""


                    ' Both yellow counts rise by one in either branch, and only the order of the
                    ' two updates differs. Example: 1 home and 0 visitor yellows become 2 and 1,
                    ' whichever side had the ball.
                    hyellows = hyellows + 1
                    hyellowsb.Text = hyellows.ToString
                    hyellowsb.Refresh()
                    vyellows = vyellows + 1
                    vyellowsb.Text = vyellows.ToString
                    vyellowsb.Refresh()

                    hfouls = hfouls + 1
                    hfoulssb.Text = hfouls
                    hfoulssb.Refresh()
                Else

                    ' The home side has the ball, so the roles swap: the visitor is the defender
                    ' and the home player is the attacker.
                    vcarded1 = defender
                    hcarded1 = attacker
                    hcarded2 = ""
                    vcarded2 = ""

                    ' The visitors defend in this branch, so the defender's booking and the extra
                    ' foul go to the visitors.
                    vyellows = vyellows + 1
                    vyellowsb.Text = vyellows.ToString
                    vyellowsb.Refresh()
                    hyellows = hyellows + 1
                    hyellowsb.Text = hyellows.ToString
                    hyellowsb.Refresh()

                    vfouls = vfouls + 1
                    vfoulssb.Text = vfouls
                    vfoulssb.Refresh()

                End If
                ' The foul arms set DKaction for the next step. The fan arm and the season-ending
                ' injury arm set IDKaction, and the chant arms set FACrollaction.
                DKaction = True
                shooth.Visible = False
                shootv.Visible = False
                ' After the fight no passer is carried over, so the next commentary shows "-" in
                ' that place.
                assistor1 = "-"
                clockrun = False
                Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
                Matchsummary.Refresh()
                ' Called only after the carded slots and yellow counts above have been written for
                ' this incident.
                Call cardtime()
            ' Double sending-off. Whichever side has the ball, each side's reds and defense change
            ' by one. vpossession only decides which grid is searched for the attacker and which
            ' for the defender. Example: hreds 0 and vreds 1 become 1 and 2, and vdefense 0 stays
            ' 0.
            Case 5 To 7
                soundlongwhistle()
                ' The commentary is set before any count changes, so it is what the log line at
                ' the end of this arm records.
                pbp.Text = assistor1 & " passes to " & attacker & ", who is HAMMERED by " & defender & "! " & attacker & " is up throwing punches! There's the whistle as players come together! Both players will be sent off as referees regain control!"
                pbp.Refresh()
                shooth.Visible = False
                shootv.Visible = False

                ' Each team takes one foul here, and each branch below adds one more to each team,
                ' so both sides end the incident with two extra fouls. Example: 4 home and 2
                ' visitor fouls become 6 and 4. The text boxes are rewritten after the second
                ' increment inside the branch, so they finish showing the final totals.
                hfouls = hfouls + 1
                hfoulssb.Text = hfouls
                hfoulssb.Refresh()
                vfouls = vfouls + 1
                vfoulssb.Text = vfouls
                vfoulssb.Refresh()
                ' The visitors have the ball, so the defender is searched among the home starters
                ' and the attacker among the visitors'.
                If vpossession = True Then
                    ' The second home foul. It is written to hfoulssb only after hreds and
                    ' hdefense below have changed.
                    hfouls = hfouls + 1
                    ' One red per side in this arm: the home count rises here, the visitors' after
                    ' the home search.
                    hreds = hreds + 1
                    hredsb.Text = hreds.ToString
                    hredsb.Refresh()
                    ' Each sent-off player lowers his own team's defense by one, floored at 0.
                    ' Example: 1 becomes 0, and 0 stays 0.
                    hdefense = hdefense - 1
                    If hdefense < 0 Then hdefense = 0
                    hfoulssb.Text = hfouls
                    hfoulssb.Refresh()
                    ' Searches starter rows 1 through 10 of column 1 (the DataGridView indexer is
                    ' column, then row) for the sent-off player's name. On a match, column 3
                    ' becomes "R", the name gains a leading "-" and the cell is struck through.
                    ' Row 0 is never compared. A player listed there, or a name that matches no
                    ' row, still counts toward hreds and hdefense but gets no grid mark and no
                    ' scoring-summary line. Once the "-" is added, the cell no longer equals the
                    ' bare name, so any later search for the same player passes over that row.
                    If defender = homestarters(1, 1).Value Then
                        homestarters(3, 1).Value = "R"
                        ' The leading "-" is what the play code reads as off the field.
                        ' nameattackerdefender turns such a name into " " (nobody), and the draws
                        ' in goalkickpostaction pass over it, so the sent-off player is not picked
                        ' again.
                        homestarters(1, 1).Value = "-" & homestarters(1, 1).Value
                        ' Only this cell's own style changes, to an 8.25-point strikeout font, so
                        ' the row's other columns keep their look.
                        homestarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ' The grid is refreshed inside the matching branch. A name that matches no
                        ' row leaves this grid unrefreshed by the ladder.
                        homestarters.Refresh()
                        ' Scoring-summary lines for a red card are clock text, a tab, five spaces,
                        ' a tab, hraw(3) in parentheses, a tab, "(RC)", a tab and the player's
                        ' name.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = homestarters(1, 2).Value Then
                        ' Row 2 and each later ElseIf repeat the same four marks and summary line
                        ' for their own row. The first matching row wins, so if a name appears
                        ' twice, only the lower-numbered row is marked.
                        homestarters(3, 2).Value = "R"
                        homestarters(1, 2).Value = "-" & homestarters(1, 2).Value
                        homestarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = homestarters(1, 3).Value Then
                        homestarters(3, 3).Value = "R"
                        homestarters(1, 3).Value = "-" & homestarters(1, 3).Value
                        homestarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = homestarters(1, 4).Value Then
                        homestarters(3, 4).Value = "R"
                        homestarters(1, 4).Value = "-" & homestarters(1, 4).Value
                        homestarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = homestarters(1, 5).Value Then
                        homestarters(3, 5).Value = "R"
                        homestarters(1, 5).Value = "-" & homestarters(1, 5).Value
                        homestarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = homestarters(1, 6).Value Then
                        homestarters(3, 6).Value = "R"
                        homestarters(1, 6).Value = "-" & homestarters(1, 6).Value
                        homestarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = homestarters(1, 7).Value Then
                        homestarters(3, 7).Value = "R"
                        homestarters(1, 7).Value = "-" & homestarters(1, 7).Value
                        homestarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = homestarters(1, 8).Value Then
                        homestarters(3, 8).Value = "R"
                        homestarters(1, 8).Value = "-" & homestarters(1, 8).Value
                        homestarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = homestarters(1, 9).Value Then
                        homestarters(3, 9).Value = "R"
                        homestarters(1, 9).Value = "-" & homestarters(1, 9).Value
                        homestarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = homestarters(1, 10).Value Then
                        homestarters(3, 10).Value = "R"
                        homestarters(1, 10).Value = "-" & homestarters(1, 10).Value
                        homestarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()

                    End If

                    ' The visitors' second foul. They are the side with the ball here, yet they
                    ' take the same two fouls as the home side.
                    vfouls = vfouls + 1
                    vfoulssb.Text = vfouls
                    vfoulssb.Refresh()

                    vreds = vreds + 1
                    vredsb.Text = vreds.ToString
                    vredsb.Refresh()

                    ' The visitors lose one defense for their sent-off attacker, floored at 0 as
                    ' for the home side. Example: 2 becomes 1.
                    vdefense = vdefense - 1
                    If vdefense < 0 Then vdefense = 0
                    ' Mirrors the home search for the visiting player. Here that is the attacker,
                    ' since the visitors have the ball.
                    If attacker = Visitorstarters(1, 1).Value Then
                        ' The marks are the same as in the home ladder, but the summary line
                        ' carries vraw(3) in place of hraw(3) and names the attacker.
                        Visitorstarters(3, 1).Value = "R"
                        Visitorstarters(1, 1).Value = "-" & Visitorstarters(1, 1).Value
                        Visitorstarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = Visitorstarters(1, 2).Value Then
                        Visitorstarters(3, 2).Value = "R"
                        Visitorstarters(1, 2).Value = "-" & Visitorstarters(1, 2).Value
                        Visitorstarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = Visitorstarters(1, 3).Value Then
                        Visitorstarters(3, 3).Value = "R"
                        Visitorstarters(1, 3).Value = "-" & Visitorstarters(1, 3).Value
                        Visitorstarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = Visitorstarters(1, 4).Value Then
                        Visitorstarters(3, 4).Value = "R"
                        Visitorstarters(1, 4).Value = "-" & Visitorstarters(1, 4).Value
                        Visitorstarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = Visitorstarters(1, 5).Value Then
                        Visitorstarters(3, 5).Value = "R"
                        Visitorstarters(1, 5).Value = "-" & Visitorstarters(1, 5).Value
                        Visitorstarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = Visitorstarters(1, 6).Value Then
                        Visitorstarters(3, 6).Value = "R"
                        Visitorstarters(1, 6).Value = "-" & Visitorstarters(1, 6).Value
                        Visitorstarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = Visitorstarters(1, 7).Value Then
                        Visitorstarters(3, 7).Value = "R"
                        Visitorstarters(1, 7).Value = "-" & Visitorstarters(1, 7).Value
                        Visitorstarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = Visitorstarters(1, 8).Value Then
                        Visitorstarters(3, 8).Value = "R"
                        Visitorstarters(1, 8).Value = "-" & Visitorstarters(1, 8).Value
                        Visitorstarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = Visitorstarters(1, 9).Value Then
                        Visitorstarters(3, 9).Value = "R"
                        Visitorstarters(1, 9).Value = "-" & Visitorstarters(1, 9).Value
                        Visitorstarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = Visitorstarters(1, 10).Value Then
                        Visitorstarters(3, 10).Value = "R"
                        Visitorstarters(1, 10).Value = "-" & Visitorstarters(1, 10).Value
                        Visitorstarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()

                    End If

                Else
                    ' The home side attacks in this branch, so the attacker is searched in the
                    ' home grid and the defender in the visitor grid. Counts change exactly as in
                    ' the other branch.
                    hfouls = hfouls + 1
                    hreds = hreds + 1
                    hredsb.Text = hreds.ToString
                    hredsb.Refresh()
                    hdefense = hdefense - 1
                    If hdefense < 0 Then hdefense = 0
                    hfoulssb.Text = hfouls
                    hfoulssb.Refresh()
                    ' The attacker is the home player in this branch. If attacker came from
                    ' nameattackerdefender as " ", no row here matches it, and the home side is
                    ' still charged the red.
                    If attacker = homestarters(1, 1).Value Then
                        homestarters(3, 1).Value = "R"
                        homestarters(1, 1).Value = "-" & homestarters(1, 1).Value
                        homestarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = homestarters(1, 2).Value Then
                        homestarters(3, 2).Value = "R"
                        homestarters(1, 2).Value = "-" & homestarters(1, 2).Value
                        homestarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = homestarters(1, 3).Value Then
                        homestarters(3, 3).Value = "R"
                        homestarters(1, 3).Value = "-" & homestarters(1, 3).Value
                        homestarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = homestarters(1, 4).Value Then
                        homestarters(3, 4).Value = "R"
                        homestarters(1, 4).Value = "-" & homestarters(1, 4).Value
                        homestarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = homestarters(1, 5).Value Then
                        homestarters(3, 5).Value = "R"
                        homestarters(1, 5).Value = "-" & homestarters(1, 5).Value
                        homestarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = homestarters(1, 6).Value Then
                        homestarters(3, 6).Value = "R"
                        homestarters(1, 6).Value = "-" & homestarters(1, 6).Value
                        homestarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = homestarters(1, 7).Value Then
                        homestarters(3, 7).Value = "R"
                        homestarters(1, 7).Value = "-" & homestarters(1, 7).Value
                        homestarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = homestarters(1, 8).Value Then
                        homestarters(3, 8).Value = "R"
                        homestarters(1, 8).Value = "-" & homestarters(1, 8).Value
                        homestarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = homestarters(1, 9).Value Then
                        homestarters(3, 9).Value = "R"
                        homestarters(1, 9).Value = "-" & homestarters(1, 9).Value
                        homestarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = homestarters(1, 10).Value Then
                        homestarters(3, 10).Value = "R"
                        homestarters(1, 10).Value = "-" & homestarters(1, 10).Value
                        homestarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()

                    End If

                    vfouls = vfouls + 1
                    vfoulssb.Text = vfouls
                    vfoulssb.Refresh()

                    vreds = vreds + 1
                    vredsb.Text = vreds.ToString
                    vredsb.Refresh()

                    vdefense = vdefense - 1
                    If vdefense < 0 Then vdefense = 0
                    ' Visitor search for the defender, with the same row range, marks and row-0
                    ' gap as the ladders above.
                    If defender = Visitorstarters(1, 1).Value Then
                        Visitorstarters(3, 1).Value = "R"
                        Visitorstarters(1, 1).Value = "-" & Visitorstarters(1, 1).Value
                        Visitorstarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = Visitorstarters(1, 2).Value Then
                        Visitorstarters(3, 2).Value = "R"
                        Visitorstarters(1, 2).Value = "-" & Visitorstarters(1, 2).Value
                        Visitorstarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = Visitorstarters(1, 3).Value Then
                        Visitorstarters(3, 3).Value = "R"
                        Visitorstarters(1, 3).Value = "-" & Visitorstarters(1, 3).Value
                        Visitorstarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = Visitorstarters(1, 4).Value Then
                        Visitorstarters(3, 4).Value = "R"
                        Visitorstarters(1, 4).Value = "-" & Visitorstarters(1, 4).Value
                        Visitorstarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = Visitorstarters(1, 5).Value Then
                        Visitorstarters(3, 5).Value = "R"
                        Visitorstarters(1, 5).Value = "-" & Visitorstarters(1, 5).Value
                        Visitorstarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = Visitorstarters(1, 6).Value Then
                        Visitorstarters(3, 6).Value = "R"
                        Visitorstarters(1, 6).Value = "-" & Visitorstarters(1, 6).Value
                        Visitorstarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = Visitorstarters(1, 7).Value Then
                        Visitorstarters(3, 7).Value = "R"
                        Visitorstarters(1, 7).Value = "-" & Visitorstarters(1, 7).Value
                        Visitorstarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = Visitorstarters(1, 8).Value Then
                        Visitorstarters(3, 8).Value = "R"
                        Visitorstarters(1, 8).Value = "-" & Visitorstarters(1, 8).Value
                        Visitorstarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = Visitorstarters(1, 9).Value Then
                        Visitorstarters(3, 9).Value = "R"
                        Visitorstarters(1, 9).Value = "-" & Visitorstarters(1, 9).Value
                        Visitorstarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = Visitorstarters(1, 10).Value Then
                        Visitorstarters(3, 10).Value = "R"
                        Visitorstarters(1, 10).Value = "-" & Visitorstarters(1, 10).Value
                        Visitorstarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()

                    End If
                End If

                ' The passer is left as it was, so the restart commentary repeats the same
                ' assistor1.
                assistor1 = assistor1
                ' DKaction is set, as in the fight and single-booking arms.
                DKaction = True
                clockrun = False
                ' One more step of stoppage for clockmotion, as in the fan arm. The fight arm adds
                ' none.
                refstoppage = refstoppage + 1
                ' The log takes pbp as first written, since nothing in this arm rewrites it after
                ' the sending-off text.
                Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
                Matchsummary.Refresh()
            ' Single booking. One foul and one yellow go to the defending side only, and cardtime
            ' runs once. No name gets a "-" and no grid cell changes.
            Case 8 To 9
                soundlongwhistle()
                ' This text is all this arm shows for the incident, since it appends nothing to
                ' Matchsummary itself.
                pbp.Text = assistor1 & " passes to " & attacker & ", who is HIT HARD by " & defender & "! There's the whistle, AND a card for the foul! Now the players are all coming together! The referee has control, so nothing more will come of this..."
                pbp.Refresh()

                ' This is the only arm that leaves the clock running. It also re-enables
                ' NEXTBUTTON and writes no Matchsummary line of its own.
                clockrun = True

                ' The visitors have the ball, so the home defender is carded. Example: hfouls 5
                ' and hyellows 1 become 6 and 2, and the visitor counts stay as they were.
                If vpossession = True Then
                    ' Only the defender is booked. The other carded slots are emptied so that no
                    ' name from an earlier incident remains in them when cardtime runs.
                    hcarded1 = defender
                    vcarded1 = ""
                    hcarded2 = ""
                    vcarded2 = ""

                    hfouls = hfouls + 1
                    ' This arm writes fouls with ToString, where the fight and double-red arms use
                    ' implicit conversion; the text shown is the same.
                    hfoulssb.Text = hfouls.ToString
                    hfoulssb.Refresh()
                    hyellows = hyellows + 1
                    hyellowsb.Text = hyellows.ToString
                    hyellowsb.Refresh()

                Else
                    ' Visitor booking when the home side attacks. Only the visitors' fouls and
                    ' yellows rise.
                    vcarded1 = defender
                    hcarded1 = ""
                    hcarded2 = ""
                    vcarded2 = ""

                    vfouls = vfouls + 1
                    vfoulssb.Text = vfouls.ToString
                    vfoulssb.Refresh()
                    vyellows = vyellows + 1
                    vyellowsb.Text = vyellows.ToString
                    vyellowsb.Refresh()

                End If
                ' Called once, after either branch has set the carded slots. At this point three
                ' of the four slots hold empty strings.
                Call cardtime()
                DKaction = True
                shooth.Visible = False
                ' Stoppage rises by one step even though the clock keeps running in this arm.
                refstoppage = refstoppage + 1
                shootv.Visible = False
                ' The attacker becomes the passer for the restart text, as in the fan arm.
                assistor1 = attacker
                ' Re-enabling also undoes the disable clockmotion applies when it offers a human
                ' side the shot from zone 8 or zone 1.
                NEXTBUTTON.Enabled = True
            ' Away chant. It has no sound, names no player and leaves refstoppage alone. It reads
            ' vraw(0) and changes vdefense regardless of vpossession, so the visitors get the lift
            ' whoever has the ball.
            Case 10 To 11
                ' SelectedIndex 1 chooses the neutral-site wording. Only the text differs, and the
                ' defense gain is the same either way.
                If Intro.ComboBox3.SelectedIndex = 1 Then
                    pbp.Text = "Quite a few " & vraw(0) & " supporters have ventured to this neutral site, and they're chanting the team song to fire up the team!"
                Else
                    pbp.Text = "A small cadre of away fans are chanting the team song of " & vraw(0) & "! This should light a fire under them!"
                End If
                pbp.Refresh()
                vdefense = vdefense + 1
                ' Crowd support raises the visitors' defense by one, capped at 7. Together with
                ' the floor of 0 used elsewhere here, this keeps the value within 0 to 7 in this
                ' routine. Example: 6 becomes 7, and 7 stays 7.
                If vdefense > 7 Then vdefense = 7
                clockrun = False
                Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
                Matchsummary.Refresh()
                ' The chant arms set FACrollaction instead of the action flags the foul arms use,
                ' clear comingofffreekick and re-enable NEXTBUTTON.
                FACrollaction = True
                ' Only the two chant arms clear comingofffreekick in this routine.
                comingofffreekick = False
                ' Re-enabled as in the single-booking arm, which clears any disable clockmotion
                ' set for a zone 8 or zone 1 shot offer.
                NEXTBUTTON.Enabled = True
            ' Home chant. It covers three rolls against the away chant's two, so it is the
            ' likelier of the two, and it raises hdefense whichever side has the ball.
            Case 12 To 14
                If Intro.ComboBox3.SelectedIndex = 1 Then
                    pbp.Text = "Although we're at a neutral site, quite a few " & hraw(0) & " supporters made the trip, and they're chanting the team song to energize the team!"
                Else
                    pbp.Text = "Listen to this home crowd, chanting the team song of " & hraw(0) & "! You can feel the energy going into this team!"
                End If
                pbp.Refresh()
                ' Example: hdefense 6 becomes 7; a later home injury or red in this routine would
                ' bring it back to 6.
                hdefense = hdefense + 1
                ' Same cap of 7 for the home side. Example: 7 stays 7.
                If hdefense > 7 Then hdefense = 7
                clockrun = False
                Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
                Matchsummary.Refresh()
                ' Because FACrollaction is left True, a following clockmotion call can offer the
                ' shot again if the side with the ball is in its shooting zones and the other
                ' conditions it tests hold.
                FACrollaction = True
                comingofffreekick = False
                NEXTBUTTON.Enabled = True
            ' Season-ending injury. One player's name gets the "-" prefix and his side loses one
            ' defense. Both sides are then offered a substitution, and CPU substitutions wait
            ' until the incident is logged.
            Case 15 To 17
                shooth.Visible = False
                shootv.Visible = False


                ' The long whistle plays here and again inside each branch below. playsound stops
                ' the current sound before starting the next, so the second call restarts the
                ' whistle rather than layering a second one.
                soundlongwhistle()
                ' Within this arm, a roll of 15 injures the defender and 16 or 17 injures the
                ' attacker, so the defender is hurt in one of three rolls that land here.
                If primdice = 15 Then
                    soundlongwhistle()
                    ' The commentary is written before the grid is marked and is logged later in
                    ' this arm together with the clock text.
                    pbp.Text = assistor1 & " passes to " & attacker & ", who collides with " & defender & ", and " & defender & " goes down hard! Physio is sprinting out, but it looks like a broken leg, and " & defender & " will miss the rest of the season!"
                    IDKaction = True


                    ' The visitors have the ball, so the hurt defender belongs to the home side.
                    If vpossession = True Then
                        ' The injured player's team loses one defense, floored at 0, before the
                        ' grid is marked.
                        hdefense = hdefense - 1
                        If hdefense < 0 Then hdefense = 0
                        If defender = homestarters(1, 1).Value Then
                            ' An injury marks column 3 by prefixing "-" to whatever it already
                            ' held, where a red card overwrites it with "R". That keeps the two
                            ' outcomes apart in the grid. Like the red-card search, only rows 1
                            ' through 10 are compared. Unlike it, no scoring-summary line is
                            ' written for an injury.
                            homestarters(3, 1).Value = "-" & homestarters(3, 1).Value
                            ' As with a red card, the "-" on the name keeps the player out of
                            ' later draws and namings by the play code.
                            homestarters(1, 1).Value = "-" & homestarters(1, 1).Value
                            homestarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = homestarters(1, 2).Value Then
                            homestarters(3, 2).Value = "-" & homestarters(3, 2).Value
                            homestarters(1, 2).Value = "-" & homestarters(1, 2).Value
                            homestarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = homestarters(1, 3).Value Then
                            homestarters(3, 3).Value = "-" & homestarters(3, 3).Value
                            homestarters(1, 3).Value = "-" & homestarters(1, 3).Value
                            homestarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = homestarters(1, 4).Value Then
                            homestarters(3, 4).Value = "-" & homestarters(3, 4).Value
                            homestarters(1, 4).Value = "-" & homestarters(1, 4).Value
                            homestarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = homestarters(1, 5).Value Then
                            homestarters(3, 5).Value = "-" & homestarters(3, 5).Value
                            homestarters(1, 5).Value = "-" & homestarters(1, 5).Value
                            homestarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = homestarters(1, 6).Value Then
                            homestarters(3, 6).Value = "-" & homestarters(3, 6).Value
                            homestarters(1, 6).Value = "-" & homestarters(1, 6).Value
                            homestarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = homestarters(1, 7).Value Then
                            homestarters(3, 7).Value = "-" & homestarters(3, 7).Value
                            homestarters(1, 7).Value = "-" & homestarters(1, 7).Value
                            homestarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = homestarters(1, 8).Value Then
                            homestarters(3, 8).Value = "-" & homestarters(3, 8).Value
                            homestarters(1, 8).Value = "-" & homestarters(1, 8).Value
                            homestarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = homestarters(1, 9).Value Then
                            homestarters(3, 9).Value = "-" & homestarters(3, 9).Value
                            homestarters(1, 9).Value = "-" & homestarters(1, 9).Value
                            homestarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = homestarters(1, 10).Value Then
                            homestarters(3, 10).Value = "-" & homestarters(3, 10).Value
                            homestarters(1, 10).Value = "-" & homestarters(1, 10).Value
                            homestarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        End If
                        ' One refresh after the search covers whichever row was marked. No refresh
                        ' follows a name that matched no row.
                        homestarters.Refresh()

                    Else
                        ' The visitors defend in this branch, so the injured defender is searched
                        ' in the visitor grid.
                        vdefense = vdefense - 1
                        If vdefense < 0 Then vdefense = 0
                        ' The visitor ladder puts the same three marks on each row, and the first
                        ' row that matches wins.
                        If defender = Visitorstarters(1, 1).Value Then
                            Visitorstarters(3, 1).Value = "-" & Visitorstarters(3, 1).Value
                            Visitorstarters(1, 1).Value = "-" & Visitorstarters(1, 1).Value
                            Visitorstarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = Visitorstarters(1, 2).Value Then
                            Visitorstarters(3, 2).Value = "-" & Visitorstarters(3, 2).Value
                            Visitorstarters(1, 2).Value = "-" & Visitorstarters(1, 2).Value
                            Visitorstarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = Visitorstarters(1, 3).Value Then
                            Visitorstarters(3, 3).Value = "-" & Visitorstarters(3, 3).Value
                            Visitorstarters(1, 3).Value = "-" & Visitorstarters(1, 3).Value
                            Visitorstarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = Visitorstarters(1, 4).Value Then
                            Visitorstarters(3, 4).Value = "-" & Visitorstarters(3, 4).Value
                            Visitorstarters(1, 4).Value = "-" & Visitorstarters(1, 4).Value
                            Visitorstarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = Visitorstarters(1, 5).Value Then
                            Visitorstarters(3, 5).Value = "-" & Visitorstarters(3, 5).Value
                            Visitorstarters(1, 5).Value = "-" & Visitorstarters(1, 5).Value
                            Visitorstarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = Visitorstarters(1, 6).Value Then
                            Visitorstarters(3, 6).Value = "-" & Visitorstarters(3, 6).Value
                            Visitorstarters(1, 6).Value = "-" & Visitorstarters(1, 6).Value
                            Visitorstarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = Visitorstarters(1, 7).Value Then
                            Visitorstarters(3, 7).Value = "-" & Visitorstarters(3, 7).Value
                            Visitorstarters(1, 7).Value = "-" & Visitorstarters(1, 7).Value
                            Visitorstarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = Visitorstarters(1, 8).Value Then
                            Visitorstarters(3, 8).Value = "-" & Visitorstarters(3, 8).Value
                            Visitorstarters(1, 8).Value = "-" & Visitorstarters(1, 8).Value
                            Visitorstarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = Visitorstarters(1, 9).Value Then
                            Visitorstarters(3, 9).Value = "-" & Visitorstarters(3, 9).Value
                            Visitorstarters(1, 9).Value = "-" & Visitorstarters(1, 9).Value
                            Visitorstarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = Visitorstarters(1, 10).Value Then
                            Visitorstarters(3, 10).Value = "-" & Visitorstarters(3, 10).Value
                            Visitorstarters(1, 10).Value = "-" & Visitorstarters(1, 10).Value
                            Visitorstarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        End If
                        ' This refresh comes after End If, so it runs whether or not a row
                        ' matched.
                        Visitorstarters.Refresh()
                    End If
                    ' A substitution is offered to both sides, not only the injured player's side.
                    ' The check below is an exact text comparison. Any other label text, including
                    ' a zero count worded differently, is treated as having substitutions left.
                    vsubbutton.Visible = True
                    ' With no substitutions left, the button is hidden and both grids lose their
                    ' selection, so no stale row stays highlighted.
                    If vsubstitutes.Text = "Substitutions remaining: 0" Then
                        ' With no substitutions left the button is hidden. Taken with the CPU test
                        ' below, the button ends up visible only for a human side that still has
                        ' substitutions.
                        vsubbutton.Visible = False
                        Visitorbench.ClearSelection()
                        Visitorstarters.ClearSelection()
                    Else
                        Visitorbench.ClearSelection()
                        ' Both grids lose their selection even when substitutions remain, so the
                        ' human preselection below starts from nothing.
                        Visitorstarters.ClearSelection()

                        ' For a CPU side this only raises vautosubtime and hides the button. The
                        ' actual auto-sub runs further down, after the incident has been logged to
                        ' Matchsummary.
                        If V_CONTROL.Text = "CPU" Then
                            ' A CPU side never sees the button.
                            vsubbutton.Visible = False
                            vautosubtime = True
                        Else

                            ' Preselects the last searched starter row and the first bench row for
                            ' the human player. Rows(10) needs at least eleven starter rows and
                            ' Rows(0) at least one bench row, or the indexer throws.
                            Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                            ' Starter row 10 is the last row the injury search compares, and bench
                            ' row 0 is the first bench row listed.
                            Visitorbench.CurrentCell = Visitorbench(1, 0)
                            Visitorstarters.Rows(10).Selected = True
                            Visitorbench.Rows(0).Selected = True
                        End If
                    End If

                    ' The home side is offered a substitution under the same rules, even when the
                    ' injured player is a visitor.
                    hsubbutton.Visible = True
                    ' The home label gets the same exact-text test; a CPU home side again only has
                    ' its flag raised here.
                    If hsubstitutes.Text = "Substitutions remaining: 0" Then
                        hsubbutton.Visible = False
                        homebench.ClearSelection()
                        homestarters.ClearSelection()
                    Else
                        homebench.ClearSelection()
                        homestarters.ClearSelection()

                        If H_CONTROL.Text = "CPU" Then
                            hsubbutton.Visible = False
                            hautosubtime = True
                        Else
                            homestarters.CurrentCell = homestarters(1, 10)
                            homebench.CurrentCell = homebench(1, 0)
                            homestarters.Rows(10).Selected = True
                            homebench.Rows(0).Selected = True
                        End If


                    End If
                Else
                    soundlongwhistle()
                    ' Mirrors the defender case, with the attacker as the injured player. With
                    ' vpossession True that player is searched in the visitor grid.
                    pbp.Text = assistor1 & " passes to " & attacker & ", who collides with " & defender & ", and " & attacker & " goes down hard! Physio is sprinting out, but it looks like a broken leg, and " & attacker & " will miss the rest of the season!"
                    IDKaction = True

                    ' The attacking side loses one defense, floored at 0, before its grid is
                    ' searched.
                    If vpossession = True Then
                        ' The attacker is a visitor here, so the visitors lose the defense point.
                        ' Example: vdefense 4 becomes 3.
                        vdefense = vdefense - 1
                        If vdefense < 0 Then vdefense = 0
                        If attacker = Visitorstarters(1, 1).Value Then
                            Visitorstarters(3, 1).Value = "-" & Visitorstarters(3, 1).Value
                            Visitorstarters(1, 1).Value = "-" & Visitorstarters(1, 1).Value
                            Visitorstarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = Visitorstarters(1, 2).Value Then
                            Visitorstarters(3, 2).Value = "-" & Visitorstarters(3, 2).Value
                            Visitorstarters(1, 2).Value = "-" & Visitorstarters(1, 2).Value
                            Visitorstarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = Visitorstarters(1, 3).Value Then
                            Visitorstarters(3, 3).Value = "-" & Visitorstarters(3, 3).Value
                            Visitorstarters(1, 3).Value = "-" & Visitorstarters(1, 3).Value
                            Visitorstarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = Visitorstarters(1, 4).Value Then
                            Visitorstarters(3, 4).Value = "-" & Visitorstarters(3, 4).Value
                            Visitorstarters(1, 4).Value = "-" & Visitorstarters(1, 4).Value
                            Visitorstarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = Visitorstarters(1, 5).Value Then
                            Visitorstarters(3, 5).Value = "-" & Visitorstarters(3, 5).Value
                            Visitorstarters(1, 5).Value = "-" & Visitorstarters(1, 5).Value
                            Visitorstarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = Visitorstarters(1, 6).Value Then
                            Visitorstarters(3, 6).Value = "-" & Visitorstarters(3, 6).Value
                            Visitorstarters(1, 6).Value = "-" & Visitorstarters(1, 6).Value
                            Visitorstarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = Visitorstarters(1, 7).Value Then
                            Visitorstarters(3, 7).Value = "-" & Visitorstarters(3, 7).Value
                            Visitorstarters(1, 7).Value = "-" & Visitorstarters(1, 7).Value
                            Visitorstarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = Visitorstarters(1, 8).Value Then
                            Visitorstarters(3, 8).Value = "-" & Visitorstarters(3, 8).Value
                            Visitorstarters(1, 8).Value = "-" & Visitorstarters(1, 8).Value
                            Visitorstarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = Visitorstarters(1, 9).Value Then
                            Visitorstarters(3, 9).Value = "-" & Visitorstarters(3, 9).Value
                            Visitorstarters(1, 9).Value = "-" & Visitorstarters(1, 9).Value
                            Visitorstarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = Visitorstarters(1, 10).Value Then
                            Visitorstarters(3, 10).Value = "-" & Visitorstarters(3, 10).Value
                            Visitorstarters(1, 10).Value = "-" & Visitorstarters(1, 10).Value
                            Visitorstarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        End If
                        ' Refreshed whether or not the attacker matched a row.
                        Visitorstarters.Refresh()
                    Else
                        ' The home side has the ball, so the hurt attacker is a home player and
                        ' hdefense drops, floored at 0.
                        hdefense = hdefense - 1
                        If hdefense < 0 Then hdefense = 0
                        If attacker = homestarters(1, 1).Value Then
                            homestarters(3, 1).Value = "-" & homestarters(3, 1).Value
                            homestarters(1, 1).Value = "-" & homestarters(1, 1).Value
                            homestarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = homestarters(1, 2).Value Then
                            homestarters(3, 2).Value = "-" & homestarters(3, 2).Value
                            homestarters(1, 2).Value = "-" & homestarters(1, 2).Value
                            homestarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = homestarters(1, 3).Value Then
                            homestarters(3, 3).Value = "-" & homestarters(3, 3).Value
                            homestarters(1, 3).Value = "-" & homestarters(1, 3).Value
                            homestarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = homestarters(1, 4).Value Then
                            homestarters(3, 4).Value = "-" & homestarters(3, 4).Value
                            homestarters(1, 4).Value = "-" & homestarters(1, 4).Value
                            homestarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = homestarters(1, 5).Value Then
                            homestarters(3, 5).Value = "-" & homestarters(3, 5).Value
                            homestarters(1, 5).Value = "-" & homestarters(1, 5).Value
                            homestarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = homestarters(1, 6).Value Then
                            homestarters(3, 6).Value = "-" & homestarters(3, 6).Value
                            homestarters(1, 6).Value = "-" & homestarters(1, 6).Value
                            homestarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = homestarters(1, 7).Value Then
                            homestarters(3, 7).Value = "-" & homestarters(3, 7).Value
                            homestarters(1, 7).Value = "-" & homestarters(1, 7).Value
                            homestarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = homestarters(1, 8).Value Then
                            homestarters(3, 8).Value = "-" & homestarters(3, 8).Value
                            homestarters(1, 8).Value = "-" & homestarters(1, 8).Value
                            homestarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = homestarters(1, 9).Value Then
                            homestarters(3, 9).Value = "-" & homestarters(3, 9).Value
                            homestarters(1, 9).Value = "-" & homestarters(1, 9).Value
                            homestarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = homestarters(1, 10).Value Then
                            homestarters(3, 10).Value = "-" & homestarters(3, 10).Value
                            homestarters(1, 10).Value = "-" & homestarters(1, 10).Value
                            homestarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        End If
                        homestarters.Refresh()
                    End If
                    ' Substitution offers repeat for both sides exactly as in the defender case.
                    vsubbutton.Visible = True
                    If vsubstitutes.Text = "Substitutions remaining: 0" Then
                        vsubbutton.Visible = False
                        Visitorbench.ClearSelection()
                        Visitorstarters.ClearSelection()
                    Else
                        Visitorbench.ClearSelection()
                        Visitorstarters.ClearSelection()

                        If V_CONTROL.Text = "CPU" Then
                            vsubbutton.Visible = False
                            vautosubtime = True
                        Else

                            Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                            Visitorbench.CurrentCell = Visitorbench(1, 0)
                            Visitorstarters.Rows(10).Selected = True
                            Visitorbench.Rows(0).Selected = True
                        End If
                    End If

                    hsubbutton.Visible = True
                    If hsubstitutes.Text = "Substitutions remaining: 0" Then
                        hsubbutton.Visible = False
                        homebench.ClearSelection()
                        homestarters.ClearSelection()
                    Else
                        homebench.ClearSelection()
                        homestarters.ClearSelection()

                        If H_CONTROL.Text = "CPU" Then
                            hsubbutton.Visible = False
                            hautosubtime = True
                        Else
                            homestarters.CurrentCell = homestarters(1, 10)
                            homebench.CurrentCell = homebench(1, 0)
                            homestarters.Rows(10).Selected = True
                            homebench.Rows(0).Selected = True
                        End If


                    End If

                End If
                ' A second refresh after the grids change keeps the commentary on screen.
                pbp.Refresh()
                ' IDKaction is set again after the branches, so the arm ends with it True on
                ' either path.
                IDKaction = True
                refstoppage = refstoppage + 1
                clockrun = False
                ' Logged before any deferred substitution runs, so this line holds the injury text
                ' as written above.
                Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
                Matchsummary.Refresh()
                ' Deferred CPU substitutions run here, visitors before home. Each flag is cleared
                ' before its call, so it cannot carry into the next incident. NEXTBUTTON stays
                ' disabled while the calls run and is enabled again after both return.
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

                ' Enabled unconditionally, so NEXTBUTTON ends enabled whether or not an auto-sub
                ' ran.
                NEXTBUTTON.Enabled = True

            ' Shorter injury. The grid marks and defense loss are the same as in the season-ending
            ' arm, but CPU substitutions run at once and the arm ends by setting DKaction.
            Case 18 To 19
                ' dl appears only in the commentary as the number of games missed. Nothing in this
                ' routine stores it or applies it to the player.
                Dim dl As Integer = Dice.Next(2, 13)
                shooth.Visible = False
                shootv.Visible = False


                soundlongwhistle()
                ' A roll of 18 injures the defender and 19 the attacker, an even split between the
                ' two.
                If primdice = 18 Then
                    soundlongwhistle()
                    pbp.Text = assistor1 & " passes to " & attacker & ", who collides with " & defender & ", and " & defender & " goes down hard! Physio is sprinting out, but it looks like " & defender & " will be out a while, perhaps " & dl & " games..."
                    IDKaction = True


                    ' The defending side loses one defense, floored at 0. The grid search and
                    ' marks match the season-ending injury arm.
                    If vpossession = True Then
                        ' Example: hdefense 0 stays 0 when a home defender is hurt and the side
                        ' has no defense left to lose.
                        hdefense = hdefense - 1
                        If hdefense < 0 Then hdefense = 0
                        If defender = homestarters(1, 1).Value Then
                            homestarters(3, 1).Value = "-" & homestarters(3, 1).Value
                            homestarters(1, 1).Value = "-" & homestarters(1, 1).Value
                            homestarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = homestarters(1, 2).Value Then
                            homestarters(3, 2).Value = "-" & homestarters(3, 2).Value
                            homestarters(1, 2).Value = "-" & homestarters(1, 2).Value
                            homestarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = homestarters(1, 3).Value Then
                            homestarters(3, 3).Value = "-" & homestarters(3, 3).Value
                            homestarters(1, 3).Value = "-" & homestarters(1, 3).Value
                            homestarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = homestarters(1, 4).Value Then
                            homestarters(3, 4).Value = "-" & homestarters(3, 4).Value
                            homestarters(1, 4).Value = "-" & homestarters(1, 4).Value
                            homestarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = homestarters(1, 5).Value Then
                            homestarters(3, 5).Value = "-" & homestarters(3, 5).Value
                            homestarters(1, 5).Value = "-" & homestarters(1, 5).Value
                            homestarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = homestarters(1, 6).Value Then
                            homestarters(3, 6).Value = "-" & homestarters(3, 6).Value
                            homestarters(1, 6).Value = "-" & homestarters(1, 6).Value
                            homestarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = homestarters(1, 7).Value Then
                            homestarters(3, 7).Value = "-" & homestarters(3, 7).Value
                            homestarters(1, 7).Value = "-" & homestarters(1, 7).Value
                            homestarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = homestarters(1, 8).Value Then
                            homestarters(3, 8).Value = "-" & homestarters(3, 8).Value
                            homestarters(1, 8).Value = "-" & homestarters(1, 8).Value
                            homestarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = homestarters(1, 9).Value Then
                            homestarters(3, 9).Value = "-" & homestarters(3, 9).Value
                            homestarters(1, 9).Value = "-" & homestarters(1, 9).Value
                            homestarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = homestarters(1, 10).Value Then
                            homestarters(3, 10).Value = "-" & homestarters(3, 10).Value
                            homestarters(1, 10).Value = "-" & homestarters(1, 10).Value
                            homestarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        End If
                        ' Refreshed after the search in every case, matched or not.
                        homestarters.Refresh()

                    Else
                        vdefense = vdefense - 1
                        If vdefense < 0 Then vdefense = 0
                        If defender = Visitorstarters(1, 1).Value Then
                            Visitorstarters(3, 1).Value = "-" & Visitorstarters(3, 1).Value
                            Visitorstarters(1, 1).Value = "-" & Visitorstarters(1, 1).Value
                            Visitorstarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = Visitorstarters(1, 2).Value Then
                            Visitorstarters(3, 2).Value = "-" & Visitorstarters(3, 2).Value
                            Visitorstarters(1, 2).Value = "-" & Visitorstarters(1, 2).Value
                            Visitorstarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = Visitorstarters(1, 3).Value Then
                            Visitorstarters(3, 3).Value = "-" & Visitorstarters(3, 3).Value
                            Visitorstarters(1, 3).Value = "-" & Visitorstarters(1, 3).Value
                            Visitorstarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = Visitorstarters(1, 4).Value Then
                            Visitorstarters(3, 4).Value = "-" & Visitorstarters(3, 4).Value
                            Visitorstarters(1, 4).Value = "-" & Visitorstarters(1, 4).Value
                            Visitorstarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = Visitorstarters(1, 5).Value Then
                            Visitorstarters(3, 5).Value = "-" & Visitorstarters(3, 5).Value
                            Visitorstarters(1, 5).Value = "-" & Visitorstarters(1, 5).Value
                            Visitorstarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = Visitorstarters(1, 6).Value Then
                            Visitorstarters(3, 6).Value = "-" & Visitorstarters(3, 6).Value
                            Visitorstarters(1, 6).Value = "-" & Visitorstarters(1, 6).Value
                            Visitorstarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = Visitorstarters(1, 7).Value Then
                            Visitorstarters(3, 7).Value = "-" & Visitorstarters(3, 7).Value
                            Visitorstarters(1, 7).Value = "-" & Visitorstarters(1, 7).Value
                            Visitorstarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = Visitorstarters(1, 8).Value Then
                            Visitorstarters(3, 8).Value = "-" & Visitorstarters(3, 8).Value
                            Visitorstarters(1, 8).Value = "-" & Visitorstarters(1, 8).Value
                            Visitorstarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = Visitorstarters(1, 9).Value Then
                            Visitorstarters(3, 9).Value = "-" & Visitorstarters(3, 9).Value
                            Visitorstarters(1, 9).Value = "-" & Visitorstarters(1, 9).Value
                            Visitorstarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = Visitorstarters(1, 10).Value Then
                            Visitorstarters(3, 10).Value = "-" & Visitorstarters(3, 10).Value
                            Visitorstarters(1, 10).Value = "-" & Visitorstarters(1, 10).Value
                            Visitorstarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        End If
                        Visitorstarters.Refresh()
                    End If
                    ' Both sides are offered a substitution here as well, checked by the same
                    ' exact label text.
                    vsubbutton.Visible = True
                    If vsubstitutes.Text = "Substitutions remaining: 0" Then
                        vsubbutton.Visible = False
                        Visitorbench.ClearSelection()
                        Visitorstarters.ClearSelection()
                    Else
                        Visitorbench.ClearSelection()
                        Visitorstarters.ClearSelection()

                        ' Here the CPU substitution runs at once, before the home side is checked
                        ' and before the incident is appended to Matchsummary. That differs from
                        ' the deferred flag used for season-ending injuries. The log line below
                        ' takes pbp.Text as it stands after vautosub returns.
                        If V_CONTROL.Text = "CPU" Then
                            ' NEXTBUTTON stays disabled while vautosub runs and is only re-enabled
                            ' at the end of the arm, after the home side has been checked.
                            NEXTBUTTON.Enabled = False
                            vsubbutton.Visible = False
                            vautosub()
                        Else

                            Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                            Visitorbench.CurrentCell = Visitorbench(1, 0)
                            Visitorstarters.Rows(10).Selected = True
                            Visitorbench.Rows(0).Selected = True
                        End If
                    End If

                    ' Home side offer, with the CPU substitution running at once as for the
                    ' visitors.
                    hsubbutton.Visible = True
                    If hsubstitutes.Text = "Substitutions remaining: 0" Then
                        hsubbutton.Visible = False
                        homebench.ClearSelection()
                        homestarters.ClearSelection()
                    Else
                        homebench.ClearSelection()
                        homestarters.ClearSelection()

                        ' Same immediate call for the home side. It runs after any visitor
                        ' auto-sub above has already returned.
                        If H_CONTROL.Text = "CPU" Then
                            NEXTBUTTON.Enabled = False
                            hsubbutton.Visible = False
                            hautosub()
                        Else
                            homestarters.CurrentCell = homestarters(1, 10)
                            homebench.CurrentCell = homebench(1, 0)
                            homestarters.Rows(10).Selected = True
                            homebench.Rows(0).Selected = True
                        End If

                    End If
                Else
                    ' Mirrors the defender case, with the attacker as the injured player. dl is
                    ' the same value in either wording.
                    soundlongwhistle()
                    pbp.Text = assistor1 & " passes to " & attacker & ", who collides with " & defender & ", and " & attacker & " goes down hard! Physio is sprinting out, but it looks like " & attacker & " will be out a while, perhaps " & dl & " games..."
                    IDKaction = True

                    ' Attacker hurt with the visitors in possession, so the visitor grid is
                    ' searched and vdefense drops, floored at 0.
                    If vpossession = True Then
                        vdefense = vdefense - 1
                        If vdefense < 0 Then vdefense = 0
                        If attacker = Visitorstarters(1, 1).Value Then
                            Visitorstarters(3, 1).Value = "-" & Visitorstarters(3, 1).Value
                            Visitorstarters(1, 1).Value = "-" & Visitorstarters(1, 1).Value
                            Visitorstarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = Visitorstarters(1, 2).Value Then
                            Visitorstarters(3, 2).Value = "-" & Visitorstarters(3, 2).Value
                            Visitorstarters(1, 2).Value = "-" & Visitorstarters(1, 2).Value
                            Visitorstarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = Visitorstarters(1, 3).Value Then
                            Visitorstarters(3, 3).Value = "-" & Visitorstarters(3, 3).Value
                            Visitorstarters(1, 3).Value = "-" & Visitorstarters(1, 3).Value
                            Visitorstarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = Visitorstarters(1, 4).Value Then
                            Visitorstarters(3, 4).Value = "-" & Visitorstarters(3, 4).Value
                            Visitorstarters(1, 4).Value = "-" & Visitorstarters(1, 4).Value
                            Visitorstarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = Visitorstarters(1, 5).Value Then
                            Visitorstarters(3, 5).Value = "-" & Visitorstarters(3, 5).Value
                            Visitorstarters(1, 5).Value = "-" & Visitorstarters(1, 5).Value
                            Visitorstarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = Visitorstarters(1, 6).Value Then
                            Visitorstarters(3, 6).Value = "-" & Visitorstarters(3, 6).Value
                            Visitorstarters(1, 6).Value = "-" & Visitorstarters(1, 6).Value
                            Visitorstarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = Visitorstarters(1, 7).Value Then
                            Visitorstarters(3, 7).Value = "-" & Visitorstarters(3, 7).Value
                            Visitorstarters(1, 7).Value = "-" & Visitorstarters(1, 7).Value
                            Visitorstarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = Visitorstarters(1, 8).Value Then
                            Visitorstarters(3, 8).Value = "-" & Visitorstarters(3, 8).Value
                            Visitorstarters(1, 8).Value = "-" & Visitorstarters(1, 8).Value
                            Visitorstarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = Visitorstarters(1, 9).Value Then
                            Visitorstarters(3, 9).Value = "-" & Visitorstarters(3, 9).Value
                            Visitorstarters(1, 9).Value = "-" & Visitorstarters(1, 9).Value
                            Visitorstarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = Visitorstarters(1, 10).Value Then
                            Visitorstarters(3, 10).Value = "-" & Visitorstarters(3, 10).Value
                            Visitorstarters(1, 10).Value = "-" & Visitorstarters(1, 10).Value
                            Visitorstarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        End If
                        Visitorstarters.Refresh()
                    Else
                        ' Home attacker hurt, so hdefense drops, floored at 0, before the home
                        ' grid is searched.
                        hdefense = hdefense - 1
                        If hdefense < 0 Then hdefense = 0
                        If attacker = homestarters(1, 1).Value Then
                            homestarters(3, 1).Value = "-" & homestarters(3, 1).Value
                            homestarters(1, 1).Value = "-" & homestarters(1, 1).Value
                            homestarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = homestarters(1, 2).Value Then
                            homestarters(3, 2).Value = "-" & homestarters(3, 2).Value
                            homestarters(1, 2).Value = "-" & homestarters(1, 2).Value
                            homestarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = homestarters(1, 3).Value Then
                            homestarters(3, 3).Value = "-" & homestarters(3, 3).Value
                            homestarters(1, 3).Value = "-" & homestarters(1, 3).Value
                            homestarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = homestarters(1, 4).Value Then
                            homestarters(3, 4).Value = "-" & homestarters(3, 4).Value
                            homestarters(1, 4).Value = "-" & homestarters(1, 4).Value
                            homestarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = homestarters(1, 5).Value Then
                            homestarters(3, 5).Value = "-" & homestarters(3, 5).Value
                            homestarters(1, 5).Value = "-" & homestarters(1, 5).Value
                            homestarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = homestarters(1, 6).Value Then
                            homestarters(3, 6).Value = "-" & homestarters(3, 6).Value
                            homestarters(1, 6).Value = "-" & homestarters(1, 6).Value
                            homestarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = homestarters(1, 7).Value Then
                            homestarters(3, 7).Value = "-" & homestarters(3, 7).Value
                            homestarters(1, 7).Value = "-" & homestarters(1, 7).Value
                            homestarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = homestarters(1, 8).Value Then
                            homestarters(3, 8).Value = "-" & homestarters(3, 8).Value
                            homestarters(1, 8).Value = "-" & homestarters(1, 8).Value
                            homestarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = homestarters(1, 9).Value Then
                            homestarters(3, 9).Value = "-" & homestarters(3, 9).Value
                            homestarters(1, 9).Value = "-" & homestarters(1, 9).Value
                            homestarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf attacker = homestarters(1, 10).Value Then
                            homestarters(3, 10).Value = "-" & homestarters(3, 10).Value
                            homestarters(1, 10).Value = "-" & homestarters(1, 10).Value
                            homestarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        End If
                        homestarters.Refresh()
                    End If
                    ' Substitution offers for both sides repeat exactly as in the defender case,
                    ' including the immediate CPU call.
                    vsubbutton.Visible = True
                    If vsubstitutes.Text = "Substitutions remaining: 0" Then
                        vsubbutton.Visible = False
                        Visitorbench.ClearSelection()
                        Visitorstarters.ClearSelection()
                    Else
                        Visitorbench.ClearSelection()
                        Visitorstarters.ClearSelection()

                        If V_CONTROL.Text = "CPU" Then
                            NEXTBUTTON.Enabled = False
                            vsubbutton.Visible = False
                            vautosub()
                        Else

                            Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                            Visitorbench.CurrentCell = Visitorbench(1, 0)
                            Visitorstarters.Rows(10).Selected = True
                            Visitorbench.Rows(0).Selected = True
                        End If
                    End If

                    hsubbutton.Visible = True
                    If hsubstitutes.Text = "Substitutions remaining: 0" Then
                        hsubbutton.Visible = False
                        homebench.ClearSelection()
                        homestarters.ClearSelection()
                    Else
                        homebench.ClearSelection()
                        homestarters.ClearSelection()

                        If H_CONTROL.Text = "CPU" Then
                            NEXTBUTTON.Enabled = False
                            hsubbutton.Visible = False
                            hautosub()
                        Else
                            homestarters.CurrentCell = homestarters(1, 10)
                            homebench.CurrentCell = homebench(1, 0)
                            homestarters.Rows(10).Selected = True
                            homebench.Rows(0).Selected = True
                        End If

                    End If

                End If
                ' Refreshed after any auto-sub has returned, so pbp is redrawn with its current
                ' text before it is logged.
                pbp.Refresh()
                ' This arm finishes by setting DKaction, while the season-ending injury arm
                ' finishes with IDKaction. Both arms set IDKaction on the way.
                DKaction = True
                ' A shorter injury adds one step of stoppage, the same as a season-ending one.
                refstoppage = refstoppage + 1
                clockrun = False
                Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
                Matchsummary.Refresh()
                ' Enabled last, after any immediate auto-sub has returned, so the user can go on
                ' to the next step.
                NEXTBUTTON.Enabled = True


        End Select
    End Sub
End Class
