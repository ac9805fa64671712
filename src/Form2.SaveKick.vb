Partial Public Class Form2
    Inherits Form

    Public Sub savekickaction()
        ' Starting slot in the kicking side's starters list for the receiver. The fallback chain
        ' below only tries slots 4 through 10, and slot 0 is read separately as the keeper.
        Dim vgkidx As Integer = Dice.Next(5, 11)
        ' Starting slot in the other side's starters list for the defender named in turnovers and
        ' fouls. Its fallbacks are slots 7, 10, 9 and 8.
        Dim hgkidx As Integer = Dice.Next(7, 11)
        ' Each Case arm below covers a band of these values, so a band's width sets its share;
        ' Case 8 To 11, for example, takes 4 of the 36 values handled. In the If chain that
        ' follows, And binds tighter than Or. Each test therefore reads as (visitors kicking and
        ' homeroad past a threshold) or (home kicking and homeroad past the negative threshold).
        ' The ±3 tests come first, so when homeroad's magnitude is 3 or more the ±2 arms are never
        ' reached.
        goalkicktype = Dice.Next(1, 37)
        'home team profiles: range applies to opposite team's defense
        If vpossession And homeroad >= 3 Or vpossession = False And homeroad <= -3 Then
            'block kicks'
            If goalkicktype = 34 Or goalkicktype = 2 Or goalkicktype = 3 Or goalkicktype = 17 Or goalkicktype = 18 Then goalkicktype = 9
            'block throws'
        ElseIf vpossession And homeroad >= 2 Or vpossession = False And homeroad <= -2 Then
            ' The first arm turns the turnover rolls 2, 3, 17, 18 and 34 into 9, a deep kick the
            ' kicker's side keeps; 35 is left alone. This weaker arm only converts the
            ' intercept-and-shoot rolls 2 and 3. Example: visitors kicking, homeroad 2, roll 3
            ' becomes 9, so Case 8 To 11 runs and zone becomes 5 instead of a home shot from zone
            ' 3.
            If goalkicktype = 2 Or goalkicktype = 3 Then goalkicktype = 9
            'home team profiles: range applies to own team's defense
        ElseIf vpossession = False And homeroad >= 3 Or vpossession And homeroad <= -3 Then
            'gimme gk score'
            If goalkicktype = 14 Or goalkicktype = 13 Then
                ' Breakaway-shot rolls 13 and 14 become 17, a turnover where the other side takes
                ' the ball in zone 3 or 6 without a shot.
                goalkicktype = 17
                'boost normal gk kicks'
            ElseIf goalkicktype = 8 Or goalkicktype = 9 Or goalkicktype = 10 Then
                ' Deep kicks the kicker keeps (8 to 10) become 2, an interception followed by a
                ' shot against the kicker; 11 is left alone. Example: home kicking, homeroad 3,
                ' roll 9 becomes 2, balltovis runs and the visitors shoot with zone 6. The milder
                ' ±2 arm below only turns 8, 13 and 14 into 17.
                goalkicktype = 2
            End If
        ElseIf vpossession = False And homeroad >= 2 Or vpossession And homeroad <= -2 Then
            'give gk score'
            If goalkicktype = 14 Or goalkicktype = 13 Or goalkicktype = 8 Then goalkicktype = 17
        End If
        ' vgk is always the kicking keeper, attack the kicking side's receiver and hgk the
        ' opposing defender, whichever side is in possession. In the home-possession branch, vgk
        ' is therefore a home player despite its name.
        Dim attack As String
        Dim hgk As String
        Dim vgk As String
        ' vpossession True means the visitors kick. Their keeper is slot 0 of Visitorstarters and
        ' the defender comes from homestarters.
        If vpossession Then
            vgk = Visitorstarters.Item(1, 0).Value
            attack = Visitorstarters.Item(1, vgkidx).Value
            ' A value starting with "-" is skipped. The receiver then falls back through slots 8,
            ' 7, 9, 6, 10, 5 and finally 4, which is taken without a check. attacker is a
            ' form-level field, so the last fallback tried stays in it after this method returns.
            If attack.Substring(0, 1) = "-" Then
                attacker = Visitorstarters.Item(1, 8).Value
                If attacker.Substring(0, 1) = "-" Then
                    attacker = Visitorstarters.Item(1, 7).Value
                    If attacker.Substring(0, 1) = "-" Then
                        attacker = Visitorstarters.Item(1, 9).Value
                        If attacker.Substring(0, 1) = "-" Then
                            attacker = Visitorstarters.Item(1, 6).Value
                            If attacker.Substring(0, 1) = "-" Then
                                attacker = Visitorstarters.Item(1, 10).Value
                                If attacker.Substring(0, 1) = "-" Then
                                    attacker = Visitorstarters.Item(1, 5).Value
                                    If attacker.Substring(0, 1) = "-" Then attacker = Visitorstarters.Item(1, 4).Value
                                End If
                            End If
                        End If
                    End If
                End If
                ' Only the fallback path copies attacker into attack. When the first pick is
                ' usable, attacker keeps whatever value it held before.
                attack = attacker
            End If
            hgk = homestarters.Item(1, hgkidx).Value
            ' Same skip rule for the defender, falling back through slots 7, 10, 9 and 8, the last
            ' taken unchecked.
            If hgk.Substring(0, 1) = "-" Then
                hgk = homestarters.Item(1, 7).Value
                If hgk.Substring(0, 1) = "-" Then
                    hgk = homestarters.Item(1, 10).Value
                    If hgk.Substring(0, 1) = "-" Then
                        hgk = homestarters.Item(1, 9).Value
                        If hgk.Substring(0, 1) = "-" Then hgk = homestarters.Item(1, 8).Value
                    End If
                End If
            End If
        Else
            ' Mirror of the visitor branch. The home keeper kicks, the home receiver is found with
            ' the same fallback order, and hgk comes from the visitors' starters.
            vgk = homestarters.Item(1, 0).Value
            attack = homestarters.Item(1, vgkidx).Value
            If attack.Substring(0, 1) = "-" Then
                attacker = homestarters.Item(1, 8).Value
                If attacker.Substring(0, 1) = "-" Then
                    attacker = homestarters.Item(1, 7).Value
                    If attacker.Substring(0, 1) = "-" Then
                        attacker = homestarters.Item(1, 9).Value
                        If attacker.Substring(0, 1) = "-" Then
                            attacker = homestarters.Item(1, 6).Value
                            If attacker.Substring(0, 1) = "-" Then
                                attacker = homestarters.Item(1, 10).Value
                                If attacker.Substring(0, 1) = "-" Then
                                    attacker = homestarters.Item(1, 5).Value
                                    If attacker.Substring(0, 1) = "-" Then attacker = homestarters.Item(1, 4).Value
                                End If
                            End If
                        End If
                    End If
                End If
                attack = attacker
            End If
            hgk = Visitorstarters.Item(1, hgkidx).Value
            If hgk.Substring(0, 1) = "-" Then
                hgk = Visitorstarters.Item(1, 7).Value
                If hgk.Substring(0, 1) = "-" Then
                    hgk = Visitorstarters.Item(1, 10).Value
                    If hgk.Substring(0, 1) = "-" Then
                        hgk = Visitorstarters.Item(1, 9).Value
                        If hgk.Substring(0, 1) = "-" Then hgk = Visitorstarters.Item(1, 8).Value
                    End If
                End If
            End If
        End If
        ' Chooses only the wording within an outcome; it never changes the zone, possession or
        ' flags.
        Dim message As Integer = Dice.Next(1, 5) 'rnd generator for pbp'
        ' Zones are mirrored, so the home-possession value is always 9 minus the visitor value (3
        ' and 6, 4 and 5, 8 and 1, 2 and 7). Visitors thus attack toward 8 and home toward 1.
        ' Turnovers are 2, 3, 12, 17, 18, 34 and 35, seven of 36 values before the home-advantage
        ' adjustment. Shots come from 2, 3, 13 and 14, and 19 is a stoppage.
        Select Case goalkicktype
            'profile one'
            Case 1
                Select Case message
                    Case 1 : pbp.Text = vgk & " sends a crisp pass up to " & attack & "..."
                    Case 2 : pbp.Text = vgk & " boots it up the field to " & attack & "..."
                    Case 3 : pbp.Text = vgk & " sends a pass up to " & attack & "..."
                    Case 4 : pbp.Text = vgk & " boots a pass upfield to " & attack & "..."
                End Select
                ' Zone is picked from vpossession before any possession change, so it follows the
                ' kicking side's direction.
                If vpossession Then
                    zone = 3
                Else : zone = 6
                End If
                ' changezonegraphic is called only after zone is set. clockrun and FACrollaction
                ' both True mark plays that continue without a shot.
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                ' Records the receiver as the possible assister for whatever follows.
                assistor1 = attack
            Case 2 To 3
                Select Case message
                    Case 1 : pbp.Text = vgk & " kicks a weak ball, intercepted by " & hgk & "!... " & hgk & " turns and fires!"
                    Case 2 : pbp.Text = vgk & " boots it up the field, taken away by " & hgk & "!... " & hgk & " races in for the shot!"
                    Case 3 : pbp.Text = vgk & " sends a pass up to " & attack & ", but it's a bad ball! " & hgk & " takes it away and FIRES a shot!"
                    Case 4 : pbp.Text = vgk & " boots a bad pass! Taken away by " & hgk & "!... Racing in!... Looks and SHOOTS!"
                End Select
                ' Turnover with a shot: the test runs before balltohom or balltovis flips
                ' possession. Zone 3 for a visitor kick lies in the kicker's own half under the
                ' 1-to-8 numbering, which is where the home side shoots from. shotaction is set
                ' and the clock stops.
                If vpossession Then
                    balltohom()
                    zone = 3
                Else
                    balltovis()
                    zone = 6
                End If
                shotaction = True
                changezonegraphic()
                clockrun = False
                assistor1 = hgk 'assistor for goalkickcaught'
            Case 4 To 7
                Select Case message
                    Case 1 : pbp.Text = vgk & " crushes the goal kick downfield... chested down by " & attack & "..."
                    Case 2 : pbp.Text = vgk & " boots a deep ball near midfield... " & attack & " gaining possession..."
                    Case 3 : pbp.Text = vgk & " sends the goal kick sailing up near midfield... " & attack & " comes away with control..."
                    Case 4 : pbp.Text = vgk & " fires the goal kick downfield... " & hgk & " and " & attack & " battle near midfield... Taken by " & attack & "..."
                End Select
                ' Midfield reception: zone 4 for visitors or 5 for home, still on the kicker's
                ' side of the line between 4 and 5.
                If vpossession Then
                    zone = 4
                Else : zone = 5
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = attack
            Case 8 To 11
                Select Case message
                    Case 1 : pbp.Text = vgk & " crushes the goal kick DEEP downfield... Across the center line!... Chested down by " & attack & "..."
                    Case 2 : pbp.Text = vgk & " boots a deep ball... Wow! Over midfield!... " & attack & " gaining possession..."
                    Case 3 : pbp.Text = vgk & " sends the goal kick sailing!  All the way out of the zone!... " & attack & " comes away with control..."
                    Case 4 : pbp.Text = vgk & " hammers the goal kick DEEP downfield... " & attack & " somehow comes away with it!..."
                End Select
                ' Deep kicks cross that line: zone 5 for visitors, 4 for home.
                If vpossession Then
                    zone = 5
                Else : zone = 4
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = attack
            Case 12
                Select Case message
                    Case 1 : pbp.Text = vgk & " crushes the goal kick downfield, but it's taken away by " & hgk & "..."
                    Case 2 : pbp.Text = vgk & " boots a deep ball near midfield, but it's chested down by " & hgk & "..."
                    Case 3 : pbp.Text = vgk & " sends the goal kick sailing up near midfield... " & hgk & " comes away with it for the defense..."
                    Case 4 : pbp.Text = vgk & " fires the goal kick downfield... " & hgk & " and " & attack & " battle near midfield... Taken by " & hgk & " for the defense..."
                End Select
                ' The defender wins a midfield ball. Possession flips in zone 4 or 5 as in Case 4
                ' To 7, but play goes on with the clock running rather than a shot.
                If vpossession Then
                    balltohom()
                    zone = 4
                Else
                    balltovis()
                    zone = 5
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = hgk
            Case 13 To 14
                Select Case message
                    Case 1 : pbp.Text = vgk & " crushes the goal kick across the center line!... " & attack & " has it alone!... Racing in with space!... " & attack & " FIRES!"
                    Case 2 : pbp.Text = vgk & " boots a deep ball over midfield!... " & attack & " has it with space!... still coming!... " & attack & " SHOOTS!"
                    Case 3 : pbp.Text = vgk & " sends the goal kick sailing all the way out of the zone!... " & attack & " has it alone!... Racing in on net!... SHOT!"
                    Case 4 : pbp.Text = vgk & " hammers the goal kick DEEP downfield... " & attack & " somehow comes away with it in the clear!... " & attack & " races in on net and SHOOTS!"
                End Select
                ' Breakaway to the attacking end, zone 8 for visitors or 1 for home. shotaction is
                ' set and clockrun cleared, as in the other shot arm.
                If vpossession Then
                    zone = 8
                Else : zone = 1
                End If
                shotaction = True
                changezonegraphic()
                clockrun = False
                assistor1 = attack
            Case 15 To 16
                Select Case message
                    Case 1 : pbp.Text = vgk & " crushes the goal kick downfield... chested down by " & attack & "..."
                    Case 2 : pbp.Text = vgk & " boots a deep ball near midfield... " & attack & " gaining possession..."
                    Case 3 : pbp.Text = vgk & " sends the goal kick sailing up near midfield... " & attack & " comes away with control..."
                    Case 4 : pbp.Text = vgk & " fires the goal kick downfield... " & hgk & " and " & attack & " battle near midfield... Taken by " & attack & "..."
                End Select
                ' Same result as Case 4 To 7, so together they give that outcome 6 of the 36
                ' values.
                If vpossession Then
                    zone = 4
                Else : zone = 5
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = attack
            Case 17 To 18
                Select Case message
                    Case 1 : pbp.Text = vgk & " sends a crisp pass up to " & attack & ", but it's taken away by " & hgk & "..."
                    Case 2 : pbp.Text = vgk & " boots it up the field POORLY... Taken away by " & hgk & "..."
                    Case 3 : pbp.Text = vgk & " sends a pass up towards " & attack & ", but it's tackled away in the attacking end by " & hgk & "..."
                    Case 4 : pbp.Text = vgk & " boots a pass upfield to " & attack & ", who loses the ball back to " & hgk & "!..."
                End Select
                ' Turnover in the kicker's defensive third, zone 3 or 6, with no shot.
                If vpossession Then
                    balltohom()
                    zone = 3
                Else
                    balltovis()
                    zone = 6
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = hgk
            Case 19
                ' Only message2 = 1 leads to the card block. Anything higher is a warning with a
                ' short whistle.
                Dim message2 As Integer = Dice.Next(1, 5) 'random generator for ref's card'
                If message2 > 1 Then 'no card'
                    soundshortwhistle()
                    Select Case message
                        Case 1 : pbp.Text = "Now the whistle blows... " & vgk & " was being pressured by " & hgk & ", who earns a scolding from the referee..."
                        Case 2 : pbp.Text = "Now a whistle... " & hgk & " was crowding " & vgk & ", and after a few words with the referee " & hgk & " retreats downfield..."
                        Case 3 : pbp.Text = "Now a whistle... " & hgk & " was in too tight on the keeper... " & hgk & " is escorted back a few yards, and we're ready for the kick again..."
                        Case 4 : pbp.Text = "Now a whistle... " & vgk & " was being harassed by " & hgk & ", who receives a stern warning from the referee, but no card..."
                    End Select
                    'card'
                Else : soundlongwhistle()
                    Select Case message
                        Case 1 : pbp.Text = "Now the whistle blows... " & vgk & " was being pressured by " & hgk & ", who won't stand for that!  The card comes out!"
                        Case 2 : pbp.Text = "Now a whistle... " & hgk & " was crowding " & vgk & ", and after a few words with the referee " & hgk & " is carded!"
                        Case 3 : pbp.Text = "Now a whistle... " & hgk & " was in too tight on the keeper... " & hgk & " shares a few too many words, and is carded!"
                        Case 4 : pbp.Text = "Now a whistle... " & vgk & " was being harassed by " & hgk & ", who quickly draws a card from the referee!"
                    End Select
                    ' The card goes to hgk's side: with visitors kicking, hgk is a home player, so
                    ' home fouls and yellows rise. Their scoreboard labels are refreshed at once,
                    ' and the other three carded names are cleared so only this player is on
                    ' record.
                    If vpossession Then
                        hcarded1 = hgk
                        vcarded1 = ""
                        hcarded2 = ""
                        vcarded2 = ""
                        hfouls += 1
                        hfoulssb.Text = hfouls.ToString
                        hfoulssb.Refresh()
                        hyellows += 1
                        hyellowsb.Text = hyellows.ToString
                        hyellowsb.Refresh()
                    Else
                        vcarded1 = hgk
                        hcarded1 = ""
                        hcarded2 = ""
                        vcarded2 = ""
                        vfouls += 1
                        vfoulssb.Text = vfouls.ToString
                        vfoulssb.Refresh()
                        vyellows += 1
                        vyellowsb.Text = vyellows.ToString
                        vyellowsb.Refresh()
                    End If
                    ' Runs after the counters and carded names are set, and only when a card is
                    ' shown.
                    cardtime()
                End If
                ' Both whistle paths end here. refstoppage counts the stoppage, and the zone
                ' returns to the kicker's own end (1 for visitors, 8 for home). The clock stops
                ' and savekick is set. Unlike every other arm, this one neither calls
                ' changezonegraphic nor sets FACrollaction.
                refstoppage += 1
                If vpossession Then
                    zone = 1
                Else : zone = 8
                End If
                clockrun = False
                savekick = True
            Case 20 To 23
                Select Case message
                    Case 1 : pbp.Text = vgk & " rolls the ball out to " & attack & ", just right of the box..."
                    Case 2 : pbp.Text = vgk & " rolls the ball to " & attack & ", just left of the box..."
                    Case 3 : pbp.Text = vgk & " tosses the ball to " & attack & ", right of the box..."
                    Case 4 : pbp.Text = vgk & " tosses the ball to " & attack & ", left of the box..."
                End Select
                ' Short distribution stays just outside the kicker's box: zone 2 for visitors, 7
                ' for home.
                If vpossession Then
                    zone = 2
                Else : zone = 7
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = attack
            Case 24
                Select Case message
                    Case 1 : pbp.Text = vgk & " holds the ball, shouts some instructions, the distributes to " & attack & "..."
                    Case 2 : pbp.Text = vgk & " holds the ball, directs the defenders, then passes to " & attack & "..."
                    Case 3 : pbp.Text = vgk & " holds the ball, barks some signals, then rolls the ball out to " & attack & "..."
                    Case 4 : pbp.Text = vgk & " holds the ball, waiting for the players to clear, then tosses to " & attack & "..."
                End Select
                ' Same result as Case 20 To 23, and Case 36 repeats this arm exactly.
                If vpossession Then
                    zone = 2
                Else : zone = 7
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = attack
            Case 25 To 27
                Select Case message
                    Case 1 : pbp.Text = vgk & " lobs a pass downfield to " & attack & "..."
                    Case 2 : pbp.Text = vgk & " makes a strong throw up the field to " & attack & "..."
                    Case 3 : pbp.Text = vgk & " throws a long ball upfield to " & attack & "..."
                    Case 4 : pbp.Text = vgk & " lobs a pass out to " & attack & "..."
                End Select
                ' Throws from 25 to 29 all land in zone 3 or 6; this arm and the next differ only
                ' in wording.
                If vpossession Then
                    zone = 3
                Else : zone = 6
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = attack
            Case 28 To 29
                Select Case message
                    Case 1 : pbp.Text = vgk & " hurls the ball downfield to " & attack & "..."
                    Case 2 : pbp.Text = vgk & " makes a strong sidearm throw up the field to " & attack & "..."
                    Case 3 : pbp.Text = vgk & " throws a great ball upfield to " & attack & "..."
                    Case 4 : pbp.Text = vgk & " lobs a strong pass out to " & attack & "..."
                End Select
                If vpossession Then
                    zone = 3
                Else : zone = 6
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = attack
            Case 30 To 32
                Select Case message
                    Case 1 : pbp.Text = vgk & " holds the ball while attackers swarm nearby... Now " & vgk & " crushes a ball downfield, where it's taken by " & attack & "..."
                    Case 2 : pbp.Text = vgk & " holds the ball while the players clear, then crushes a ball close to midfield and " & attack & "..."
                    Case 3 : pbp.Text = vgk & " holds the ball while the attackers retreat, then blasts one downfield... " & attack & "..."
                    Case 4 : pbp.Text = vgk & " holds the ball while the attackers retreat, then hammers one close to midfield... chested down by " & attack & "..."
                End Select
                ' Held, then kicked long to near midfield, zone 4 or 5, with the kicker keeping
                ' the ball.
                If vpossession Then
                    zone = 4
                Else : zone = 5
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = attack
            Case 33
                Select Case message
                    Case 1 : pbp.Text = vgk & " sends a LONG downfield to " & attack & ", who has it close to midfield..."
                    Case 2 : pbp.Text = vgk & " sidearms the ball DEEP downfield... it bounces once, and is picked up by " & attack & "..."
                    Case 3 : pbp.Text = vgk & " throws a great ball DEEP--almost out of the defensive end--" & attack & " chests it down and controls..."
                    Case 4 : pbp.Text = vgk & " lobs a LONG throw out to " & attack & "... Taken with space near the center stripe..."
                End Select
                ' Long throw to near the center line, zone 4 or 5.
                If vpossession Then
                    zone = 4
                Else : zone = 5
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = attack
            Case 34 To 35
                Select Case message
                    Case 1 : pbp.Text = vgk & " throws the ball back into play, but it's taken away by " & hgk & "!..."
                    Case 2 : pbp.Text = vgk & " rolls the ball out, but it takes a funny bounce! Taken away by " & hgk & "!..."
                    Case 3 : pbp.Text = vgk & " sends a pass up towards " & attack & ", but it's a bad throw! Tackled away by " & hgk & "!..."
                    Case 4 : pbp.Text = vgk & " passes it short to " & attack & ", who loses the ball back to " & hgk & "! Oh my!..."
                End Select
                ' Short-range turnover: possession flips in zone 2 or 7, right in front of the
                ' kicker's box, and play goes on with the clock running.
                If vpossession Then
                    balltohom()
                    zone = 2
                Else
                    balltovis()
                    zone = 7
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = hgk
            Case 36
                Select Case message
                    Case 1 : pbp.Text = vgk & " holds the ball, shouts some instructions, the distributes to " & attack & "..."
                    Case 2 : pbp.Text = vgk & " holds the ball, directs the defenders, then passes to " & attack & "..."
                    Case 3 : pbp.Text = vgk & " holds the ball, barks some signals, then rolls the ball out to " & attack & "..."
                    Case 4 : pbp.Text = vgk & " holds the ball, waiting for the players to clear, then tosses to " & attack & "..."
                End Select
                If vpossession Then
                    zone = 2
                Else : zone = 7
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = attack
        End Select


    End Sub

    ''' <summary>
    ''' Gives the ball to the home side. The label shows hraw(0) in upper case with homename's
    ''' colors, and vpossession becomes False, which savekickaction tests to choose sides. Refresh
    ''' repaints the label at once, so the change shows before later work in the same handler.
    ''' </summary>
    Private Sub balltohom()
        possession.Text = "POSSESSION: " & hraw(0).ToUpper
        possession.ForeColor = homename.ForeColor
        possession.BackColor = homename.BackColor
        vpossession = False
        possession.Refresh()
    End Sub
End Class
