' Advances a football match simulation by one step each time NEXT is clicked. Shared Boolean flags
' select the step: startplay, gameover, the shot flags, END_PERIOD, the set-piece flags and the
' penalty and shootout flags are tested in one If/ElseIf chain in fixed priority order, so at most
' one branch runs per click. A branch usually clears its own flag and sets the flag for the
' following step, which makes the next click continue the sequence. The starter and bench grids
' hold player names in column 1, where a leading "-" marks a player who can no longer be chosen,
' and Dice picks players and outcomes. After the chain, common code re-enables NEXT unless the
' clock label reads "FT", runs the clock when clockrun is set, and arms Timer1 when auto-roll is
' on.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles one NEXT click. The button is disabled at once and re-enabled by the closing code
    ''' unless the match has ended, so a branch that sets time.Text to "FT" leaves NEXT off for
    ''' good. Because the chain is ordered, a flag lower down waits while a higher flag is still
    ''' set; for example, pKpre1 keeps PKpost from running even after PKpost has been set.
    ''' </summary>
    Private Sub NEXTBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NEXTBUTTON.Click
        ' Disabled first. The closing code at the end turns NEXT back on unless time.Text is "FT",
        ' and some branches also re-enable it themselves.
        NEXTBUTTON.Enabled = False
        'Deselectors and repainting--now pauses for sub buttons
        If (vpksubs) Or (pkwalkup) Or VCPU_SUB = True Then
        Else
            ' The vpksubs and pkwalkup branches read Visitorstarters.CurrentRow, so the visitor
            ' selection is kept while any of the three flags is set. Otherwise both visitor grids
            ' lose their highlight before the step runs.
            Visitorbench.ClearSelection()
            Visitorstarters.ClearSelection()
        End If
        If (hpksubs) Or (pkwalkup) Or HCPU_SUB = True Then
        Else
            ' Home mirror of the visitor rule above: hpksubs and pkwalkup read
            ' homestarters.CurrentRow, so the home selection is kept for them and for a pending
            ' HCPU_SUB.
            homebench.ClearSelection()
            homestarters.ClearSelection()
        End If
        ' The four grids are repainted only when no CPU substitution is pending. A pending
        ' substitution goes straight to its handler below, which works with the grids as they are.
        If (VCPU_SUB = False) And (HCPU_SUB = False) Then
            homebench.Refresh()
            homestarters.Refresh()
            Visitorbench.Refresh()
            Visitorstarters.Refresh()
        End If
        ' Both substitution buttons are hidden before the dispatch. The auto-roll test at the end
        ' checks their visibility, so a branch that shows one again also stops Timer1 from being
        ' armed.
        vsubbutton.Visible = False
        hsubbutton.Visible = False
        ' A CPU visitor substitution has top priority. The flag is cleared before vsubbutton_Click
        ' runs with Nothing arguments, so that handler runs as if its button were pressed and the
        ' next click does not repeat it.
        If VCPU_SUB Then
            VCPU_SUB = False
            vsubbutton_Click(Nothing, Nothing)
        ElseIf HCPU_SUB Then
            ' Reached only when VCPU_SUB is False. If both CPU flags were set, the visitor
            ' substitution runs first and this one waits for the following click.
            HCPU_SUB = False
            hsubbutton_Click(Nothing, Nothing)
        ElseIf startplay Then
            ' Kick-off or restart after a goal, half time or a break in extra time.
            ' comingofffreekick is cleared so the new attack does not count as a free-kick move,
            ' and startplay is cleared so the next click moves on.
            comingofffreekick = False
            ' 4.5 sits between zone 4 and zone 5, which the startattack branch assigns to the
            ' visitor and to the home side on the first pass.
            zone = 4.5

            Field.Image = My.Resources.zonem
            startplay = False

            NEXTBUTTON.Enabled = False
            ' Both shoot buttons are hidden, so the focus code at the end does not move to them
            ' and the auto-roll test is not blocked.
            shooth.Visible = False
            shootv.Visible = False

            ' At "0'" the opening kick-off side depends only on vballinsecondhalf. When it is
            ' True, the home side kicks off, which leaves the visitor the ball after the break.
            If time.Text = "0'" And vballinsecondhalf Then
                ' The kicker is the first available name found in rows 6, 7, 8, 5 and 9, in that
                ' order, with row 4 taken without a check. For example, if rows 6 and 7 start with
                ' "-" and row 8 holds a plain name, row 8 kicks off.
                starter = homestarters.Item(1, 6).Value
                ' Substring(0, 1) needs a non-empty name, so each row that is looked at must hold
                ' at least one character.
                If starter.Substring(0, 1) = "-" Then
                    starter = homestarters.Item(1, 7).Value
                    If starter.Substring(0, 1) = "-" Then
                        starter = homestarters.Item(1, 8).Value
                        If starter.Substring(0, 1) = "-" Then
                            starter = homestarters.Item(1, 5).Value
                            If starter.Substring(0, 1) = "-" Then
                                starter = homestarters.Item(1, 9).Value
                                If starter.Substring(0, 1) = "-" Then
                                    starter = homestarters.Item(1, 4).Value
                                End If
                            End If
                        End If
                    End If
                End If
                ' hraw(0) serves as the home side's display name in every message. pbp is the
                ' play-by-play line that later branches also append to Matchsummary.
                pbp.Text = starter & " will start play for " & hraw(0) & "..."
                soundshortwhistle()
                balltohom()
                pbp.Refresh()
                ' startattack makes the next click run the branch that picks the kicker's first
                ' pass receiver. assistor keeps the kicker's name for the credit on that move.
                startattack = True
                'Selectors
                NEXTBUTTON.Enabled = True
                assistor = starter


            ElseIf time.Text = "0'" And Not vballinsecondhalf Then
                ' Visitor mirror of the home search above, with the same row order 6, 7, 8, 5, 9
                ' and then row 4.
                starter = Visitorstarters.Item(1, 6).Value
                If starter.Substring(0, 1) = "-" Then
                    starter = Visitorstarters.Item(1, 7).Value
                    If starter.Substring(0, 1) = "-" Then
                        starter = Visitorstarters.Item(1, 8).Value
                        If starter.Substring(0, 1) = "-" Then
                            starter = Visitorstarters.Item(1, 5).Value
                            If starter.Substring(0, 1) = "-" Then
                                starter = Visitorstarters.Item(1, 9).Value
                                If starter.Substring(0, 1) = "-" Then
                                    starter = Visitorstarters.Item(1, 4).Value
                                End If
                            End If
                        End If
                    End If
                End If
                pbp.Text = starter & " will start play for " & vraw(0) & "..."
                soundshortwhistle()
                balltovis()
                pbp.Refresh()
                startattack = True
                'Selectors
                NEXTBUTTON.Enabled = True
                assistor = starter
            Else
                ' After half time the label still reads "HT". It is replaced with the current
                ' minute, so that 45 shows as "45'" and the closing code treats the match as
                ' running.
                If time.Text = "HT" Then
                    time.Text = timer & "'"
                End If
                ' Play restarts with the side that did not have possession. After a penalty goal,
                ' vpossession is not changed, so the conceding side kicks off. At half time,
                ' possession was set just before startplay, so the same rule picks the side that
                ' restarts the second half.
                If vpossession Then
                    balltohom()
                    starter = homestarters.Item(1, 6).Value
                    If starter.Substring(0, 1) = "-" Then
                        starter = homestarters.Item(1, 7).Value
                        If starter.Substring(0, 1) = "-" Then
                            starter = homestarters.Item(1, 8).Value
                            If starter.Substring(0, 1) = "-" Then
                                starter = homestarters.Item(1, 5).Value
                                If starter.Substring(0, 1) = "-" Then
                                    starter = homestarters.Item(1, 9).Value
                                    If starter.Substring(0, 1) = "-" Then
                                        starter = homestarters.Item(1, 4).Value
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' The kicker search matches the kick-off case. Only the message says "restart"
                    ' instead of "start play".
                    pbp.Text = starter & " will restart for " & hraw(0) & "..."
                    soundshortwhistle()
                    balltohom()
                    pbp.Refresh()
                    startattack = True
                    'Selectors
                    NEXTBUTTON.Enabled = True
                    assistor = starter
                Else
                    ' Visitor mirror: home had possession, so the visitor restarts, with the same
                    ' row order used to find the kicker.
                    balltovis()
                    starter = Visitorstarters.Item(1, 6).Value
                    If starter.Substring(0, 1) = "-" Then
                        starter = Visitorstarters.Item(1, 7).Value
                        If starter.Substring(0, 1) = "-" Then
                            starter = Visitorstarters.Item(1, 8).Value
                            If starter.Substring(0, 1) = "-" Then
                                starter = Visitorstarters.Item(1, 5).Value
                                If starter.Substring(0, 1) = "-" Then
                                    starter = Visitorstarters.Item(1, 9).Value
                                    If starter.Substring(0, 1) = "-" Then
                                        starter = Visitorstarters.Item(1, 4).Value
                                    End If
                                End If
                            End If
                        End If
                    End If
                    pbp.Text = starter & " will restart for " & vraw(0) & "..."
                    soundshortwhistle()
                    balltovis()
                    pbp.Refresh()
                    startattack = True
                    'Selectors
                    NEXTBUTTON.Enabled = True
                    assistor = starter
                End If
            End If
        ElseIf gameover Then
            ' gameover is set only by the shootout decision code further down. This branch closes
            ' the match on penalties and never re-enables NEXT, because time.Text becomes "FT".
            sounddoublewhistle()
            NEXTBUTTON.Enabled = False
            time.Text = "FT"
            ' Clearing both auto-substitution flags keeps later code from starting a substitution
            ' after the final whistle.
            vautosubtime = False
            hautosubtime = False
            time.Refresh()
            ' winner holds "H" or "V" from the shootout decision. Any value other than "H" is
            ' reported as a visitor win.
            If winner = "H" Then
                pbp.Text = "That'll do it! " & hraw(0) & " wins in penalties, " & hpks & " to " & vpks & "!"
                ' The winner's count comes first. For example, hpks 4, vpks 3 and winner "H" give
                ' "(4-3 PKs)".
                PKresultforbox = "(" & hpks & "-" & vpks & " PKs)"
            Else
                pbp.Text = "That'll do it! " & vraw(0) & " wins in penalties, " & vpks & " to " & hpks & "!"
                PKresultforbox = "(" & vpks & "-" & hpks & " PKs)"
            End If
            ' Each summary entry is a new line holding the clock label, a tab, a space and the
            ' play-by-play text. Every branch that logs to Matchsummary uses this same layout.
            Matchsummary.AppendText(Environment.NewLine + time.Text & Chr(9) & " " + pbp.Text)
            Matchsummary.Refresh()
        ElseIf V_SHOT Then
            ' A pending visitor shot stops the clock and hands over to shootv_Click as if that
            ' button were clicked. The flag is cleared first so the shot is not taken twice.
            V_SHOT = False
            clockrun = False
            NEXTBUTTON.Enabled = False
            shootv_Click(Nothing, Nothing)
        ElseIf H_SHOT Then
            ' Home mirror of the shot hand-off. It is reached only when V_SHOT is False.
            H_SHOT = False
            clockrun = False
            NEXTBUTTON.Enabled = False
            shooth_Click(Nothing, Nothing)
        ElseIf END_PERIOD And Not shotaction And Not Goldengoaled Then
            ' Period end is handled only when no shot is pending and no golden goal has been
            ' scored. In either of those cases END_PERIOD stays set, and the pending shot or
            ' golden-goal finish runs first on a later click.
            END_PERIOD = False
            Label2.Visible = False
            ' Stoppage count restarts at 1 for the new period. The goalkeeper injury branch adds
            ' to this count.
            refstoppage = 1
            ' Minute 45 is half time of a 90-minute match and minute 30 is half time of a
            ' 60-minute match. Every pending action flag is cleared so that no shot, corner, goal
            ' kick, throw-in or free kick carries over the break.
            If timer = 45 Or timer = 30 Then
                NEXTBUTTON.Enabled = False
                shooth.Visible = False
                shootv.Visible = False
                FACrollaction = False
                cornerkickpostaction = False
                corneraction = False
                shotaction = False
                goalkickpost = False
                goalkickaction = False
                savekick = False
                throwin = False
                ' "HT" is the marker the startplay branch looks for when it rewrites the label
                ' back to a minute for the second half.
                time.Text = "HT"
                DKaction = False
                IDKaction = False
                shotaction = False

                corneraction = False
                sounddoublewhistle()
                ' The side with more goals is named first. On a tie, the visitor is named first,
                ' because the test is >=.
                If vscore >= hscore Then
                    pbp.Text = "There's the whistle... we've reached the half, our score " & vraw(0) & " " & vscore.ToString & ", " & hraw(0) & " " & hscore.ToString & "."
                Else
                    pbp.Text = "There's the whistle... we've reached the half, our score " & hraw(0) & " " & hscore.ToString & ", " & vraw(0) & " " & vscore.ToString & "."
                End If
                ' extratime is zeroed so that stoppage time from the first half does not carry
                ' into the second.
                extratime = 0
                NEXTBUTTON.Enabled = True
                ' The field is blanked and the ball returns to the 4.5 centre value ready for the
                ' restart.
                Field.Image = My.Resources.zoneblank
                Field.Refresh()
                zone = 4.5
                ' Possession is set from vballinsecondhalf before startplay, because the restart
                ' branch gives the kick-off to the side without possession.
                If vballinsecondhalf = True Then
                    balltohom()
                Else
                    balltovis()
                End If
                ' The next click runs the startplay branch, which sees "HT", restores the minute
                ' and picks the kicker.
                startplay = True


            Else
                ' Period end that is not half time: either the end of normal time or a break or
                ' end within extra time.
                sounddoublewhistle()
                ' Minute 90, or 60 in the shorter match, ends normal time. Every other period end
                ' comes from extra time and goes to the Else below.
                If (timer = 90 And Intro.ComboBox1.SelectedIndex <> 1) Or timer = 60 Then
                    ' End of normal time. Every pending set-piece and shot flag is cleared before
                    ' the result or tiebreak is decided.
                    NEXTBUTTON.Enabled = False
                    shooth.Visible = False
                    shootv.Visible = False
                    FACrollaction = False
                    cornerkickpostaction = False
                    corneraction = False
                    shotaction = False
                    goalkickpost = False
                    goalkickaction = False
                    savekick = False
                    throwin = False
                    'Check for aggregate score FIRST
                    If Intro.secondleg.Checked Then
                        ' In a second leg the match ends here unless the tie-break path below
                        ' resets time.Text to a minute. The first-leg totals are added to today's
                        ' goals to form the aggregate.
                        time.Text = "FT"
                        vautosubtime = False
                        hautosubtime = False
                        NEXTBUTTON.Enabled = False
                        shooth.Visible = False
                        shootv.Visible = False
                        ' Example: the visitor scored 1 in leg one and 2 today, and the home side
                        ' scored 2 in leg one and 1 today. That gives an aggregate of 3-3 and
                        ' sends play to the away-goals test.
                        visaggregate = vislegonetotal + vscore
                        homaggregate = homlegonetotal + hscore
                        'Finale (and therefore if there is an aggragate score change)
                        If Not (visaggregate = homaggregate) Then
                            ' When the aggregate is not level, the message gives today's score
                            ' with today's leader first and then names the aggregate winner.
                            ' "However" is used when today's leader and the aggregate winner
                            ' differ.
                            If visaggregate > homaggregate Then
                                If vscore >= hscore Then
                                    pbp.Text = "There's the final whistle! Our final score: " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore & "! " & vraw(0) & " wins on aggregate, " & visaggregate & "-" & homaggregate & "!"
                                Else
                                    pbp.Text = "There's the final whistle! Our final score: " & hraw(0) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore & "! However, " & vraw(0) & " wins on aggregate, " & visaggregate & "-" & homaggregate & "!"

                                End If
                            Else
                                If vscore >= hscore Then
                                    pbp.Text = "There's the final whistle! Our final score: " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore & "! However, " & hraw(0) & " wins on aggregate, " & homaggregate & "-" & visaggregate & "!"
                                Else
                                    pbp.Text = "There's the final whistle! Our final score: " & hraw(0) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore & "! " & hraw(0) & " wins on aggregate, " & homaggregate & "-" & visaggregate & "!"
                                End If
                            End If
                        Else 'Finale but no change, now need to know if one side went into the lead or a side equalized, or nothing happened at all 
                            ' Away-goals test on a level aggregate. The visitor's goals today are
                            ' compared with homlegonetotal, the home side's goals in leg one. The
                            ' larger figure decides who advances.
                            If vscore > homlegonetotal Then
                                If vscore >= hscore Then
                                    pbp.Text = "There's the final whistle! Our final score: " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore & "! The aggregate is tied, " & visaggregate & "-" & homaggregate & ", but " & vraw(0) & " advances on away goals, " & vscore & "-" & homlegonetotal & "!"
                                Else
                                    pbp.Text = "There's the final whistle! Our final score: " & hraw(0) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore & "! However, the aggregate is tied, " & visaggregate & "-" & homaggregate & ", so " & vraw(0) & " advances on away goals, " & vscore & "-" & homlegonetotal & "!"
                                End If
                            ElseIf vscore < homlegonetotal Then
                                ' homlegonetotal is larger than today's visitor goals, so the home
                                ' side goes through on away goals. The wording depends on who led
                                ' today.
                                If vscore >= hscore Then
                                    pbp.Text = "There's the final whistle! Our final score: " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore & "! However, the aggregate is tied, " & visaggregate & "-" & homaggregate & ", so " & hraw(0) & " advances on away goals, " & homlegonetotal & "-" & vscore & "!"
                                Else
                                    pbp.Text = "There's the final whistle! Our final score: " & hraw(0) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore & "! The aggregate is tied, " & visaggregate & "-" & homaggregate & ", but " & hraw(0) & " advances on away goals, " & homlegonetotal & "-" & vscore & "!"
                                End If
                            Else 'Here we have a tie, no away goals etc. Probably play an additional two :15 halves, and if that doesn't work penalties.
                                ' Both aggregate and away goals are level. Using the example
                                ' above, vscore 2 equals homlegonetotal 2, so the match goes to
                                ' extra time instead of ending.
                                If vscore >= hscore Then
                                    pbp.Text = "There's the final whistle! Our final score: " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore & "! The aggregate is tied, as are the away goals... So we'll play two :15 halves, and failing that, we go to penalties!"
                                Else
                                    pbp.Text = "There's the final whistle! Our final score: " & hraw(0) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore & "! The aggregate is tied, as are the away goals... So we'll play two :15 halves, and failing that, we go to penalties!"
                                End If
                                pbp.Refresh()
                                ' The kick-off side for extra time comes from vballinsecondhalf.
                                ' Because the restart goes to the side without possession, True
                                ' here means the home side kicks off.
                                If vballinsecondhalf Then
                                    vpossession = True
                                Else
                                    vpossession = False
                                End If
                                startplay = True
                                ' The scoreboard switches to aggregate totals, for example 3-3, so
                                ' goals in extra time add to the aggregate and the end-of-period
                                ' checks compare aggregate figures.
                                vscore = visaggregate
                                hscore = homaggregate
                                vscoresb.Text = vscore
                                hscoresb.Text = hscore
                                ' Writing the minute back over "FT" keeps the match alive, so the
                                ' closing code re-enables NEXT.
                                time.Text = timer.ToString & "'"
                                NEXTBUTTON.Enabled = True
                            End If

                        End If

                    Else 'No aggregate to settle, instead let's just see if there's over or extra time coming up

                        'Finale
                        If vscore <> hscore Then
                            ' Normal time ends with a winner and no aggregate to settle. The match
                            ' is final and NEXT stays off.
                            time.Text = "FT"
                            vautosubtime = False
                            hautosubtime = False
                            NEXTBUTTON.Enabled = False
                            shooth.Visible = False
                            shootv.Visible = False
                            ' The winner is always named first. The visitor branch here and the
                            ' home branch below each build four wordings.
                            If vscore > hscore Then
                                ' ComboBox3 index 0 adds "from" and hraw(5) to the message. A
                                ' value of "1" in the second entry of either raw array adds "The"
                                ' before that side's name and appends its first raw entry after
                                ' the name.
                                If Intro.ComboBox3.SelectedIndex = 0 Then
                                    ' The four combinations of the two "1" or "0" values are
                                    ' tested explicitly. Any other value falls through to the
                                    ' plain wording with neither article nor extra name.
                                    If vraw(2) = "1" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore & "!"
                                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": " & vraw(0) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & "!"
                                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                    Else
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                    End If
                                Else
                                    If vraw(2) = "1" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score: The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore & "!"
                                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score: " & vraw(0) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & "!"
                                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                        pbp.Text = "There's the final whistle! Our final score: The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                    Else
                                        pbp.Text = "There's the final whistle! Our final score: " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                    End If
                                End If
                                pbp.Refresh()
                            Else 'H wins
                                ' In the home-win branch the same four combinations appear with
                                ' the two middle tests in the other order. Each still matches its
                                ' own combination, with the article placed beside the side it
                                ' belongs to.
                                If Intro.ComboBox3.SelectedIndex = 0 Then
                                    If vraw(2) = "1" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": The " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & " and the " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & "!"
                                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": " & hraw(0) & " " & hscore.ToString & " and the " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & "!"
                                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": The " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore.ToString & "!"
                                    Else
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": " & hraw(0) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore.ToString & "!"
                                    End If
                                Else
                                    If vraw(2) = "1" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score: The " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & " and the " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & "!"
                                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                        pbp.Text = "There's the final whistle! Our final score: " & hraw(0) & " " & hscore.ToString & " and the " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & "!"
                                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score: The " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore.ToString & "!"
                                    Else
                                        pbp.Text = "There's the final whistle! Our final score: " & hraw(0) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore.ToString & "!"
                                    End If
                                End If
                            End If
                        Else 'First a tiebreak is wanted, perhaps over/extra time, then a shootout 
                            ' A draw at the end of normal time uses the tiebreak option in
                            ' ComboBox2. Index 0 ends the match level, 1 goes straight to
                            ' penalties, and 2 to 10 start extra time. Indexes 5 to 7 set
                            ' Goldengoal. Indexes 8 to 10 set no flag here, because the
                            ' silver-goal rule is applied at the extra-time break below.
                            Select Case Intro.ComboBox2.SelectedIndex
                                Case 0
                                    ' Drawn result. With equal scores, the visitor is named first,
                                    ' using the same templates as a visitor win.
                                    time.Text = "FT"
                                    vautosubtime = False
                                    hautosubtime = False
                                    NEXTBUTTON.Enabled = False
                                    shooth.Visible = False
                                    shootv.Visible = False
                                    If Intro.ComboBox3.SelectedIndex = 0 Then
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore & "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": " & vraw(0) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                        End If
                                    Else
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore & "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: " & vraw(0) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score: " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                        End If
                                    End If
                                    pbp.Refresh()
                                    'PKs                        
                                Case 1
                                    ' Straight to penalties. PKshootout makes the next click reset
                                    ' the shootout counters and start the first kick. time.Text is
                                    ' not "FT", so NEXT stays on.
                                    pbp.Text = "There's the final whistle! We're headed to penalty kicks!"

                                    pbp.Refresh()
                                    NEXTBUTTON.Enabled = True
                                    ' PKshootout sits low in the chain, so any flag still set
                                    ' above it runs first. Every set-piece flag was cleared at the
                                    ' start of this branch, so the shootout runs on the next
                                    ' click.
                                    PKshootout = True

                                Case 2 'OT + eventual PKs
                                    ' Every extra-time option follows the same steps: announce the
                                    ' format, set possession from vballinsecondhalf, arm startplay
                                    ' and put the minute back on the clock.
                                    pbp.Text = "There's the whistle! We're headed to extra time! We play two 15-minute halves, and if we still don't have a winner, the game will end in a tie."
                                    pbp.Refresh()
                                    ' The rule is the same as at full time: True gives the visitor
                                    ' possession, so the home side kicks off extra time.
                                    If vballinsecondhalf Then
                                        vpossession = True
                                    Else
                                        vpossession = False
                                    End If
                                    startplay = True
                                    ' For example, timer 90 shows "90'". Extra time then runs on
                                    ' from that minute, and the later break checks match 105 and
                                    ' the following period ends.
                                    time.Text = timer.ToString & "'"
                                    NEXTBUTTON.Enabled = True

                                Case 3 'OT, then OT until winner
                                    ' Index 3 repeats extra time until the scores differ. The
                                    ' end-of-extra-time branch below starts a fresh round for
                                    ' index 3 instead of finishing level.
                                    pbp.Text = "There's the whistle! We're headed to extra time! We play two 15-minute halves, and if we still don't have a winner, we play two more until we have a winner!"
                                    pbp.Refresh()
                                    If vballinsecondhalf Then
                                        vpossession = True
                                    Else
                                        vpossession = False
                                    End If
                                    startplay = True
                                    time.Text = timer.ToString & "'"
                                    NEXTBUTTON.Enabled = True
                                Case 4 'OT + PKs
                                    ' Index 4 plays one round of extra time. The end-of-extra-time
                                    ' branch then sends a level score to penalties.
                                    pbp.Text = "There's the whistle! We're headed to extra time! We play two 15-minute halves, and if we still don't have a winner, we go to penalty kicks!"
                                    pbp.Refresh()
                                    If vballinsecondhalf Then
                                        vpossession = True
                                    Else
                                        vpossession = False
                                    End If
                                    startplay = True
                                    time.Text = timer.ToString & "'"
                                    NEXTBUTTON.Enabled = True
                                Case 5 'golden goal OT, 2 more times if tied 
                                    ' Golden goal that may end level. Goldengoal makes a penalty
                                    ' goal set Goldengoaled, which ends the match on the next
                                    ' click instead of restarting play.
                                    pbp.Text = "There's the whistle! We're headed to extra time! We play two 15-minute halves, and if neither side scores, the game will end a tie. The golden goal rule is in effect, so the next goal wins!"
                                    pbp.Refresh()
                                    If vballinsecondhalf Then
                                        vpossession = True
                                    Else
                                        vpossession = False
                                    End If
                                    ' Goldengoal stays set until the Goldengoaled branch clears it
                                    ' after the final message.
                                    Goldengoal = True
                                    startplay = True
                                    time.Text = timer.ToString & "'"
                                    NEXTBUTTON.Enabled = True

                                Case 6 'golden goal OT, 2 more times if tied, until someone scores
                                    pbp.Text = "There's the whistle! We're headed to extra time! We play two 15-minute halves, and if neither side scores, we'll do it again. The golden goal rule is in effect, so the next goal wins!"
                                    pbp.Refresh()
                                    If vballinsecondhalf Then
                                        vpossession = True
                                    Else
                                        vpossession = False
                                    End If
                                    Goldengoal = True
                                    startplay = True
                                    time.Text = timer.ToString & "'"
                                    NEXTBUTTON.Enabled = True

                                Case 7 'golden goal +PKs
                                    pbp.Text = "There's the whistle! We're headed to extra time! We play two 15-minute halves, and if neither side scores, we go to penalties. Prior to that, the golden goal rule is in effect, so the next goal wins!"
                                    pbp.Refresh()
                                    If vballinsecondhalf Then
                                        vpossession = True
                                    Else
                                        vpossession = False
                                    End If
                                    Goldengoal = True
                                    startplay = True
                                    time.Text = timer.ToString & "'"
                                    NEXTBUTTON.Enabled = True

                                Case 8 'silver goal OT, one more shot at it if still tied 
                                    ' Silver goal: no flag is set here. At the extra-time break, a
                                    ' lead with index 8, 9 or 10 ends the match, which plays out
                                    ' the rest of the half.
                                    pbp.Text = "There's the whistle! We're headed to extra time! We play two 15-minute halves, and if neither side scores, the game will end a tie. The rare silver goal rule is in effect, so if a goal is scored, we play out the rest of that half."
                                    pbp.Refresh()
                                    If vballinsecondhalf Then
                                        vpossession = True
                                    Else
                                        vpossession = False
                                    End If

                                    ' The same restart steps as the other extra-time options:
                                    ' startplay, the clock minute and NEXT enabled.
                                    startplay = True
                                    time.Text = timer.ToString & "'"
                                    NEXTBUTTON.Enabled = True

                                Case 9 'silver goal OT + do it until someone scores
                                    pbp.Text = "There's the whistle! We're headed to extra time! We play two 15-minute halves, and if neither side scores, we'll do it again. The rare silver goal rule is in effect, so if a goal is scored, we play out the rest of that half."
                                    pbp.Refresh()
                                    If vballinsecondhalf Then
                                        vpossession = True
                                    Else
                                        vpossession = False
                                    End If

                                    startplay = True
                                    time.Text = timer.ToString & "'"
                                    NEXTBUTTON.Enabled = True

                                Case 10 'silver goal OT + PKs
                                    pbp.Text = "There's the whistle! We're headed to extra time! We play two 15-minute halves, and if we're still tied we go to penalties. Prior to the PKs, the rare silver goal rule is in effect, so if a goal is scored, we play out the rest of that half."
                                    pbp.Refresh()
                                    If vballinsecondhalf Then
                                        vpossession = True
                                    Else
                                        vpossession = False
                                    End If
                                    startplay = True
                                    time.Text = timer.ToString & "'"
                                    NEXTBUTTON.Enabled = True

                            End Select
                        End If
                    End If
                Else

                    ' The extra-time break minutes for each match length. With ComboBox1 index 0,
                    ' breaks fall every 30 minutes from 105 (105, 135, 165 …), so 120 and 150 are
                    ' period ends that reach the Else below. Index 1 breaks fall from 75 (75, 105
                    ' …), so 90 and 120 are period ends. Indexes other than 0 and 1 match no break
                    ' here.
                    If (Intro.ComboBox1.SelectedIndex = 1 And (timer = 75 Or timer = 105 Or timer = 135 Or timer = 165 Or timer = 195 Or timer = 225 Or timer = 255 Or timer = 285 Or timer = 315 Or timer = 345 Or timer = 375 Or timer = 405 Or timer = 435 Or timer = 465 Or timer = 495)) Or (Intro.ComboBox1.SelectedIndex = 0 And (timer = 105 Or timer = 135 Or timer = 165 Or timer = 195 Or timer = 225 Or timer = 255 Or timer = 285 Or timer = 315 Or timer = 345 Or timer = 375 Or timer = 405 Or timer = 435 Or timer = 465 Or timer = 495 Or timer = 525)) Then
                        'FT if there's a winner, OVERTIME if still TIED
                        If vscore <> hscore And (Intro.ComboBox2.SelectedIndex = 8 Or Intro.ComboBox2.SelectedIndex = 9 Or Intro.ComboBox2.SelectedIndex = 10) Then
                            ' Silver goal at the extra-time break: a lead with index 8, 9 or 10
                            ' ends the match at the break. Every other option, and a level score,
                            ' plays on after the changeover.
                            NEXTBUTTON.Enabled = False
                            shooth.Visible = False
                            shootv.Visible = False
                            time.Text = "FT"
                            vautosubtime = False
                            hautosubtime = False
                            If vscore > hscore Then
                                If Intro.ComboBox3.SelectedIndex = 0 Then
                                    If vraw(2) = "1" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore & "!"
                                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": " & vraw(0) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & "!"
                                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                    Else
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                    End If
                                Else
                                    If vraw(2) = "1" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score: The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore & "!"
                                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score: " & vraw(0) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & "!"
                                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                        pbp.Text = "There's the final whistle! Our final score: The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                    Else
                                        pbp.Text = "There's the final whistle! Our final score: " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                    End If
                                End If
                                pbp.Refresh()
                            Else 'H wins
                                If Intro.ComboBox3.SelectedIndex = 0 Then
                                    If vraw(2) = "1" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": The " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & " and the " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & "!"
                                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": " & hraw(0) & " " & hscore.ToString & " and the " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & "!"
                                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": The " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore.ToString & "!"
                                    Else
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": " & hraw(0) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore.ToString & "!"
                                    End If
                                Else
                                    If vraw(2) = "1" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score: The " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & " and the " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & "!"
                                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                        pbp.Text = "There's the final whistle! Our final score: " & hraw(0) & " " & hscore.ToString & " and the " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & "!"
                                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score: The " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore.ToString & "!"
                                    Else
                                        pbp.Text = "There's the final whistle! Our final score: " & hraw(0) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore.ToString & "!"
                                    End If
                                End If

                            End If
                        Else
                            ' Extra-time changeover. Pending actions are cleared and possession is
                            ' reversed from the full-time rule, so that True in vballinsecondhalf
                            ' now gives possession to the home side and the visitor kicks off the
                            ' second half of extra time.
                            NEXTBUTTON.Enabled = False
                            shooth.Visible = False
                            shootv.Visible = False
                            DKaction = False
                            IDKaction = False
                            FACrollaction = False : cornerkickpostaction = False : corneraction = False : shotaction = False : goalkickpost = False : goalkickaction = False : savekick = False : throwin = False
                            ' The label shows the minute, for example "105'", so the match is
                            ' treated as running.
                            time.Text = timer & "'"
                            pbp.Text = "There's the whistle... we've hit the 15 minute mark here in extra time.  We'll flip the field and play on!"
                            pbp.Refresh()
                            ' The startplay assignment inside the If has the same effect as the
                            ' unconditional one after End If, so both paths arm the restart.
                            If vballinsecondhalf Then
                                vpossession = False
                                startplay = True

                            Else
                                vpossession = True
                            End If
                            startplay = True
                            NEXTBUTTON.Enabled = True

                        End If

                    Else
                        'FT if there's a winner, OVERTIME if still TIED
                        shooth.Visible = False
                        shootv.Visible = False
                        ' End of an extra-time period, meaning any minute not matched by the break
                        ' list above. A lead ends the match whatever tiebreak option is set.
                        If vscore <> hscore Then 'FT IF THERE'S A WINNER
                            NEXTBUTTON.Enabled = False
                            shooth.Visible = False
                            shootv.Visible = False
                            time.Text = "FT"
                            vautosubtime = False
                            hautosubtime = False
                            If vscore > hscore Then
                                If Intro.ComboBox3.SelectedIndex = 0 Then
                                    If vraw(2) = "1" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore & "!"
                                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": " & vraw(0) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & "!"
                                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                    Else
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                    End If
                                Else
                                    If vraw(2) = "1" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score: The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore & "!"
                                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score: " & vraw(0) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & "!"
                                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                        pbp.Text = "There's the final whistle! Our final score: The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                    Else
                                        pbp.Text = "There's the final whistle! Our final score: " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                    End If
                                End If
                                pbp.Refresh()
                            Else 'H wins
                                If Intro.ComboBox3.SelectedIndex = 0 Then
                                    If vraw(2) = "1" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": The " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & " and the " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & "!"
                                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": " & hraw(0) & " " & hscore.ToString & " and the " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & "!"
                                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": The " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore.ToString & "!"
                                    Else
                                        pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": " & hraw(0) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore.ToString & "!"
                                    End If
                                Else
                                    If vraw(2) = "1" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score: The " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & " and the " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & "!"
                                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                        pbp.Text = "There's the final whistle! Our final score: " & hraw(0) & " " & hscore.ToString & " and the " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & "!"
                                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score: The " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore.ToString & "!"
                                    Else
                                        pbp.Text = "There's the final whistle! Our final score: " & hraw(0) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore.ToString & "!"
                                    End If
                                End If


                            End If
                        Else
                            'Overtime, and PKs if wanted!
                            NEXTBUTTON.Enabled = False
                            shooth.Visible = False
                            shootv.Visible = False
                            DKaction = False
                            IDKaction = False
                            FACrollaction = False : cornerkickpostaction = False : corneraction = False : shotaction = False : goalkickpost = False : goalkickaction = False : savekick = False : throwin = False
                            time.Text = timer & "'"
                            ' Still level after extra time. Indexes 0, 1, 2, 5 and 8 end the match
                            ' drawn. Indexes 3, 6 and 9 start another round. Indexes 4, 7 and 10
                            ' go to penalties.
                            Select Case Intro.ComboBox2.SelectedIndex
                                Case 0, 1, 2
                                    ' A drawn final result, with the visitor named first because
                                    ' the scores are equal.
                                    time.Text = "FT"
                                    vautosubtime = False
                                    hautosubtime = False
                                    If Intro.ComboBox3.SelectedIndex = 0 Then
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore & "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": " & vraw(0) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                        End If
                                    Else
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore & "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: " & vraw(0) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score: " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                        End If
                                    End If
                                    pbp.Refresh()
                                Case 3 'OT, then OT until winner
                                    ' Another full round of extra time. It restarts like the first
                                    ' round, with possession from vballinsecondhalf and the minute
                                    ' written back to the clock.
                                    pbp.Text = "There's the whistle! We'll take a break, then extra time will continue until we have a winner!"
                                    pbp.Refresh()
                                    If vballinsecondhalf Then
                                        vpossession = True
                                    Else
                                        vpossession = False
                                    End If
                                    startplay = True
                                    time.Text = timer.ToString & "'"
                                    NEXTBUTTON.Enabled = True

                                Case 4 'OT + PKs
                                    ' Penalties after extra time, using the same PKshootout
                                    ' hand-off as index 1 at full time.
                                    pbp.Text = "There's the final whistle! We're headed to penalty kicks!"

                                    pbp.Refresh()
                                    NEXTBUTTON.Enabled = True
                                    PKshootout = True

                                Case 5 'golden goal OT, 2 more times if tied until a winner
                                    ' Golden goal with no goal after extra time: the match ends
                                    ' level.
                                    time.Text = "FT"
                                    vautosubtime = False
                                    hautosubtime = False
                                    If Intro.ComboBox3.SelectedIndex = 0 Then
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore & "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": " & vraw(0) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                        End If
                                    Else
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore & "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: " & vraw(0) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score: " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                        End If
                                    End If
                                    pbp.Refresh()
                                Case 6 'golden goal OT, 2 more times if tied until a goal is scored
                                    ' Golden goal continues into another round. Goldengoal is
                                    ' still set from the first round, so the next penalty goal
                                    ' still ends the match.
                                    pbp.Text = "There's the whistle! We'll take a break, then extra time will continue until we have a goal scored!"
                                    pbp.Refresh()
                                    If vballinsecondhalf Then
                                        vpossession = True
                                    Else
                                        vpossession = False
                                    End If
                                    startplay = True
                                    time.Text = timer.ToString & "'"
                                    NEXTBUTTON.Enabled = True

                                Case 7 'golden goal +PKs
                                    ' Golden goal with no goal: a shootout decides, and Goldengoal
                                    ' stays set while it runs.
                                    pbp.Text = "There's the final whistle! We're headed to penalty kicks!"

                                    pbp.Refresh()
                                    NEXTBUTTON.Enabled = True
                                    PKshootout = True

                                Case 8 'silver goal OT, then FT
                                    ' Silver goal with no goal after extra time: the match ends
                                    ' level.
                                    time.Text = "FT"
                                    vautosubtime = False
                                    hautosubtime = False
                                    If Intro.ComboBox3.SelectedIndex = 0 Then
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore & "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": " & vraw(0) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score from " & hraw(5) & ": " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                        End If
                                    Else
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore & "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: " & vraw(0) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score: " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                                        End If
                                    End If
                                    pbp.Refresh()
                                Case 9 'silver goal OT until a winner
                                    ' Silver goal with another round to follow. The next break
                                    ' applies the same lead check.
                                    pbp.Text = "There's the whistle! We'll take a break, then extra time will continue until we have a winner!"
                                    pbp.Refresh()
                                    If vballinsecondhalf Then
                                        vpossession = True
                                    Else
                                        vpossession = False
                                    End If
                                    startplay = True
                                    time.Text = timer.ToString & "'"
                                    NEXTBUTTON.Enabled = True

                                Case 10 'silver goal OT + PKs
                                    ' Silver goal still level: the shootout follows.
                                    pbp.Text = "There's the final whistle! We're headed to penalty kicks!"

                                    pbp.Refresh()
                                    NEXTBUTTON.Enabled = True
                                    PKshootout = True
                            End Select
                        End If
                    End If

                End If

            End If
        ElseIf FACrollaction Then
            ' Resolves a roll after a pass or throw-in. FACAction runs first, and FACtype, read
            ' right after it, picks the follow-up. Any value not listed, including an empty
            ' string, goes to tacklenums.
            FACrollaction = False
            FACAction()
            If FACtype = "PASS1" Then
                PASS1action()
            ElseIf FACtype = "PASS2" Then
                PASS2action()
            ElseIf FACtype = "PASS3" Then
                PASS3action()
            ElseIf FACtype = "TACKLE" Then
                TACKLEaction()
            ElseIf FACtype = "PASS1W" Then
                pass1waction()
            ElseIf FACtype = "PASS0" Then
                PASS0action()
            Else
                tacklenums()
            End If
        ElseIf startattack Then
            ' The first pass after a kick-off. One of rows 1 to 6 of the side in possession
            ' receives the ball.
            startattack = False
            If vpossession Then
                Dim Y As Integer
                ' Diced starts as "-" so the loop always draws at least once.
                Dim Diced As String = "-"
                Dim XX As Integer
                ' The loop ends only when the pick is available and is not the kicker. At least
                ' one such player must be in rows 1 to 6.
                Do Until (Diced <> "-") And (attacker <> starter)
                    ' With Next's exclusive upper bound, Y runs from 2 to 7, so XX runs from 1 to
                    ' 6 and row 0 is never chosen.
                    Y = Dice.Next(2, 8)
                    XX = Y - 1
                    attacker = Visitorstarters.Item(1, XX).Value
                    Diced = attacker.Substring(0, 1)
                Loop
                pbp.Text = starter & " sends it back to " & attacker & "..."
                assistor1 = attacker
                ' The pass goes back into the kicker's own half: zone 4 for the visitor and zone 5
                ' for the home side, one step from the 4.5 centre.
                zone = 4
            Else
                Dim Y As Integer
                Dim Diced As String = "-"
                Dim XX As Integer
                Do Until (Diced <> "-") And (attacker <> starter)
                    Y = Dice.Next(2, 8)
                    XX = Y - 1
                    attacker = homestarters.Item(1, XX).Value
                    Diced = attacker.Substring(0, 1)
                Loop
                pbp.Text = starter & " sends it back to " & attacker & "..."
                assistor1 = attacker
                zone = 5
            End If
            changezonegraphic()
            ' The clock does not advance on the pass back. FACrollaction makes the next click
            ' resolve the move from the new receiver.
            clockrun = False
            FACrollaction = True
            ' Logged with the current clock label, in the same layout as every other summary
            ' entry.
            Matchsummary.AppendText(Environment.NewLine + time.Text & Chr(9) & " " + pbp.Text)
            Matchsummary.Refresh()

        ElseIf shotaction Then
            ' A pending shot is resolved by checkshot. The flag is cleared first so the same shot
            ' is not taken again.
            shotaction = False
            checkshot()
        ElseIf goalkickaction Then
            goalkickaction = False
            ' The goal-kick setup runs on this click. Later steps depend on the flags Goalkickpre
            ' sets.
            Goalkickpre()
        ElseIf goalkickpost Then
            ' This branch does not reset goalkickpost itself, unlike its neighbours.
            goalkickpostaction()
        ElseIf savekick Then
            savekick = False
            ' The follow-up after a save is resolved by savekickaction, with the flag cleared
            ' first.
            savekickaction()
        ElseIf goalieisinjured = True Then
            ' Replaces an injured goalkeeper with the bench keeper. The flag is cleared at once,
            ' and one more stoppage is recorded.
            goalieisinjured = False
            refstoppage += 1
            Dim OLDINJ As String
            Dim NEWINJ As String
            Dim OLDINJNO As String
            Dim NEWINJNO As String
            soundhorn()
            ' The goalkeeper of the side in possession is replaced. Row 0 of the starters is
            ' treated as the keeper and row 5 of the bench as the replacement.
            If vpossession Then
                OLDINJ = Visitorstarters.Item(1, 0).Value 'Name of counter/injured goalie
                OLDINJNO = Visitorstarters.Item(2, 0).Value
                ' Column 1 holds names and column 2 holds the value that is carried across with
                ' the name. Only these two columns of the starter row are overwritten.
                NEWINJ = Visitorbench.Item(1, 5).Value 'Name of replacement goalie
                NEWINJNO = Visitorbench.Item(2, 5).Value
                pbp.Text = NEWINJ & " races out onto the field..."
                ' The counter is kept only as label text and steps down one value at a time. At
                ' "0", or with any other text, the label does not change.
                If vsubstitutes.Text = "Substitutions remaining: 6" Then
                    vsubstitutes.Text = "Substitutions remaining: 5"
                ElseIf vsubstitutes.Text = "Substitutions remaining: 5" Then
                    vsubstitutes.Text = "Substitutions remaining: 4"
                ElseIf vsubstitutes.Text = "Substitutions remaining: 4" Then
                    vsubstitutes.Text = "Substitutions remaining: 3"
                ElseIf vsubstitutes.Text = "Substitutions remaining: 3" Then
                    vsubstitutes.Text = "Substitutions remaining: 2"
                ElseIf vsubstitutes.Text = "Substitutions remaining: 2" Then
                    vsubstitutes.Text = "Substitutions remaining: 1"
                ElseIf vsubstitutes.Text = "Substitutions remaining: 1" Then
                    vsubstitutes.Text = "Substitutions remaining: 0"
                Else
                End If
                'Swap the Injury information down
                Visitorstarters.Item(1, 0).Value = NEWINJ
                ' The outgoing keeper returns to bench row 5 with a "-" prefix. That marks the
                ' player as used, so selection code that skips names starting with "-" ignores
                ' them.
                Visitorbench.Item(1, 5).Value = "-" & OLDINJ
                Visitorstarters.Item(1, 0).Value = NEWINJ
                Visitorstarters.Item(2, 0).Value = NEWINJNO
                ' The struck-out font shows the same mark to the user. Column 3 of that bench row
                ' is cleared to "-" as well.
                Visitorbench.Item(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                Visitorbench.Item(3, 5).Value = "-"
                Visitorbench.Refresh()
            Else
                OLDINJ = homestarters.Item(1, 0).Value 'Name of counter/injured goalie
                OLDINJNO = homestarters.Item(2, 0).Value
                NEWINJ = homebench.Item(1, 5).Value 'Name of replacement goalie
                NEWINJNO = homebench.Item(2, 5).Value
                pbp.Text = NEWINJ & " races out onto the field..."
                If hsubstitutes.Text = "Substitutions remaining: 6" Then
                    hsubstitutes.Text = "Substitutions remaining: 5"
                ElseIf hsubstitutes.Text = "Substitutions remaining: 5" Then
                    hsubstitutes.Text = "Substitutions remaining: 4"
                ElseIf hsubstitutes.Text = "Substitutions remaining: 4" Then
                    hsubstitutes.Text = "Substitutions remaining: 3"
                ElseIf hsubstitutes.Text = "Substitutions remaining: 3" Then
                    hsubstitutes.Text = "Substitutions remaining: 2"
                ElseIf hsubstitutes.Text = "Substitutions remaining: 2" Then
                    hsubstitutes.Text = "Substitutions remaining: 1"
                ElseIf hsubstitutes.Text = "Substitutions remaining: 1" Then
                    hsubstitutes.Text = "Substitutions remaining: 0"
                Else
                End If
                'Swap the Injury information down
                homestarters.Item(1, 0).Value = NEWINJ
                homebench.Item(1, 5).Value = "-" & OLDINJ
                homestarters.Item(1, 0).Value = NEWINJ
                homestarters.Item(2, 0).Value = NEWINJNO
                homebench.Item(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                homebench.Item(3, 5).Value = "-"
                homebench.Refresh()

            End If
            pbp.Refresh()
            hsubstitutes.Refresh()
            vsubstitutes.Refresh()
            Matchsummary.AppendText(Environment.NewLine + time.Text & Chr(9) & " " + pbp.Text)
            Matchsummary.Refresh()
            ' Play resumes with a goal kick on the next click.
            goalkickaction = True
        ElseIf corneraction Then
            corneraction = False
            ' The corner setup runs on this click, and cornerpost handles what follows after a
            ' later click.
            cornerkickpre()
        ElseIf cornerkickpostaction Then
            cornerkickpostaction = False
            cornerpost()
        ElseIf IDKaction = True Then
            IDKaction = False
            ' idk sets up the indirect kick. The IDKresult branch below reads the outcome on a
            ' later click.
            idk()
        ElseIf IDKresult <> "" Then
            ' "PASS1" leads to PASS1action, and any other non-empty value leads to PASS0action.
            ' The string is reset before each call, so the branch does not fire again.
            If IDKresult = "PASS1" Then
                IDKresult = ""
                PASS1action()
            Else
                IDKresult = ""
                PASS0action()
            End If
        ElseIf DKaction Then
            DKaction = False
            ' dk handles the direct kick. DFKresult, read on a later click, picks the follow-up.
            dk()
        ElseIf DFKresult <> "" Then
            'DFKresults
            If DFKresult = "PASS1" Then
                ' Each result clears DFKresult before it is handled, so the branch runs once per
                ' kick.
                DFKresult = ""
                PASS1action()
            ElseIf DFKresult = "PASS2" Then
                DFKresult = ""
                PASS2action()
            ElseIf DFKresult = "SHOT" Then
                DFKresult = ""
                ' assistor1 is the free-kick taker. The shot itself is resolved by the shotaction
                ' branch on the next click.
                pbp.Text = assistor1 & " curls a shot around the wall..."
                NEXTBUTTON.Enabled = False
                comingofffreekick = False
                pbp.Refresh()
                Matchsummary.AppendText(Environment.NewLine + time.Text & Chr(9) & " " + pbp.Text)
                Matchsummary.Refresh()
                ' comingofffreekick was cleared above, before the shot is handed to checkshot.
                shotaction = True
            Else
                ' Any other result is a penalty. This performs the shooter selection of the pKpre0
                ' step at once and sets pKpre1, so the next click validates the shooter.
                DFKresult = ""
                pkpre0 = False
                pKpre1 = True
                If vpossession Then
                    Visitorstarters.ClearSelection()
                    ' A side whose control label reads "CPU" picks its shooter automatically. Any
                    ' other label prompts the user to choose.
                    If V_CONTROL.Text = "CPU" Then
                        'Find the best shooting odds on the squad
                        Dim bestodds As Integer = -1
                        ' bestodds starts at -1, so any non-negative value in column 2 replaces
                        ' it. bestindex stays -1 only if no row qualifies.
                        Dim currentodds As Integer = -1
                        Dim currentname As String = ""
                        Dim r As Integer = 10
                        Dim bestindex As Integer = -1
                        ' The loop scans from row 10 down to row 2, and stops before row 1 is
                        ' read.
                        Do Until r = 1
                            currentodds = Visitorstarters.Item(2, r).Value
                            currentname = Visitorstarters.Item(1, r).Value.substring(0, 1)
                            ' Players whose names start with "-" or a space are skipped. The
                            ' strict > keeps the first row found at the top value, which is the
                            ' higher row number. For example, 70, 80 and 80 in rows 10, 9 and 8
                            ' select row 9.
                            If (currentodds > bestodds) And (currentname <> "-") And (currentname <> " ") Then
                                bestodds = currentodds
                                bestindex = r
                            End If
                            r = r - 1
                        Loop
                        ' Selecting the row sets CurrentRow, which the pKpre1 branch reads as the
                        ' chosen shooter. At least one qualifying row must exist, because index -1
                        ' cannot be selected.
                        Visitorstarters.CurrentCell = Visitorstarters.Item(1, bestindex)
                        Visitorstarters.Rows(bestindex).Selected = True
                    Else
                        ' The prompt starts with "[", which stops auto-roll at the end of this
                        ' handler and waits for the user. Row 10 is selected in advance as a
                        ' default.
                        pbp.Text = "[Select a " & vraw(0) & " player currently on the field to take the penalty kick, and push NEXT.]"
                        Visitorstarters.CurrentCell = Visitorstarters.Item(1, 10)
                        Visitorstarters.Rows(10).Selected = True
                    End If
                Else
                    homestarters.ClearSelection()
                    If H_CONTROL.Text = "CPU" Then
                        'Find the best shooting odds on the squad
                        Dim bestodds As Integer = -1
                        Dim currentodds As Integer = -1
                        Dim currentname As String = ""
                        Dim r As Integer = 10
                        Dim bestindex As Integer = -1
                        Do Until r = 1
                            currentodds = homestarters.Item(2, r).Value
                            currentname = homestarters.Item(1, r).Value.substring(0, 1)
                            If (currentodds > bestodds) And (currentname <> "-") And (currentname <> " ") Then
                                bestodds = currentodds

                                bestindex = r
                            End If
                            r = r - 1
                        Loop
                        homestarters.CurrentCell = homestarters.Item(1, bestindex)
                        homestarters.Rows(bestindex).Selected = True
                    Else
                        pbp.Text = "[Select a " & hraw(0) & " player currently on the field to take the penalty kick, and push NEXT.]"
                        homestarters.CurrentCell = homestarters.Item(1, 10)
                        homestarters.Rows(10).Selected = True
                    End If
                End If
                pbp.Refresh()
            End If

        ElseIf throwin Then
            ' Throw-in: a thrower, a receiver and an opponent are drawn, then one roll decides who
            ' ends up with the ball.
            throwin = False
            assistor1 = "-"
            attacker = "-"
            defender = "-"
            If vpossession Then

                ' All three names start as "-", so each loop draws at least once.
                Do Until assistor1.Substring(0, 1) <> "-"
                    Dim Y As Integer
                    ' With Next's exclusive upper bound the thrower comes from rows 1 to 8, never
                    ' the goalkeeper row 0.
                    Y = Dice.Next(1, 9)
                    assistor1 = Visitorstarters.Item(1, Y).Value
                Loop

                ' The receiver comes from rows 3 to 10 and must differ from the thrower. At least
                ' one other available player must be in that range.
                Do Until (attacker.Substring(0, 1) <> "-") And (attacker <> assistor1)
                    Dim Y As Integer
                    Y = Dice.Next(3, 11)
                    attacker = Visitorstarters.Item(1, Y).Value
                Loop
                Do Until defender.Substring(0, 1) <> "-"
                    Dim Y As Integer
                    ' The opponent comes from rows 1 to 4 of the other side's starters.
                    Y = Dice.Next(1, 5)
                    defender = homestarters.Item(1, Y).Value
                Loop
            Else

                Do Until assistor1.Substring(0, 1) <> "-"
                    Dim Y As Integer
                    Y = Dice.Next(1, 9)
                    assistor1 = homestarters.Item(1, Y).Value
                Loop
                Do Until (attacker.Substring(0, 1) <> "-") And (attacker <> assistor1)
                    Dim Y As Integer
                    Y = Dice.Next(3, 11)
                    attacker = homestarters.Item(1, Y).Value
                Loop

                Do Until defender.Substring(0, 1) <> "-"
                    Dim Y As Integer
                    Y = Dice.Next(1, 5)
                    defender = Visitorstarters.Item(1, Y).Value
                Loop
            End If
            'Objective: roll a D10, go from there to get CHOP as well

            Dim P As Integer
            ' P runs from 1 to 10. Rolls 1 to 7 keep the ball, which is a 70 percent chance, and
            ' rolls 8 to 10 turn it over.
            P = Dice.Next(1, 11)
            If P < 8 Then
                'Front lobs
                Select Case P
                    Case 1 To 2
                        pbp.Text = assistor1 & " throws it in, taken by " & attacker & "..."
                    Case 3 To 4
                        pbp.Text = assistor1 & " throws it in for " & attacker & ", guarded closely by " & defender & "..."
                    Case 5 To 6
                        pbp.Text = assistor1 & " throws it in to " & attacker & "..."
                    Case Is = 7
                        pbp.Text = assistor1 & " throws it in... chested down by " & attacker & "..."
                End Select
                ' When the ball is kept, the receiver becomes assistor1 and carries the next move.
                assistor1 = attacker
            Else
                'CHOP throwin - the D'er comes right back
                Select Case P
                    Case Is = 8
                        pbp.Text = assistor1 & " throws it in, where it's intercepted by " & defender & "..."
                    Case Is = 9
                        pbp.Text = assistor1 & " throws it in for " & attacker & ", but it's quickly taken away by " & defender & "..."
                    Case Is = 10
                        pbp.Text = assistor1 & " throws it in for " & attacker & ", but " & defender & " wins the ball back with a nice challenge..."
                End Select
                ' On a turnover the opponent becomes assistor1 and possession switches. For
                ' example, P = 9 gives the ball to the defender after the receiver touches it.
                assistor1 = defender
                If vpossession Then
                    balltohom()
                Else
                    balltovis()
                End If

            End If
            pbp.Refresh()
            ' Unlike the kick-off pass, a throw-in advances the clock at the end of this click,
            ' and FACrollaction resolves the next move.
            clockrun = True
            FACrollaction = True
        ElseIf pKpre0 Then
            ' The penalty shooter is chosen here. pKpre1 is set so the next click validates the
            ' choice and takes the kick.
            pkpre0 = False
            pKpre1 = True
            If vpossession Then
                Visitorstarters.ClearSelection()
                ' The CPU pick uses the same scan as the direct-kick fallback: rows 10 down to 2,
                ' the highest column-2 value, and the higher row wins a tie.
                If V_CONTROL.Text = "CPU" Then
                    'Find the best shooting odds on the squad
                    Dim bestodds As Integer = -1
                    Dim currentodds As Integer = -1
                    Dim currentname As String = ""
                    Dim r As Integer = 10
                    Dim bestindex As Integer = -1
                    Do Until r = 1
                        currentodds = Visitorstarters.Item(2, r).Value
                        currentname = Visitorstarters.Item(1, r).Value.substring(0, 1)
                        If (currentodds > bestodds) And (currentname <> "-") And (currentname <> " ") Then
                            bestodds = currentodds

                            bestindex = r
                        End If
                        r = r - 1
                    Loop
                    Visitorstarters.CurrentCell = Visitorstarters.Item(1, bestindex)
                    Visitorstarters.Rows(bestindex).Selected = True
                Else
                    ' The bracketed prompt stops auto-roll, and row 10 is selected in advance.
                    pbp.Text = "[Select a " & vraw(0) & " player currently on the field to take the penalty kick, and push NEXT.]"
                    Visitorstarters.CurrentCell = Visitorstarters.Item(1, 10)
                    Visitorstarters.Rows(10).Selected = True
                End If
            Else
                homestarters.ClearSelection()
                If H_CONTROL.Text = "CPU" Then
                    'Find the best shooting odds on the squad
                    Dim bestodds As Integer = -1
                    Dim currentodds As Integer = -1
                    Dim currentname As String = ""
                    Dim r As Integer = 10
                    Dim bestindex As Integer = -1
                    Do Until r = 1
                        currentodds = homestarters.Item(2, r).Value
                        currentname = homestarters.Item(1, r).Value.substring(0, 1)
                        If (currentodds > bestodds) And (currentname <> "-") And (currentname <> " ") Then
                            bestodds = currentodds

                            bestindex = r
                        End If
                        r = r - 1
                    Loop
                    homestarters.CurrentCell = homestarters.Item(1, bestindex)
                    homestarters.Rows(bestindex).Selected = True

                Else
                    pbp.Text = "[Select a " & hraw(0) & " player currently on the field to take the penalty kick, and push NEXT.]"
                    homestarters.CurrentCell = homestarters.Item(1, 10)
                    homestarters.Rows(10).Selected = True
                End If
            End If
            pbp.Refresh()
        ElseIf pKpre1 Then
            'Need to make sure the selection isn't a goalie or not a starter!
            Dim pkpost1 As Integer
            ' pkpost1 picks one of four run-up messages and has no effect on the outcome.
            pkpost1 = Dice.Next(1, 5)
            Dim pkpost1X As Integer
            Dim pkpost1shooter As String
            If vpossession Then
                ' The selected row is the shooter. A "-" name is refused and pKpre1 stays set, so
                ' the next click checks the new selection again.
                pkpost1X = Visitorstarters.CurrentRow.Index
                pkpost1shooter = Visitorstarters.Item(1, pkpost1X).Value
                ' The refused path still sets PKpost and PKshooter below. pKpre1 comes earlier in
                ' the chain, so the selection step repeats until a valid player is chosen.
                If pkpost1shooter.Substring(0, 1) = "-" Then
                    pbp.Text = "[Please choose another player, one who isn't injured or sent off.]"
                    pbp.Refresh()

                ElseIf pkpost1X > -1 And pkpost1X < 11 Then
                    ' Any row from 0 to 10 is accepted. Clearing pKpre1 lets the PKpost branch run
                    ' on the next click.
                    pKpre1 = False
                    soundshortwhistle()
                    Select Case pkpost1
                        Case 1
                            pbp.Text = pkpost1shooter & " studies the goal, preps for the penalty, approaches the ball and SHOOTS!"
                        Case 2
                            pbp.Text = pkpost1shooter & " is ready to take the penalty... wasting no time, " & pkpost1shooter & " steps into a SHOT!"
                        Case 3
                            pbp.Text = pkpost1shooter & " studies the keeper, takes a few stutter steps and FIRES the penalty kick!"
                        Case 4
                            pbp.Text = pkpost1shooter & " to take the penalty kick... " & pkpost1shooter & " carefully picks a spot, approaches the ball, and SHOOTS!"
                    End Select
                    pbp.Refresh()
                    Visitorbench.ClearSelection()
                    Visitorstarters.ClearSelection()
                End If
            Else
                pkpost1X = homestarters.CurrentRow.Index
                pkpost1shooter = homestarters.Item(1, pkpost1X).Value
                If pkpost1shooter.Substring(0, 1) = "-" Then
                    pbp.Text = "[Please choose another player, one who isn't injured or sent off.]"
                    pbp.Refresh()

                ElseIf pkpost1X > -1 And pkpost1X < 11 Then
                    pKpre1 = False
                    soundshortwhistle()
                    Select Case pkpost1
                        Case 1
                            pbp.Text = pkpost1shooter & " studies the goal, preps for the penalty, approaches the ball and SHOOTS!"
                        Case 2
                            pbp.Text = pkpost1shooter & " is ready to take the penalty... wasting no time, " & pkpost1shooter & " steps into a SHOT!"
                        Case 3
                            pbp.Text = pkpost1shooter & " studies the keeper, takes a few stutter steps and FIRES the penalty kick!"
                        Case 4
                            pbp.Text = pkpost1shooter & " to take the penalty kick... " & pkpost1shooter & " carefully picks a spot, approaches the ball, and SHOOTS!"
                    End Select
                    pbp.Refresh()
                    homebench.ClearSelection()
                    homestarters.ClearSelection()
                End If
            End If
            'save the name and call the challenge
            PKpost = True
            ' Visual Basic names are not case-sensitive, so PKshooter and the pkshooter used below
            ' are the same variable. The same holds for pKpre0 and pkpre0.
            PKshooter = pkpost1shooter
            Matchsummary.AppendText(Environment.NewLine + time.Text & Chr(9) & " " + pbp.Text)
            Matchsummary.Refresh()
        ElseIf PKpost Then
            ' Resolves a penalty during play. Two extra players are drawn first for possible
            ' rebound messages.
            PKpost = False

            'Here we go: the post-shot stuff!
            'We need to decide: does the goal go in?  Have both goalie and assistor? (keeper only if things go badly, a save automatically generates a movement to the goalie's assistor/teammate)
            Dim pkpost2outcome As Integer
            ' pkpost2outcome runs from 1 to 100. Rolls 1 to 10 miss, 11 to 15 are saved for a
            ' corner, 16 is saved and cleared, 17 is saved and shot again, and 18 to 100 are
            ' goals, which is 83 percent.
            pkpost2outcome = Dice.Next(1, 101)
            Dim pkpost2goal As Boolean = False
            Dim keeper As String

            'goalie/teammate roll
            Dim dived As String = "-"
            Dim knockdown As String = "-"
            Dim keepernum As Integer
            Dim teammatenum As Integer
            If vpossession Then
                keeper = homestarters.Item(1, 0).Value
                ' knockdown is an attacking teammate from rows 8 to 10 and is used only in the
                ' rebound-shot message. Each loop needs one available player in its range.
                Do Until knockdown.Substring(0, 1) <> "-"
                    teammatenum = Dice.Next(8, 11)
                    knockdown = Visitorstarters.Item(1, teammatenum).Value
                Loop
                Do Until dived.Substring(0, 1) <> "-"
                    ' dived is a defender from rows 1 to 4 of the side defending the penalty. The
                    ' keeper is always taken from row 0 without a check.
                    keepernum = Dice.Next(1, 5)
                    dived = homestarters.Item(1, keepernum).Value
                Loop
            Else
                keeper = Visitorstarters.Item(1, 0).Value
                Do Until knockdown.Substring(0, 1) <> "-"
                    teammatenum = Dice.Next(8, 11)
                    knockdown = homestarters.Item(1, teammatenum).Value
                Loop
                Do Until dived.Substring(0, 1) <> "-"
                    keepernum = Dice.Next(1, 5)
                    dived = Visitorstarters.Item(1, keepernum).Value
                Loop
            End If

            'Save as pbp.text for the result!!!!!
            Select Case pkpost2outcome
                ' A miss counts a shot but not a shot on target, then hands the ball to the
                ' defending side for a goal kick.
                Case 1 To 5
                    'MISS HIGH
                    pbp.Text = "OH! The shot misses high and wide! What a waste!"
                    pbp.Refresh()
                    If vpossession Then
                        ' For the visitor, ComboBox3 index 1 plays the road sound and any other
                        ' index plays the home sound. The home side always gets the road sound.
                        vshots += 1
                        vshotssb.Text = vshots
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                        vshotssb.Refresh()
                        balltohom()
                    Else
                        hshots += 1
                        hshotssb.Text = hshots
                        soundroadgoal()
                        hshotssb.Refresh()
                        balltovis()
                    End If
                    ' goalkickaction makes the next click take the goal kick.
                    goalkickaction = True
                    ' Substitutions are opened at this stoppage, and a pending CPU
                    ' auto-substitution runs at once below.
                    enablesubs() 'If you need to substitute, do it NOW
                    Matchsummary.AppendText(Environment.NewLine + time.Text & Chr(9) & " " + pbp.Text)
                    Matchsummary.Refresh()
                    ' Each auto-substitution flag is cleared before its routine runs, so the
                    ' routine runs once for this stoppage.
                    If vautosubtime Then
                        NEXTBUTTON.Enabled = False
                        vautosubtime = False
                        vautosub()
                    End If
                    If hautosubtime Then
                        NEXTBUTTON.Enabled = False
                        hautosubtime = False
                        hautosub()
                    End If
                    ' Exit Select only leaves the Select. Logging and the NEXT handling after End
                    ' Select still run.
                    Exit Select
                ' The same steps as the wide miss, with a different message.
                Case 6 To 10
                    'MISS
                    pbp.Text = "OH! The shot misses high! " & pkshooter & " can't believe it!"
                    pbp.Refresh()
                    If vpossession Then
                        vshots += 1
                        vshotssb.Text = vshots
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                        vshotssb.Refresh()
                        balltohom()
                    Else
                        hshots += 1
                        hshotssb.Text = hshots
                        soundroadgoal()
                        hshotssb.Refresh()
                        balltovis()
                    End If
                    goalkickaction = True
                    enablesubs() 'If you need to substitute, do it NOW
                    Matchsummary.AppendText(Environment.NewLine + time.Text & Chr(9) & " " + pbp.Text)
                    Matchsummary.Refresh()
                    If vautosubtime Then
                        NEXTBUTTON.Enabled = False
                        vautosubtime = False
                        vautosub()
                    End If
                    If hautosubtime Then
                        NEXTBUTTON.Enabled = False
                        hautosubtime = False
                        hautosub()
                    End If
                    Exit Select
                ' A save counts a shot for the shooter and a save for the keeper's side. It also
                ' gives the shooting side a corner, which corneraction starts on the next click.
                Case 11 To 13
                    'SAVE
                    pbp.Text = "SAVE MADE! " & keeper & " punched it over the bar for the corner!"
                    pbp.Refresh()
                    If vpossession Then
                        vshots += 1
                        vshotssb.Text = vshots
                        vshotssb.Refresh()
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                        hsaves += 1
                        hsavessb.Text = hsaves
                        hsavessb.Refresh()
                        vcorners += 1
                        vcornerssb.Text = vcorners
                        vcornerssb.Refresh()
                    Else
                        hshots += 1
                        hshotssb.Text = hshots
                        hshotssb.Refresh()
                        vsaves += 1
                        soundroadgoal()
                        vsavessb.Text = vsaves
                        vsavessb.Refresh()
                        hcorners += 1
                        hcornerssb.Text = hcorners
                        hcornerssb.Refresh()
                    End If
                    corneraction = True
                    enablesubs() 'If you need to substitute, do it NOW
                    Matchsummary.AppendText(Environment.NewLine + time.Text & Chr(9) & " " + pbp.Text)
                    Matchsummary.Refresh()
                    If vautosubtime Then
                        NEXTBUTTON.Enabled = False
                        vautosubtime = False
                        vautosub()
                    End If
                    If hautosubtime Then
                        NEXTBUTTON.Enabled = False
                        hautosubtime = False
                        hautosub()
                    End If
                    Exit Select
                Case 14 To 15
                    'SAVE tips it off the post, cornerkick
                    pbp.Text = "SAVE MADE! " & keeper & " tipped it wide for the corner!"
                    pbp.Refresh()
                    If vpossession Then
                        vshots += 1
                        vshotssb.Text = vshots
                        vshotssb.Refresh()
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                        hsaves += 1
                        hsavessb.Text = hsaves
                        hsavessb.Refresh()
                        vcorners += 1
                        vcornerssb.Text = vcorners
                        vcornerssb.Refresh()
                    Else
                        hshots += 1
                        hshotssb.Text = hshots
                        hshotssb.Refresh()
                        soundroadgoal()
                        vsaves += 1
                        vsavessb.Text = vsaves
                        vsavessb.Refresh()
                        hcorners += 1
                        hcornerssb.Text = hcorners
                        hcornerssb.Refresh()
                    End If
                    corneraction = True
                    enablesubs() 'If you need to substitute, do it NOW
                    Matchsummary.AppendText(Environment.NewLine + time.Text & Chr(9) & " " + pbp.Text)
                    Matchsummary.Refresh()
                    If vautosubtime Then
                        NEXTBUTTON.Enabled = False
                        vautosubtime = False
                        vautosub()
                    End If
                    If hautosubtime Then
                        NEXTBUTTON.Enabled = False
                        hautosubtime = False
                        hautosub()
                    End If
                    Exit Select
                ' A cleared save turns possession over, puts the ball deep in the shooter's own
                ' half and leads to a roll.
                Case 16
                    'SAVE, the rebound is swept away by a defender
                    pbp.Text = "SAVE MADE! " & keeper & "! The rebound is swept away by " & dived & "..."
                    pbp.Refresh()
                    If vpossession Then
                        vshots += 1
                        vshotssb.Text = vshots
                        vshotssb.Refresh()
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                        hsaves += 1
                        hsavessb.Text = hsaves
                        hsavessb.Refresh()
                        balltohom()
                        ' Zone 8 is used when the visitor shot and zone 1 when the home side shot,
                        ' giving the ball to the defending side at its own end.
                        zone = 8
                    Else
                        hshots += 1
                        hshotssb.Text = hshots
                        hshotssb.Refresh()
                        vsaves += 1
                        soundroadgoal()
                        vsavessb.Text = vsaves
                        vsavessb.Refresh()
                        balltovis()
                        zone = 1
                    End If
                    changezonegraphic()
                    ' The clearance is resolved as an open-play roll on the next click.
                    FACrollaction = True
                    'And allow the ball to get grubbed up, a regular scrum
                Case 17
                    'SAVE, the rebound is taken by a teammate who shoots
                    pbp.Text = "SAVE MADE by " & keeper & ", but the rebound is taken by " & knockdown & " who SHOOTS!"
                    pbp.Refresh()
                    If vpossession Then
                        vshots += 1
                        vshotssb.Text = vshots
                        vshotssb.Refresh()
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                        hsaves += 1
                        hsavessb.Text = hsaves
                        hsavessb.Refresh()
                    Else
                        hshots += 1
                        hshotssb.Text = hshots
                        hshotssb.Refresh()
                        soundroadgoal()
                        vsaves += 1
                        vsavessb.Text = vsaves
                        vsavessb.Refresh()
                    End If

                    If vpossession Then
                        zone = 8
                    Else
                        zone = 1
                    End If
                    changezonegraphic()

                    ' The teammate who follows up becomes the shooter-setter for checkshot.
                    assistor1 = knockdown

                    ' plus2bonus and shotaction make the next click resolve the rebound as a shot,
                    ' with whatever bonus checkshot gives for plus2bonus.
                    plus2bonus = True
                    shotaction = True
                ' Every goal case only sets pkpost2goal and a message. The score is changed after
                ' End Select.
                Case 18 To 38
                    'GOAL, never had a chance
                    pkpost2goal = True
                    pbp.Text = "GOAL!!! " & keeper & " Never had a chance!"

                    pbp.Refresh()
                Case 39 To 58
                    'GOAL, guessed wrong
                    pkpost2goal = True
                    pbp.Text = "GOAL!!! " & keeper & " guessed wrong, and " & pkshooter & " buried it!"

                    pbp.Refresh()
                Case 59 To 78
                    'GOAL, top cornered GOAL
                    pkpost2goal = True
                    pbp.Text = "GOAL!!! " & pkshooter & " DRILLED the top corner!"

                    pbp.Refresh()
                Case 79 To 90
                    'GOAL, tipped in
                    pkpost2goal = True
                    pbp.Text = "GOAL!!! " & keeper & " got a piece of it, but couldn't stop the blistering shot!"

                    pbp.Refresh()
                ' 90 also falls inside the earlier 79 To 90 case. Select Case takes the first
                ' match, so this case covers 91 to 100.
                Case 90 To 100
                    'GOAL, but dove meh
                    pkpost2goal = True
                    pbp.Text = "GOAL!!! " & pkshooter & " hammered it past the diving keeper!"

                    pbp.Refresh()
            End Select

            ' Every outcome, including the rebound and clearance cases without Exit Select, is
            ' logged here once.
            Matchsummary.AppendText(Environment.NewLine + time.Text & Chr(9) & " " + pbp.Text)
            Matchsummary.Refresh()

            'Here pkpost2goal is evaluated along w/ miss/chase strings
            NEXTBUTTON.Enabled = True

            ' Goal bookkeeping: shots, shots on target and score each rise by one for the scoring
            ' side.
            If pkpost2goal = True Then

                'Goal marker
                pkpost2goal = False
                If vpossession Then
                    vshots = vshots + 1
                    ' Only a goal counts as on target here. Misses and saves above raise shots
                    ' alone.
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
                    ' Each side's goal has its own field image.
                    Field.Image = My.Resources.zonehgoal
                Else
                    hshots += 1
                    hsog += 1
                    hscore += 1
                    soundhomegoal()
                    hsogsb.Text = hsog.ToString
                    hscoresb.Text = hscore
                    hshotssb.Text = hshots.ToString
                    Field.Image = My.Resources.zonevgoal
                End If
                Field.Refresh()
                ' With the golden goal in force, the goal ends the match through Goldengoaled.
                ' Otherwise startplay restarts play with the side that conceded.
                If Goldengoal = True Then
                    Goldengoaled = True
                Else
                    startplay = True
                End If
                ' goalscorer is set for goalscoreid. The scoring line then records the time, the
                ' score, the scoring side's third raw entry, "GOAL" and the shooter marked "(PK)".
                goalscorer = pkshooter
                goalscoreid()
                If vpossession Then
                    ' The score in the line is always visitor first. For example, a home goal at
                    ' "67'" that makes it 1-2 reads "67'", tab, "1 - 2".
                    scoringsummary.AppendText(Environment.NewLine + time.Text & Chr(9) & vscore.ToString & " - " & hscore.ToString & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "GOAL" & Chr(9) & pkshooter & " (PK)")
                Else
                    scoringsummary.AppendText(Environment.NewLine + time.Text & Chr(9) & vscore.ToString & " - " & hscore.ToString & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "GOAL" & Chr(9) & pkshooter & " (PK)")
                End If
                scoringsummary.Refresh()
                ' The penalty names are cleared so that a later step cannot credit this kick.
                pkshooter = ""

                assistor1 = ""
                assistor = ""
                NEXTBUTTON.Enabled = True
            End If
        ElseIf Goldengoaled Then
            ' Ends the match after a golden goal. The leading side is named first, using "That'll
            ' do it!" wordings with the same article rules as the final whistle.
            sounddoublewhistle()
            time.Text = "FT"
            vautosubtime = False
            hautosubtime = False
            If vscore > hscore Then
                If Intro.ComboBox3.SelectedIndex = 0 Then
                    If vraw(2) = "1" And hraw(2) = "1" Then
                        pbp.Text = "That'll do it! Our final score from " & hraw(5) & ": The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore & "!"
                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                        pbp.Text = "That'll do it! Our final score from " & hraw(5) & ": " & vraw(0) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & "!"
                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                        pbp.Text = "That'll do it! Our final score from " & hraw(5) & ": The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                    Else
                        pbp.Text = "That'll do it! Our final score from " & hraw(5) & ": " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                    End If
                Else
                    If vraw(2) = "1" And hraw(2) = "1" Then
                        pbp.Text = "That'll do it! Our final score: The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore & "!"
                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                        pbp.Text = "That'll do it! Our final score: " & vraw(0) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & "!"
                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                        pbp.Text = "That'll do it! Our final score: The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                    Else
                        pbp.Text = "That'll do it! Our final score: " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                    End If
                End If
                pbp.Refresh()
                Matchsummary.AppendText(Environment.NewLine + time.Text & Chr(9) & " " + pbp.Text)
                Matchsummary.Refresh()
            Else 'H wins
                If Intro.ComboBox3.SelectedIndex = 0 Then
                    If vraw(2) = "1" And hraw(2) = "1" Then
                        pbp.Text = "That'll do it! Our final score from " & hraw(5) & ": The " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & " and the " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & "!"
                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                        pbp.Text = "That'll do it! Our final score from " & hraw(5) & ": " & hraw(0) & " " & hscore.ToString & " and the " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & "!"
                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                        pbp.Text = "That'll do it! Our final score from " & hraw(5) & ": The " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore.ToString & "!"
                    Else
                        pbp.Text = "That'll do it! Our final score from " & hraw(5) & ": " & hraw(0) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore.ToString & "!"
                    End If
                Else
                    If vraw(2) = "1" And hraw(2) = "1" Then
                        pbp.Text = "That'll do it! Our final score: The " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & " and the " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & "!"
                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                        pbp.Text = "That'll do it! Our final score: " & hraw(0) & " " & hscore.ToString & " and the " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & "!"
                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                        pbp.Text = "That'll do it! Our final score: The " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore.ToString & "!"
                    Else
                        pbp.Text = "That'll do it! Our final score: " & hraw(0) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore.ToString & "!"
                    End If
                    pbp.Refresh()
                End If

                pbp.Refresh()
                Matchsummary.AppendText(Environment.NewLine + time.Text & Chr(9) & " " + pbp.Text)
                Matchsummary.Refresh()
            End If

            ' Both golden-goal flags are reset. With time.Text at "FT", NEXT stays off for good.
            Goldengoal = False
            Goldengoaled = False
            NEXTBUTTON.Enabled = False
        ElseIf PKshootout Then
            ' Starts the shootout: the clock label shows "PK", both tallies and pkround start
            ' fresh, and the clock stops.
            PKshootout = False
            time.Text = "PK"
            time.Refresh()
            vpks = 0
            hpks = 0
            pkround = 1
            clockrun = False
            ' PKSHOOTTIME takes over the shootout. The later shootout branches resume from the
            ' flags it and PKPREACTION set.
            PKSHOOTTIME()
        ElseIf vpksubs Then
            ' Applies the shootout selection made for the visitor. Any row other than row 0 is
            ' struck out of the shootout.
            vpksubs = False
            Dim Zed As Integer
            Zed = Visitorstarters.CurrentRow.Index
            ' Row 0 is left untouched. Choosing it changes nothing before PKSHOOTTIME is called
            ' again.
            If Zed = 0 Then
            Else
                ' Columns 3 and 1 get a "-" prefix. For example, a name in row 4 becomes "-" plus
                ' the name, which the shooter checks then refuse.
                Visitorstarters.Item(3, Zed).Value = "-" & Visitorstarters.Item(3, Zed).Value
                Visitorstarters.Item(1, Zed).Value = "-" & Visitorstarters.Item(1, Zed).Value
                Visitorstarters.Item(1, Zed).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                Visitorstarters.Refresh()
                Visitorstarters.ClearSelection()

            End If
            ' PKSHOOTTIME runs again whether or not a row was struck out.
            PKSHOOTTIME()
        ElseIf hpksubs Then
            hpksubs = False
            Dim Zed As Integer
            Zed = homestarters.CurrentRow.Index
            If Zed = 0 Then
            Else
                homestarters.Item(3, Zed).Value = "-" & homestarters.Item(3, Zed).Value
                homestarters.Item(1, Zed).Value = "-" & homestarters.Item(1, Zed).Value
                homestarters.Item(1, Zed).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                homestarters.Refresh()
                homestarters.ClearSelection()

            End If
            PKSHOOTTIME()
        ElseIf pkwalkup Then
            'PICK SHOOTER!
            Dim shootactive As Integer
            Dim pkwalkup1 As Integer
            ' pkwalkup1 picks one of four run-up messages. The home wording for the fourth differs
            ' slightly.
            pkwalkup1 = Dice.Next(1, 5)
            If vpossession Then
                ' The shooter is the selected visitor row. A "-" name keeps pkwalkup set, so the
                ' next click checks the selection again.
                shootactive = Visitorstarters.CurrentRow.Index
                shootoutshooter = Visitorstarters.Item(1, shootactive).Value
                If shootoutshooter.Substring(0, 1) = "-" Then
                    pbp.Text = "[Please choose another player]"
                    pbp.Refresh()

                ElseIf shootactive > -1 And shootactive < 11 Then
                    ' A valid pick clears pkwalkup. The shooter is then struck out with a "-"
                    ' prefix, so the same player is refused in a later round.
                    pkwalkup = False
                    soundshortwhistle()
                    Select Case pkwalkup1
                        Case 1
                            pbp.Text = shootoutshooter & " studies the goal, preps for the penalty, approaches the ball and SHOOTS!"
                        Case 2
                            pbp.Text = shootoutshooter & " is ready to take the penalty... wasting no time, " & shootoutshooter & " steps into a SHOT!"
                        Case 3
                            pbp.Text = shootoutshooter & " studies the keeper, takes a few stutter steps and FIRES the penalty kick!"
                        Case 4
                            pbp.Text = shootoutshooter & " to take the penalty kick... " & shootoutshooter & " carefully picks a spot, approaches the ball, and SHOOTS!"
                    End Select
                    pbp.Refresh()
                    Matchsummary.AppendText(Environment.NewLine + time.Text & Chr(9) & " " + pbp.Text)
                    Matchsummary.Refresh()
                    'deactivate the shooter from the formation
                    Dim sat As Integer
                    Dim oldname As String
                    sat = Visitorstarters.CurrentRow.Index
                    oldname = Visitorstarters.Item(1, sat).Value
                    Visitorstarters.Item(1, sat).Value = "-" & oldname
                    Visitorstarters.Item(1, sat).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Visitorstarters.ClearSelection()
                    Visitorstarters.Refresh()
                    ' The next click decides the kick.
                    pkshootoutresult = True
                End If

            Else
                shootactive = homestarters.CurrentRow.Index
                shootoutshooter = homestarters.Item(1, shootactive).Value
                If shootoutshooter.Substring(0, 1) = "-" Then
                    pbp.Text = "[Please choose another player]"
                    pbp.Refresh()
                ElseIf shootactive > -1 And shootactive < 11 Then
                    pkwalkup = False
                    soundshortwhistle()
                    Select Case pkwalkup1
                        Case 1
                            pbp.Text = shootoutshooter & " studies the goal, preps for the penalty, approaches the ball and SHOOTS!"
                        Case 2
                            pbp.Text = shootoutshooter & " is ready to take the penalty... wasting no time, " & shootoutshooter & " steps into a SHOT!"
                        Case 3
                            pbp.Text = shootoutshooter & " studies the keeper, takes a few stutter steps and FIRES the penalty kick!"
                        Case 4
                            pbp.Text = shootoutshooter & " to take the penalty kick, feeling some pressure... " & shootoutshooter & " carefully picks a spot, approaches the ball, and SHOOTS!"
                    End Select
                    pbp.Refresh()
                    Matchsummary.AppendText(Environment.NewLine + time.Text & Chr(9) & " " + pbp.Text)
                    Matchsummary.Refresh()
                    'deactivate the shooter from the formation
                    Dim sat As Integer
                    Dim oldname As String
                    sat = homestarters.CurrentRow.Index
                    oldname = homestarters.Item(1, sat).Value
                    homestarters.Item(1, sat).Value = "-" & oldname
                    homestarters.Item(1, sat).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    homestarters.ClearSelection()
                    homestarters.Refresh()
                    pkshootoutresult = True
                End If
            End If

        ElseIf pkshootoutresult Then
            ' Decides one shootout kick and then checks whether the shootout is over. pkround
            ' counts single kicks, not pairs.
            pkshootoutresult = False
            Dim pkpost2outcome As Integer
            ' Rolls 1 to 20 fail and 21 to 100 score, which is 80 percent.
            pkpost2outcome = Dice.Next(1, 101)

            Dim pkpost2goal As Boolean = False
            Dim keeper As String
            If vpossession Then
                keeper = homestarters.Item(1, 0).Value
            Else
                keeper = Visitorstarters.Item(1, 0).Value
            End If
            'rig rigged die rolls
            If pkround = 17 Or pkround = 19 Then
                ' Kicks 17 and 19 are fixed at 7, a miss, and kicks 18 and 20 at 95, a goal. If
                ' the sides are level after kick 16, kick 17 misses and kick 18 scores, leaving a
                ' difference of one on an even round above 11, which ends the shootout.
                pkpost2outcome = 7
            ElseIf pkround = 18 Or pkround = 20 Then
                pkpost2outcome = 95
            End If

            ' Every non-scoring case plays a sound and sets a field image but changes no tally.
            Select Case pkpost2outcome
                Case 1 To 3
                    'OH! The shot misses high and wide!
                    pbp.Text = "OH! The shot misses high and wide! What a waste!"
                    If vpossession Then
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If

                    Else
                        soundroadgoal()
                    End If
                    pbp.Refresh()

                    ' Misses, woodwork and the two plainer saves show the blank field. Saves from
                    ' 16 to 20 show the goalkeeper image instead.
                    Field.Image = My.Resources.zoneblank
                    Field.Refresh()
                    Exit Select
                Case 4 To 5
                    'bounced off the post

                    pbp.Text = "OFF THE POST! NO GOAL! " & shootoutshooter & " is in shock!"
                    If vpossession Then
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                    Else
                        soundroadgoal()
                    End If
                    pbp.Refresh()
                    Field.Image = My.Resources.zoneblank
                    Field.Refresh()
                    Exit Select
                Case 6 To 8
                    'MISS HIGH
                    pbp.Text = "OH! The shot misses high! " & shootoutshooter & " can't believe it!"
                    If vpossession Then
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                    Else
                        soundroadgoal()
                    End If
                    pbp.Refresh()
                    Field.Image = My.Resources.zoneblank
                    Field.Refresh()
                    Exit Select
                Case 9 To 10
                    'OH! It hits the crossbar FLATLY!
                    pbp.Text = "OFF THE BAR! NO GOAL! " & shootoutshooter & " can't believe it!"
                    If vpossession Then
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                    Else
                        soundroadgoal()
                    End If
                    pbp.Refresh()
                    Field.Image = My.Resources.zoneblank
                    Field.Refresh()
                    Exit Select
                Case 11 To 13
                    'SAVE
                    pbp.Text = "SAVE MADE! " & keeper & " punched it over the bar!!!"
                    If vpossession Then
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                    Else
                        soundroadgoal()
                    End If
                    pbp.Refresh()
                    Field.Image = My.Resources.zoneblank
                    Field.Refresh()
                    Exit Select
                Case 14 To 15
                    'SAVE! the ball tips off the post
                    pbp.Text = "SAVE MADE! " & keeper & " tipped it wide!!!"
                    If vpossession Then
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                    Else
                        soundroadgoal()
                    End If
                    pbp.Refresh()
                    Field.Image = My.Resources.zoneblank
                    Field.Refresh()
                    Exit Select
                Case 16
                    'SAVE! (lol)
                    pbp.Text = "SAVE MADE! A superb play by " & keeper & "!"
                    If vpossession Then
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                    Else
                        soundroadgoal()
                    End If
                    pbp.Refresh()
                    Field.Image = My.Resources.zonehgoalie
                    Field.Refresh()
                    Exit Select
                ' The range includes the forced 17 and 19 rolls only when the fixed values are not
                ' applied. The forced 7 falls in the high miss above.
                Case 17 To 20
                    'SAVE! (lol)
                    pbp.Text = "SAVE MADE by " & keeper & "! Simply remarkable!"
                    If vpossession Then
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                    Else
                        soundroadgoal()
                    End If
                    pbp.Refresh()
                    Field.Image = My.Resources.zonehgoalie
                    Field.Refresh()
                    Exit Select
                ' Goal wordings only set pkpost2goal. The tally is updated after the Select.
                Case 21 To 38
                    'GOAL, never had a chance
                    pkpost2goal = True
                    pbp.Text = "GOAL! " & keeper & " never had a chance!"
                    pbp.Refresh()

                Case 39 To 58
                    'GOAL, guessed wrong
                    pkpost2goal = True
                    pbp.Text = "GOAL! " & keeper & " guessed wrong, and " & shootoutshooter & " buried it!"

                    pbp.Refresh()

                Case 59 To 78
                    'GOAL, top cornered GOAL
                    pkpost2goal = True
                    pbp.Text = "GOAL! " & shootoutshooter & " DRILLED the top corner!"

                    pbp.Refresh()

                Case 79 To 90
                    'GOAL, tipped in
                    pkpost2goal = True
                    pbp.Text = "GOAL! " & keeper & " got a piece of it, but couldn't stop the blistering shot!"
                    pbp.Refresh()

                Case 90 To 100
                    'GOAL, but dove meh
                    pkpost2goal = True
                    pbp.Text = "GOAL! " & shootoutshooter & " hammered it past the diving keeper!"
                    pbp.Refresh()
            End Select
            Matchsummary.AppendText(Environment.NewLine + time.Text & Chr(9) & " " + pbp.Text)
            Matchsummary.Refresh()
            NEXTBUTTON.Enabled = True
            ' A goal adds one to the kicking side's tally. Both sides use the zonehgoal image
            ' here.
            If pkpost2goal = True Then
                pkpost2goal = False
                If vpossession Then
                    vpks += 1
                    Field.Image = My.Resources.zonehgoal
                    If Intro.ComboBox3.SelectedIndex = 1 Then
                        soundhomePKgoal()

                    Else
                        soundroadPKgoal()

                    End If
                Else
                    hpks += 1
                    Field.Image = My.Resources.zonehgoal

                    soundhomePKgoal()

                End If
                Field.Refresh()
            Else
            End If
            ' pksofar is the visitor's lead in the shootout, negative when the home side leads. A
            ' level count ends nothing.
            Dim pksofar As Integer
            pksofar = vpks - hpks
            ' The checks differ with vballinsecondhalf, which decides which side's kicks fall on
            ' odd rounds.
            If vballinsecondhalf Then
                If Not pksofar = 0 Then
                    ' Odd rounds are tested here. For example, after round 7 with vpks 4 and hpks
                    ' 2, pksofar is 2 and the visitor wins.
                    If Not pkround Mod 2 = 0 Then
                        ' A 3-0 lead after an odd round ends the shootout at once.
                        If vpks = 3 And hpks = 0 Then
                            gameover = True
                            winner = "V"
                        ElseIf pksofar >= 1 And pkround = 9 Then
                            gameover = True
                            winner = "V"
                        ElseIf pksofar >= 2 And pkround = 7 Then
                            ' After round 7 a lead of two or more decides it. After round 9 a lead
                            ' of one is enough.
                            gameover = True
                            winner = "V"
                        ElseIf pkround > 9 And pksofar > 0 Then
                            gameover = True
                            winner = "V"
                        ElseIf pksofar <= -3 And pkround = 7 Then
                            ' The home side wins on odd rounds only with the deficit sizes listed
                            ' at rounds 7 and 9.
                            gameover = True
                            winner = "H"
                        ElseIf pksofar <= -2 And pkround = 9 Then
                            gameover = True
                            winner = "H"
                        Else
                            'do nothing
                        End If
                    Else
                        ' Even rounds test both sides. Past round 11, any lead after an even round
                        ' ends the shootout.
                        If hpks = 3 And vpks = 0 Then
                            gameover = True
                            winner = "H"
                        ElseIf pksofar <= -1 And pkround = 10 Then
                            gameover = True
                            winner = "H"
                        ElseIf pksofar <= -2 And pkround = 8 Then
                            gameover = True
                            winner = "H"
                        ElseIf pkround > 11 And pksofar < 0 Then
                            ' From round 12 on, a home lead after an even round ends it.
                            gameover = True
                            winner = "H"
                        ElseIf vpks = 3 And hpks = 0 Then
                            gameover = True
                            winner = "V"
                        ElseIf pksofar >= 1 And pkround = 10 Then
                            gameover = True
                            winner = "V"
                        ElseIf pksofar >= 2 And pkround = 8 Then
                            gameover = True
                            winner = "V"
                        ElseIf pkround > 11 And pksofar > 0 Then
                            gameover = True
                            winner = "V"
                        Else
                            'do nothing
                        End If

                    End If
                Else
                    'do nothing
                End If
            Else
                ' Mirror set for the other kicking order. A home lead ends the shootout on odd
                ' rounds, with the visitor's cases listed after.
                If Not pksofar = 0 Then
                    ' Odd rounds: a 3-0 lead, one goal at round 9 or two at round 7 for the home
                    ' side, and any home lead after round 9.
                    If Not pkround Mod 2 = 0 Then
                        If hpks = 3 And vpks = 0 Then
                            gameover = True
                            winner = "H"
                        ElseIf pksofar <= -1 And pkround = 9 Then
                            gameover = True
                            winner = "H"
                        ElseIf pksofar <= -2 And pkround = 7 Then
                            gameover = True
                            winner = "H"
                        ElseIf pkround > 9 And pksofar < 0 Then
                            gameover = True
                            winner = "H"
                        ElseIf pksofar >= 3 And pkround = 7 Then
                            gameover = True
                            winner = "V"
                        ElseIf pksofar >= 2 And pkround = 9 Then
                            gameover = True
                            winner = "V"

                        Else
                            'do nothing
                        End If
                    Else
                        If vpks = 3 And hpks = 0 Then
                            gameover = True
                            winner = "V"
                        ElseIf pksofar >= 1 And pkround = 10 Then
                            gameover = True
                            winner = "V"
                        ElseIf pksofar >= 2 And pkround = 8 Then
                            gameover = True
                            winner = "V"
                        ElseIf pkround > 11 And pksofar > 0 Then
                            gameover = True
                            winner = "V"
                        ElseIf hpks = 3 And vpks = 0 Then
                            gameover = True
                            winner = "H"
                        ElseIf pksofar <= -1 And pkround = 10 Then
                            gameover = True
                            winner = "H"
                        ElseIf pksofar <= -2 And pkround = 8 Then
                            gameover = True
                            winner = "H"
                        ElseIf pkround > 11 And pksofar < 0 Then
                            gameover = True
                            winner = "H"
                        Else
                            'do nothing
                        End If

                    End If
                Else
                    'do nothing
                End If



            End If

            ' The round counter advances only while the shootout goes on, so gameover leaves
            ' pkround at the deciding kick.
            If gameover Then
            Else
                pkround = pkround + 1
                ' pkshootoutredux makes the next click call PKPREACTION to set up the following
                ' kick.
                pkshootoutredux = True

            End If

        ElseIf pkshootoutredux Then
            ' Hands over to PKPREACTION, which prepares the next shootout kick.
            pkshootoutredux = False
            PKPREACTION()
        End If

        ' NEXT comes back on after every step unless the match is over, including steps that
        ' disabled it earlier in this click.
        If Not time.Text = "FT" Then
            NEXTBUTTON.Enabled = True
            NEXTBUTTON.Focus()
        End If
        ' clockmotion runs only when the branch left clockrun set, as the throw-in branch does.
        ' The kick-off pass and shots keep the clock still.
        If clockrun Then
            clockmotion()
            NEXTBUTTON.Focus()
        Else
        End If

        'SHOT BOXES
        If Not time.Text = "FT" Then
            ' A pending shot keeps NEXT active, so the next click reaches the V_SHOT or H_SHOT
            ' branch.
            If V_SHOT Or H_SHOT Then
                NEXTBUTTON.Enabled = True
                NEXTBUTTON.Focus()
            End If
        End If
        ' Auto-roll starts only when no shoot or substitution button is showing, the match is not
        ' over and pbp is not a bracketed prompt or text ending in "t a shooter.". And does not
        ' short-circuit, so pbp must hold at least 12 characters for the last test.
        If (AutorollBox.Checked = True) And Not (shootv.Visible) And Not (shooth.Visible) And Not (vsubbutton.Visible) And Not (hsubbutton.Visible) And Not (time.Text = "FT") And Not (pbp.Text.Substring(0, 1) = "[") And Not (pbp.Text.Substring(pbp.Text.Length - 12) = "t a shooter.") Then
            ' While Timer1 drives the steps, NEXT is disabled so a manual click does not run a
            ' step at the same time.
            Timer1.Enabled = True
            NEXTBUTTON.Enabled = False
        Else
            Timer1.Enabled = False
        End If
        ' With NEXT off and a shoot button visible, focus moves to that button, so the keyboard
        ' reaches the active control.
        If NEXTBUTTON.Enabled = False And shooth.Visible = True Then
            shooth.Focus()
        ElseIf NEXTBUTTON.Enabled = False And shootv.Visible = True Then
            shootv.Focus()
        End If
    End Sub


End Class
