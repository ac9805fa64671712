' Resolves one corner kick in the match simulation. One random draw picks the result: a keeper
' catch, a goal, an own goal, a shot setup, a save that gives another corner, a pass back out, a
' clearance, or a goal-kick stoppage that may include an injury. A second draw only picks one of
' five commentary lines. The method depends on form state set before it is called: the names
' cornerkeeper, cornerattacker and cornerdefender, and vpossession, where True means the visitors
' are taking the corner. Depending on the branch it updates the play-by-play box, team statistics
' and scoreboard labels, the field image and zone, possession (through balltohom or balltovis),
' the scoring and match summaries, and substitution controls. It then leaves flags such as
' savekick, shotaction, corneraction, FACrollaction, goalkickaction and clockrun for the rest of
' the form to act on.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Two draws drive this method: keepz chooses the outcome and postz chooses the wording. Over 1
    ''' to 36 the outcome ranges hold these counts of values: keeper catch 11, direct goal 4, own
    ''' goal 1, shot from the edge 7, save conceding another corner 3, pass back out 3, defensive
    ''' clearance 6, and the goal-kick stoppage 1. With an even draw, for example, a direct goal
    ''' comes up 4 times in 36, about 11 percent. Every branch writes pbp.Text; only some touch
    ''' statistics, possession or the summaries.
    ''' </summary>
    Public Sub cornerpost()
        ' The Case ranges below cover 1 through 36, the values Next(1, 37) yields with an
        ' exclusive upper bound, so each draw lands in exactly one branch.
        Dim keepz As Integer = Dice.Next(1, 37)
        ' postz only selects text. Each inner Select has Cases 1 to 5, and no statistic or flag
        ' depends on which line was chosen.
        Dim postz As Integer = Dice.Next(1, 6)
        Select Case keepz
            ' Keeper claims the ball. No shot, save or corner is counted here; possession passes
            ' to the defending side and the field shows that side's goalie graphic.
            Case 1 To 11
                Select Case postz
                    Case 1
                        pbp.Text = "The kick comes in... and it's CAUGHT by " & cornerkeeper & "! Very well played!"
                    Case 2
                        pbp.Text = "The kick curls in... and it's CAUGHT by the keeper! " & cornerkeeper & " holds onto it!"
                    Case 3
                        pbp.Text = "The corner sails in... and " & cornerkeeper & " pulls it out of the air! Great grab!"
                    Case 4
                        pbp.Text = "The corner sails in... and " & cornerkeeper & " makes the grab! Excellent play by the keeper!"
                    Case 5
                        pbp.Text = "The corner kick curls in... and " & cornerkeeper & " catches it! Chance denied!"
                End Select
                ' Refresh repaints the label at once, so the commentary appears before the
                ' following updates run.
                pbp.Refresh()
                ' The test is made before balltohom or balltovis runs, so zone 8 and the home
                ' goalie image follow a visitors' corner, and zone 1 and the visitors' goalie
                ' image follow a home corner.
                If vpossession = True Then
                    balltohom()
                    zone = 8
                    Field.Image = My.Resources.Resources.zonehgoalie
                    Field.Refresh()
                    ' assistor1 gets whoever ends up with the ball: the keeper here, the attacker
                    ' or the defender in the branches below.
                    assistor1 = cornerkeeper
                Else
                    balltovis()
                    zone = 1
                    Field.Image = My.Resources.Resources.zonevgoalie
                    Field.Refresh()
                    assistor1 = cornerkeeper
                End If
                ' savekick marks a pending restart for later code. clockrun is set False in this
                ' branch, while the save, pass-out and clearance branches set it True.
                savekick = True
                clockrun = False
            ' Direct goal by cornerattacker. The attacking side gets a shot, a shot on goal and a
            ' goal, and the goal is logged to both summaries.
            Case 12 To 15
                Select Case postz
                    Case 1
                        pbp.Text = "The high cross comes in... headed by " & cornerattacker & "... GOAL!!!! Into the upper corner! A marvelous strike!"
                    Case 2
                        pbp.Text = "The low cross comes in... " & cornerattacker & " dives with the header... GOAL!!!! Absolutely brilliant marksmanship!"
                    Case 3
                        pbp.Text = "The corner sails in... headed by " & cornerattacker & "... OH IT'S IN THE NET! GOAL!!! What a header from " & cornerattacker & "!"
                    Case 4
                        pbp.Text = "The corner sails in... " & cornerattacker & " and " & cornerdefender & " go up for it... AND IT'S HEADED IN! " & cornerattacker & " with the goal!"
                    Case 5
                        pbp.Text = "The corner kick curls in... and it's headed in PERFECTLY! GOAL " & cornerattacker & "!!! The keeper never moved!"
                End Select
                pbp.Refresh()
                ' vpossession True means the visitors scored, so the visitor counters and labels
                ' change; the Else branch does the same for the home side.
                If vpossession Then
                    vshots += 1
                    vsog += 1
                    vscore += 1
                    ' A visitors' goal plays the home goal sound only when Intro.ComboBox3 has
                    ' index 1 selected. A home goal plays soundhomegoal with no such check.
                    If Intro.ComboBox3.SelectedIndex = 1 Then
                        soundhomegoal()
                    Else
                        soundroadgoal()
                    End If
                    vsogsb.Text = vsog.ToString
                    ' The score labels are given the Integer directly and rely on Visual Basic's
                    ' implicit conversion to String, while the other labels call ToString. Both
                    ' produce the same text.
                    vscoresb.Text = vscore
                    vshotssb.Text = vshots.ToString
                    ' zonehgoal is shown when the visitors score and zonevgoal when the home side
                    ' scores.
                    Field.Image = My.Resources.Resources.zonehgoal
                Else
                    hshots += 1
                    hsog += 1
                    hscore += 1
                    soundhomegoal()
                    hsogsb.Text = hsog.ToString
                    hscoresb.Text = hscore
                    hshotssb.Text = hshots.ToString
                    Field.Image = My.Resources.Resources.zonevgoal
                End If
                ' In golden-goal play the goal only sets Goldengoaled. The restart flag is not
                ' raised and enablesubs is not called, so ending the match is left to whatever
                ' code reads Goldengoaled.
                If Goldengoal = True Then
                    Goldengoaled = True
                Else
                    startplay = True
                    enablesubs()
                End If
                ' goalscorer is set just before goalscoreid runs. The own-goal branch sets
                ' neither, so only a direct goal passes through goalscoreid.
                goalscorer = cornerattacker
                goalscoreid()
                ' The score is read after the increment. A visitor goal from 1 - 1, for example,
                ' appends a new line with time.Text, a tab, "2 - 1", a tab, the third vraw entry
                ' in parentheses, a tab, "GOAL", a tab and the scorer's name.
                If vpossession = True Then
                    scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & vscore.ToString & " - " & hscore.ToString & vbTab & " (" & vraw(3) & ") " & vbTab & "GOAL" & vbTab & cornerattacker)
                Else
                    scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & vscore.ToString & " - " & hscore.ToString & vbTab & " (" & hraw(3) & ") " & vbTab & "GOAL" & vbTab & cornerattacker)
                End If
                scoringsummary.Refresh()
                ' Both assist fields are emptied after the goal is recorded, so the next play
                ' begins with no assistor carried over.
                assistor1 = ""
                assistor = ""
                ' The match summary gets the same commentary the viewer saw, prefixed by the clock
                ' text and a tab.
                Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
                Matchsummary.Refresh()

                ' A pending computer substitution is handled here: the Next button is disabled and
                ' the flag is cleared before vautosub runs, so it is not handled twice.
                ' hautosubtime is handled the same way.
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
            ' Own goal by the defending player. It is counted exactly like a direct goal for the
            ' attacking side, including a shot and a shot on goal for that side, but it is
            ' credited to cornerdefender with an "(OG)" tag.
            Case 16
                Select Case postz
                    Case 1
                        pbp.Text = "The high cross comes in... OH NO! " & cornerdefender & " heads it INTO the defensive net!!! It's an own goal!"
                    Case 2
                        pbp.Text = "The low cross comes in... it's off " & cornerdefender & " and INTO THE NET for an own goal!!! DISASTER!"
                    Case 3
                        pbp.Text = "The corner sails in... headed by " & cornerdefender & "... OH IT'S IN THE NET!!! That's an own goal! Disaster!"
                    Case 4
                        pbp.Text = "The corner sails in... " & cornerattacker & " and " & cornerdefender & " go up for it... AND IT'S HEADED IN!!! An own goal off of " & cornerdefender & "!"
                    Case 5
                        pbp.Text = "The corner kick curls in... " & cornerattacker & " and " & cornerdefender & " go for it, AND IT'S HEADED IN!!! An own goal from " & cornerdefender & "! Oh my!"
                End Select
                pbp.Refresh()
                ' The counters, sound choice and field image match the direct-goal branch. The
                ' home side again gets soundhomegoal with no ComboBox3 check.
                If vpossession Then
                    vshots += 1
                    vsog += 1
                    vscore += 1
                    If Intro.ComboBox3.SelectedIndex = 1 Then
                        soundhomegoal()
                    Else
                        soundroadgoal()
                    End If
                    vsogsb.Text = vsog.ToString
                    vscoresb.Text = vscore
                    vshotssb.Text = vshots.ToString
                    Field.Image = My.Resources.Resources.zonehgoal
                Else
                    hshots += 1
                    hsog += 1
                    hscore += 1
                    hsogsb.Text = hsog.ToString
                    soundhomegoal()
                    hscoresb.Text = hscore
                    hshotssb.Text = hshots.ToString
                    Field.Image = My.Resources.Resources.zonevgoal
                End If
                ' Same golden-goal rule as a direct goal: either Goldengoaled is set, or the
                ' restart flag is raised and substitutions are enabled.
                If Goldengoal = True Then
                    Goldengoaled = True
                Else
                    startplay = True
                    enablesubs()
                End If
                ' Same scoring-summary layout as a direct goal, with the defender's name and "
                ' (OG)" in the scorer column.
                If vpossession = True Then
                    scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & vscore.ToString & " - " & hscore.ToString & vbTab & " (" & vraw(3) & ") " & vbTab & "GOAL" & vbTab & cornerdefender & " (OG)")
                Else
                    scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & vscore.ToString & " - " & hscore.ToString & vbTab & " (" & hraw(3) & ") " & vbTab & "GOAL" & vbTab & cornerdefender & " (OG)")
                End If
                scoringsummary.Refresh()
                assistor1 = ""
                assistor = ""
                Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
                Matchsummary.Refresh()
                ' Pending computer substitutions are handled as after a direct goal.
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
            ' The ball reaches an attacker away from the goal line. This branch counts nothing
            ' itself; the shot is left to later code through shotaction.
            Case 17 To 23
                Select Case postz
                    Case 1
                        pbp.Text = "The kick comes in... top of the penalty area... " & cornerattacker & " has it, turns, and FIRES!"
                    Case 2
                        pbp.Text = "It's a short corner... top of the arc... " & cornerattacker & " looks and SHOOTS!"
                    Case 3
                        pbp.Text = "Short corner, over to " & cornerattacker & " who dribbles in and takes the SHOT!"
                    Case 4
                        pbp.Text = "The corner sails in... received by " & cornerattacker & " outside the box, who SHOOTS!"
                    Case 5
                        pbp.Text = "The corner kick curls in... top of the penalty area... " & cornerattacker & " takes possession and FIRES!"
                End Select
                ' The attacker now holding the ball becomes assistor1.
                assistor1 = cornerattacker
                clockrun = False
                ' This play is logged to the match summary before any shot result exists, so the
                ' shot's own text follows as a separate line.
                Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
                Matchsummary.Refresh()

                ' shotaction is left set so the next step resolves the shot. clockrun was set
                ' False just above.
                shotaction = True

                pbp.Refresh()
                ' Zone 7 when the visitors took the corner, zone 2 when the home side did.
                ' changezonegraphic then redraws the field from that value.
                If vpossession = True Then
                    zone = 7
                Else
                    zone = 2
                End If
                changezonegraphic()
            ' The keeper saves a shot or cross and concedes another corner. The attacking side
            ' gets a shot, a shot on goal and a corner; the defending side gets a save.
            Case 24 To 26
                ' This sound plays before the commentary is set, in every wording of this outcome.
                soundhomePKgoal()
                Select Case postz
                    Case 1
                        pbp.Text = "The kick comes in... and " & cornerkeeper & " steers it around the far post! That'll be another corner!"
                    Case 2
                        pbp.Text = "The kick curls in... and it's PUNCHED away by the keeper! " & cornerkeeper & "! It's over the bar for another corner!"
                    Case 3
                        pbp.Text = "The corner sails in... headed by " & cornerattacker & "... and " & cornerkeeper & " makes the save!  It's tipped over the bar for another corner!"
                    Case 4
                        pbp.Text = "The corner sails in... headed by " & cornerattacker & "... and it's tipped wide by the keeper! They'll have another corner!"
                    Case 5
                        pbp.Text = "The corner kick curls in... headed by " & cornerattacker & "... SAVE MADE by " & cornerkeeper & "! Punched wide for another corner!"
                End Select
                pbp.Refresh()
                ' Possession is not switched in this branch, so the same side that just took the
                ' corner gets the next one counted in vcorners or hcorners.
                If vpossession Then
                    vshots += 1

                    vsog += 1
                    hsaves += 1
                    vcorners += 1
                    vcornerssb.Text = vcorners
                    hsavessb.Text = hsaves
                    vsogsb.Text = vsog.ToString
                    vshotssb.Text = vshots.ToString
                    ' The field is blanked in both branches, since the next step is another corner
                    ' rather than open play.
                    Field.Image = My.Resources.Resources.zoneblank
                Else
                    hshots += 1

                    hsog += 1
                    vsaves += 1
                    hcorners += 1
                    hcornerssb.Text = hcorners
                    vsavessb.Text = vsaves
                    hsogsb.Text = hsog.ToString
                    hshotssb.Text = hshots.ToString
                    Field.Image = My.Resources.Resources.zoneblank
                End If
                ' corneraction is left for later code to start the repeat corner. The clock keeps
                ' running in this branch.
                clockrun = True
                zone = 4.5
                corneraction = True
            ' The attacking side keeps the ball and recycles it to cornerattacker outside the box.
            ' No statistic changes.
            Case 27 To 29
                Select Case postz
                    Case 1
                        pbp.Text = "Change in strategy, they pass it back out to " & cornerattacker & ", outside the box but still in scoring range..."
                    Case 2
                        pbp.Text = "They actually make a short pass instead! " & cornerattacker & " has is in striking range..."
                    Case 3
                        pbp.Text = "Pressure from the defense forces a pass out to " & cornerattacker & ", who can pass or shoot..."
                    Case 4
                        pbp.Text = "This defense is just relentless!... they pass it out to " & cornerattacker & " instead..."
                    Case 5
                        pbp.Text = "They'll pass it out, and look for a shot elsewhere... " & cornerattacker & " has it, thinking pass or shot..."
                End Select
                pbp.Refresh()
                assistor1 = cornerattacker
                ' Same zone choice as the shot setup: 7 for a visitors' corner, 2 for a home
                ' corner.
                If vpossession = True Then
                    zone = 7
                Else
                    zone = 2
                End If
                changezonegraphic()
                ' Unlike the shot setup, the clock keeps running and FACrollaction is raised
                ' instead of shotaction.
                clockrun = True
                FACrollaction = True
            ' The defence wins the ball and possession changes. cornerdefender becomes assistor1
            ' as the new ball holder.
            Case 30 To 35
                Select Case postz
                    Case 1
                        pbp.Text = "The kick comes in... and it's HEADED out by the defense! Taken away by " & cornerdefender & "..."
                    Case 2
                        pbp.Text = "The kick curls in... and the defense heads it away!... " & cornerdefender & " comes away with it for the defense..."
                    Case 3
                        pbp.Text = "The corner sails in... " & cornerattacker & " and " & cornerdefender & " go up for it... The defender wins the challenge!  Going the other way..."
                    Case 4
                        pbp.Text = "The corner sails in... and " & cornerattacker & " MISSES on the header! " & cornerdefender & " runs it down and goes the other way..."
                    Case 5
                        pbp.Text = "The corner kick curls in... and " & cornerattacker & " MISSES on the header! " & cornerdefender & " takes it away and runs the ball upfield..."
                End Select
                pbp.Refresh()
                ' vpossession is tested before balltohom or balltovis runs, so the zone follows
                ' the side that took the corner: 7 after a visitors' corner, 2 after a home
                ' corner.
                If vpossession = True Then
                    balltohom()
                    zone = 7
                    assistor1 = cornerdefender
                Else
                    balltovis()
                    zone = 2
                    assistor1 = cornerdefender
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
            ' The ball goes out for a goal kick. Within this value a second pair of draws decides
            ' whether a player is injured and which one.
            Case 36
                ' injuryroll ranges 1 to 100, so the test below passes for 17 of its 100 values.
                ' injurysider 1 picks the attacker; 2 picks the defender.
                Dim injuryroll As Integer = Dice.Next(1, 101)
                Dim injurysider As Integer = Dice.Next(1, 3)
                ' Both shoot buttons are hidden on every path of this case.
                shooth.Visible = False
                shootv.Visible = False
                ' Injury path: the referee stops play with a long whistle and refstoppage is
                ' counted, followed by the goal-kick restart shared by both injury branches.
                If injuryroll < 18 Then
                    ' The attacker is hurt. When the visitors took the corner, the attacker is a
                    ' visitor, so the Visitorstarters grid is searched.
                    If injurysider = 1 Then
                        soundlongwhistle()
                        pbp.Text = "The corner sails in... players coming together, and everyone missed it!  That's a goal kick.  Wait, " & cornerattacker & " is down hurt, and will have to leave... " & cornerattacker & " will likely miss the next match as well."
                        refstoppage += 1
                        ' The visitor substitution button is shown first; the checks below may
                        ' hide it again.
                        vsubbutton.Visible = True
                        If vpossession Then
                            ' The injured player's side loses one point of vdefense, floored at 0
                            ' so the value never goes negative. Possession then goes to the home
                            ' side for the goal kick.
                            vdefense = vdefense - 1
                            If vdefense < 0 Then vdefense = 0
                            balltohom()
                            ' Only starter rows 1 to 10 are compared against column 1; a name in
                            ' any other row, or no match, marks nothing. Because a marked name
                            ' gains a leading "-", a player already marked no longer matches on a
                            ' later stoppage.
                            If cornerattacker = Visitorstarters.Item(1, 1).Value Then
                                ' Marking an injured starter: the name in column 1 and the value
                                ' in column 3 both get a "-" prefix (for example "X" becomes
                                ' "-X"), and the name cell is drawn in struck-out 8.25 pt
                                ' Microsoft Sans Serif.
                                Visitorstarters.Item(1, 1).Value = "-" & Visitorstarters.Item(1, 1).Value
                                Visitorstarters.Item(1, 1).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                Visitorstarters.Item(3, 1).Value = "-" & Visitorstarters.Item(3, 1).Value
                            ElseIf cornerattacker = Visitorstarters.Item(1, 2).Value Then
                                Visitorstarters.Item(1, 2).Value = "-" & Visitorstarters.Item(1, 2).Value
                                Visitorstarters.Item(1, 2).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                Visitorstarters.Item(3, 2).Value = "-" & Visitorstarters.Item(3, 2).Value
                            ElseIf cornerattacker = Visitorstarters.Item(1, 3).Value Then
                                Visitorstarters.Item(1, 3).Value = "-" & Visitorstarters.Item(1, 3).Value
                                Visitorstarters.Item(1, 3).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                Visitorstarters.Item(3, 3).Value = "-" & Visitorstarters.Item(3, 3).Value
                            ElseIf cornerattacker = Visitorstarters.Item(1, 4).Value Then
                                Visitorstarters.Item(1, 4).Value = "-" & Visitorstarters.Item(1, 4).Value
                                Visitorstarters.Item(1, 4).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                Visitorstarters.Item(3, 4).Value = "-" & Visitorstarters.Item(3, 4).Value
                            ElseIf cornerattacker = Visitorstarters.Item(1, 5).Value Then
                                Visitorstarters.Item(1, 5).Value = "-" & Visitorstarters.Item(1, 5).Value
                                Visitorstarters.Item(1, 5).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                Visitorstarters.Item(3, 5).Value = "-" & Visitorstarters.Item(3, 5).Value
                            ElseIf cornerattacker = Visitorstarters.Item(1, 6).Value Then
                                Visitorstarters.Item(1, 6).Value = "-" & Visitorstarters.Item(1, 6).Value
                                Visitorstarters.Item(1, 6).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                Visitorstarters.Item(3, 6).Value = "-" & Visitorstarters.Item(3, 6).Value
                            ElseIf cornerattacker = Visitorstarters.Item(1, 7).Value Then
                                Visitorstarters.Item(1, 7).Value = "-" & Visitorstarters.Item(1, 7).Value
                                Visitorstarters.Item(1, 7).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                Visitorstarters.Item(3, 7).Value = "-" & Visitorstarters.Item(3, 7).Value
                            ElseIf cornerattacker = Visitorstarters.Item(1, 8).Value Then
                                Visitorstarters.Item(1, 8).Value = "-" & Visitorstarters.Item(1, 8).Value
                                Visitorstarters.Item(1, 8).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                Visitorstarters.Item(3, 8).Value = "-" & Visitorstarters.Item(3, 8).Value
                            ElseIf cornerattacker = Visitorstarters.Item(1, 9).Value Then
                                Visitorstarters.Item(1, 9).Value = "-" & Visitorstarters.Item(1, 9).Value
                                Visitorstarters.Item(1, 9).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                Visitorstarters.Item(3, 9).Value = "-" & Visitorstarters.Item(3, 9).Value
                            ElseIf cornerattacker = Visitorstarters.Item(1, 10).Value Then
                                Visitorstarters.Item(1, 10).Value = "-" & Visitorstarters.Item(1, 10).Value
                                Visitorstarters.Item(1, 10).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                Visitorstarters.Item(3, 10).Value = "-" & Visitorstarters.Item(3, 10).Value
                            End If
                        Else
                            ' The home side took the corner, so its attacker is hurt. The ball
                            ' goes to the visitors, hdefense drops by one with a floor of 0, and
                            ' homestarters is searched the same way.
                            balltovis()
                            hdefense = hdefense - 1
                            If hdefense < 0 Then hdefense = 0
                            If cornerattacker = homestarters.Item(1, 1).Value Then
                                homestarters.Item(1, 1).Value = "-" & homestarters.Item(1, 1).Value
                                homestarters.Item(1, 1).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                homestarters.Item(3, 1).Value = "-" & homestarters.Item(3, 1).Value
                            ElseIf cornerattacker = homestarters.Item(1, 2).Value Then
                                homestarters.Item(1, 2).Value = "-" & homestarters.Item(1, 2).Value
                                homestarters.Item(1, 2).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                homestarters.Item(3, 2).Value = "-" & homestarters.Item(3, 2).Value
                            ElseIf cornerattacker = homestarters.Item(1, 3).Value Then
                                homestarters.Item(1, 3).Value = "-" & homestarters.Item(1, 3).Value
                                homestarters.Item(1, 3).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                homestarters.Item(3, 3).Value = "-" & homestarters.Item(3, 3).Value
                            ElseIf cornerattacker = homestarters.Item(1, 4).Value Then
                                homestarters.Item(1, 4).Value = "-" & homestarters.Item(1, 4).Value
                                homestarters.Item(1, 4).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                homestarters.Item(3, 4).Value = "-" & homestarters.Item(3, 4).Value
                            ElseIf cornerattacker = homestarters.Item(1, 5).Value Then
                                homestarters.Item(1, 5).Value = "-" & homestarters.Item(1, 5).Value
                                homestarters.Item(1, 5).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                homestarters.Item(3, 5).Value = "-" & homestarters.Item(3, 5).Value
                            ElseIf cornerattacker = homestarters.Item(1, 6).Value Then
                                homestarters.Item(1, 6).Value = "-" & homestarters.Item(1, 6).Value
                                homestarters.Item(1, 6).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                homestarters.Item(3, 6).Value = "-" & homestarters.Item(3, 6).Value
                            ElseIf cornerattacker = homestarters.Item(1, 7).Value Then
                                homestarters.Item(1, 7).Value = "-" & homestarters.Item(1, 7).Value
                                homestarters.Item(1, 7).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                homestarters.Item(3, 7).Value = "-" & homestarters.Item(3, 7).Value
                            ElseIf cornerattacker = homestarters.Item(1, 8).Value Then
                                homestarters.Item(1, 8).Value = "-" & homestarters.Item(1, 8).Value
                                homestarters.Item(1, 8).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                homestarters.Item(3, 8).Value = "-" & homestarters.Item(3, 8).Value
                            ElseIf cornerattacker = homestarters.Item(1, 9).Value Then
                                homestarters.Item(1, 9).Value = "-" & homestarters.Item(1, 9).Value
                                homestarters.Item(1, 9).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                homestarters.Item(3, 9).Value = "-" & homestarters.Item(3, 9).Value
                            ElseIf cornerattacker = homestarters.Item(1, 10).Value Then
                                homestarters.Item(1, 10).Value = "-" & homestarters.Item(1, 10).Value
                                homestarters.Item(1, 10).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                homestarters.Item(3, 10).Value = "-" & homestarters.Item(3, 10).Value
                            End If
                        End If
                        ' Both teams' substitution controls are reset, whichever player was hurt.
                        ' Exhaustion is detected only by an exact match on the label text
                        ' "Substitutions remaining: 0".
                        If vsubstitutes.Text = "Substitutions remaining: 0" Then
                            vsubbutton.Visible = False
                            Visitorbench.ClearSelection()
                            Visitorstarters.ClearSelection()
                        Else
                            Visitorbench.ClearSelection()
                            Visitorstarters.ClearSelection()
                            ' A side whose control label reads "CPU" gets no button; vautosubtime
                            ' is raised and handled after the stoppage text is logged below.
                            If V_CONTROL.Text = "CPU" Then
                                vsubbutton.Visible = False
                                vautosubtime = True
                            Else
                                ' For a human-controlled side, starter row 10 and bench row 0 are
                                ' pre-selected so the substitution dialog opens with a choice
                                ' already made.
                                Visitorstarters.CurrentCell = Visitorstarters.Item(1, 10)
                                Visitorbench.CurrentCell = Visitorbench.Item(1, 0)
                                Visitorstarters.Rows.Item(10).Selected = True
                                Visitorbench.Rows.Item(0).Selected = True
                            End If
                        End If
                        ' The same reset for the home side: button shown, then hidden when no
                        ' substitutions remain or when the CPU controls that side.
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
                                homestarters.CurrentCell = homestarters.Item(1, 10)
                                homebench.CurrentCell = homebench.Item(1, 0)
                                homestarters.Rows.Item(10).Selected = True
                                homebench.Rows.Item(0).Selected = True
                            End If
                        End If
                    Else
                        ' The defender is hurt. The text differs from the attacker case only in
                        ' naming cornerdefender.
                        soundlongwhistle()
                        pbp.Text = "The corner sails in... players coming together, and everyone missed it!  That's a goal kick.  Wait, " & cornerdefender & " is down hurt , and will have to leave... " & cornerdefender & " will likely miss the next match as well."
                        refstoppage += 1
                        vsubbutton.Visible = True
                        ' When the visitors took the corner, the defender is a home player:
                        ' hdefense drops by one with a floor of 0, the ball goes to the home side,
                        ' and homestarters is searched.
                        If vpossession Then
                            hdefense = hdefense - 1
                            If hdefense < 0 Then hdefense = 0
                            balltohom()
                            ' Same marking rule as the attacker search: rows 1 to 10, column 1
                            ' compared, columns 1 and 3 prefixed with "-", and the name struck
                            ' out.
                            If cornerdefender = homestarters.Item(1, 1).Value Then
                                homestarters.Item(1, 1).Value = "-" & homestarters.Item(1, 1).Value
                                homestarters.Item(1, 1).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                homestarters.Item(3, 1).Value = "-" & homestarters.Item(3, 1).Value
                            ElseIf cornerdefender = homestarters.Item(1, 2).Value Then
                                homestarters.Item(1, 2).Value = "-" & homestarters.Item(1, 2).Value
                                homestarters.Item(1, 2).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                homestarters.Item(3, 2).Value = "-" & homestarters.Item(3, 2).Value
                            ElseIf cornerdefender = homestarters.Item(1, 3).Value Then
                                homestarters.Item(1, 3).Value = "-" & homestarters.Item(1, 3).Value
                                homestarters.Item(1, 3).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                homestarters.Item(3, 3).Value = "-" & homestarters.Item(3, 3).Value
                            ElseIf cornerdefender = homestarters.Item(1, 4).Value Then
                                homestarters.Item(1, 4).Value = "-" & homestarters.Item(1, 4).Value
                                homestarters.Item(1, 4).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                homestarters.Item(3, 4).Value = "-" & homestarters.Item(3, 4).Value
                            ElseIf cornerdefender = homestarters.Item(1, 5).Value Then
                                homestarters.Item(1, 5).Value = "-" & homestarters.Item(1, 5).Value
                                homestarters.Item(1, 5).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                homestarters.Item(3, 5).Value = "-" & homestarters.Item(3, 5).Value
                            ElseIf cornerdefender = homestarters.Item(1, 6).Value Then
                                homestarters.Item(1, 6).Value = "-" & homestarters.Item(1, 6).Value
                                homestarters.Item(1, 6).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                homestarters.Item(3, 6).Value = "-" & homestarters.Item(3, 6).Value
                            ElseIf cornerdefender = homestarters.Item(1, 7).Value Then
                                homestarters.Item(1, 7).Value = "-" & homestarters.Item(1, 7).Value
                                homestarters.Item(1, 7).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                homestarters.Item(3, 7).Value = "-" & homestarters.Item(3, 7).Value
                            ElseIf cornerdefender = homestarters.Item(1, 8).Value Then
                                homestarters.Item(1, 8).Value = "-" & homestarters.Item(1, 8).Value
                                homestarters.Item(1, 8).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                homestarters.Item(3, 8).Value = "-" & homestarters.Item(3, 8).Value
                            ElseIf cornerdefender = homestarters.Item(1, 9).Value Then
                                homestarters.Item(1, 9).Value = "-" & homestarters.Item(1, 9).Value
                                homestarters.Item(1, 9).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                homestarters.Item(3, 9).Value = "-" & homestarters.Item(3, 9).Value
                            ElseIf cornerdefender = homestarters.Item(1, 10).Value Then
                                homestarters.Item(1, 10).Value = "-" & homestarters.Item(1, 10).Value
                                homestarters.Item(1, 10).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                homestarters.Item(3, 10).Value = "-" & homestarters.Item(3, 10).Value
                            End If
                        Else
                            ' The home side took the corner, so the injured defender is a visitor:
                            ' the ball goes to the visitors, vdefense drops by one with a floor of
                            ' 0, and Visitorstarters is searched.
                            balltovis()
                            vdefense = vdefense - 1
                            If vdefense < 0 Then vdefense = 0
                            If cornerdefender = Visitorstarters.Item(1, 1).Value Then
                                Visitorstarters.Item(1, 1).Value = "-" & Visitorstarters.Item(1, 1).Value
                                Visitorstarters.Item(1, 1).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                Visitorstarters.Item(3, 1).Value = "-" & Visitorstarters.Item(3, 1).Value
                            ElseIf cornerdefender = Visitorstarters.Item(1, 2).Value Then
                                Visitorstarters.Item(1, 2).Value = "-" & Visitorstarters.Item(1, 2).Value
                                Visitorstarters.Item(1, 2).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                Visitorstarters.Item(3, 2).Value = "-" & Visitorstarters.Item(3, 2).Value
                            ElseIf cornerdefender = Visitorstarters.Item(1, 3).Value Then
                                Visitorstarters.Item(1, 3).Value = "-" & Visitorstarters.Item(1, 3).Value
                                Visitorstarters.Item(1, 3).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                Visitorstarters.Item(3, 3).Value = "-" & Visitorstarters.Item(3, 3).Value
                            ElseIf cornerdefender = Visitorstarters.Item(1, 4).Value Then
                                Visitorstarters.Item(1, 4).Value = "-" & Visitorstarters.Item(1, 4).Value
                                Visitorstarters.Item(1, 4).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                Visitorstarters.Item(3, 4).Value = "-" & Visitorstarters.Item(3, 4).Value
                            ElseIf cornerdefender = Visitorstarters.Item(1, 5).Value Then
                                Visitorstarters.Item(1, 5).Value = "-" & Visitorstarters.Item(1, 5).Value
                                Visitorstarters.Item(1, 5).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                Visitorstarters.Item(3, 5).Value = "-" & Visitorstarters.Item(3, 5).Value
                            ElseIf cornerdefender = Visitorstarters.Item(1, 6).Value Then
                                Visitorstarters.Item(1, 6).Value = "-" & Visitorstarters.Item(1, 6).Value
                                Visitorstarters.Item(1, 6).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                Visitorstarters.Item(3, 6).Value = "-" & Visitorstarters.Item(3, 6).Value
                            ElseIf cornerdefender = Visitorstarters.Item(1, 7).Value Then
                                Visitorstarters.Item(1, 7).Value = "-" & Visitorstarters.Item(1, 7).Value
                                Visitorstarters.Item(1, 7).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                Visitorstarters.Item(3, 7).Value = "-" & Visitorstarters.Item(3, 7).Value
                            ElseIf cornerdefender = Visitorstarters.Item(1, 8).Value Then
                                Visitorstarters.Item(1, 8).Value = "-" & Visitorstarters.Item(1, 8).Value
                                Visitorstarters.Item(1, 8).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                Visitorstarters.Item(3, 8).Value = "-" & Visitorstarters.Item(3, 8).Value
                            ElseIf cornerdefender = Visitorstarters.Item(1, 9).Value Then
                                Visitorstarters.Item(1, 9).Value = "-" & Visitorstarters.Item(1, 9).Value
                                Visitorstarters.Item(1, 9).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                Visitorstarters.Item(3, 9).Value = "-" & Visitorstarters.Item(3, 9).Value
                            ElseIf cornerdefender = Visitorstarters.Item(1, 10).Value Then
                                Visitorstarters.Item(1, 10).Value = "-" & Visitorstarters.Item(1, 10).Value
                                Visitorstarters.Item(1, 10).Style.Font = (New Font(New FontFamily("Microsoft sans serif"), 8.25, System.Drawing.FontStyle.Strikeout))
                                Visitorstarters.Item(3, 10).Value = "-" & Visitorstarters.Item(3, 10).Value
                            End If
                        End If
                        ' Same substitution reset for both teams as in the attacker-injury path.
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
                                Visitorstarters.CurrentCell = Visitorstarters.Item(1, 10)
                                Visitorbench.CurrentCell = Visitorbench.Item(1, 0)
                                Visitorstarters.Rows.Item(10).Selected = True
                                Visitorbench.Rows.Item(0).Selected = True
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
                                homestarters.CurrentCell = homestarters.Item(1, 10)
                                homebench.CurrentCell = homebench.Item(1, 0)
                                homestarters.Rows.Item(10).Selected = True
                                homebench.Rows.Item(0).Selected = True
                            End If
                        End If
                    End If
                    ' Shared tail of both injury paths: commentary shown, field blanked, the
                    ' keeper recorded as assistor1, and the goal-kick flag raised.
                    pbp.Refresh()
                    Field.Image = My.Resources.Resources.zoneblank
                    Field.Refresh()
                    assistor1 = cornerkeeper
                    ' The clock is stopped for an injury, whereas the plain goal kick below leaves
                    ' it running.
                    clockrun = False
                    goalkickaction = True
                    ' Only the injury paths log this stoppage to the match summary; the plain goal
                    ' kick below does not.
                    Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
                    Matchsummary.Refresh()
                    ' CPU substitutions flagged above run here: each flag is cleared and the Next
                    ' button disabled before its auto-sub call.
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
                    ' Each flag was cleared before its call above, so this second pair acts only
                    ' if vautosub or hautosub raised a flag again.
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
                    ' No injury: a short whistle and a goal kick. Possession goes to the defending
                    ' side and play goes on with the clock running.
                    soundshortwhistle()
                    pbp.Text = "The corner sails in... players coming together, and everyone missed it!  That's a goal kick."
                    pbp.Refresh()
                    If vpossession Then
                        balltohom()
                    Else
                        balltovis()
                    End If
                    Field.Image = My.Resources.Resources.zoneblank
                    Field.Refresh()
                    assistor1 = cornerkeeper
                    clockrun = True
                    goalkickaction = True
                    ' Only this path calls enablesubs. On the injury paths, substitution access is
                    ' set through the buttons and auto-sub flags instead.
                    enablesubs()
                End If
                ' This runs after both Case 36 paths, including any auto-sub call that disabled
                ' the Next button, so the button is enabled whenever this case ends.
                NEXTBUTTON.Enabled = True
        End Select
    End Sub

End Class
