' Resolves one forward pass for the side in possession of a simulated match. It picks the passer,
' receiver and defender, draws a main outcome from 1 to 36 and a 1 to 100 modifier, and applies
' the result to shared form state. Each outcome updates the foul, yellow and red counters and
' their labels, writes commentary into pbp and usually appends it, with the clock text and a tab,
' to Matchsummary. Field position is the zone field: visitors move up the scale and home moves
' down, with 1 and 8 as the two ends. A leading "-" on a name in column 1 of the starters grids
' marks a player sent off or injured, whom the redraw loops skip. With Option Strict Off, several
' Integer counters are assigned straight to label Text.
Option Strict Off
Imports System.Drawing
Imports System.Math
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works entirely through form-level state rather than parameters. vpossession decides which
    ''' side attacks and assistor1 is the passer named in every commentary line. attacker, defender
    ''' and zone are read, possibly redrawn, and left changed. There is no return value. The result
    ''' shows only through those fields, the counters and labels, the restart flags each branch sets
    ''' (IDKaction, DKaction, FACrollaction, pkpre0, shotaction, clockrun), and calls such as
    ''' balltohom, balltovis, cardtime and changezonegraphic.
    ''' </summary>
    Public Sub pass1waction()
        ' Secondary roll, read only by cases 15 to 26. It decides whether a foul is called, carded
        ' or waved on, and picks the commentary wording. Example for cases 15 to 17: a value of 40
        ' is below 51, so the foul is called. Since 40 is neither below 17 nor below 34, the
        ' "taken down" line is used.
        Dim pcomplete% = Dice.Next(1, 101)
        ' Main outcome roll. The Select Case below gives every value from 1 to 36 a branch or
        ' range, from a carded tackle at 1 to the unusual play at 36.
        Dim presult% = Dice.Next(1, 37)
        ' Row indices for the four redraw loops below. h and j pick receivers, n and p pick
        ' defenders.
        Dim h%, j%, n%, p%
        ' atk and dfn hold the attacking and defending side labels that appear in commentary such
        ' as "obstruction on ..." or "... ball". teamassist is drawn further down.
        Dim atk$, dfn$, teamassist%
        ' Whatever this call leaves in attacker and defender is checked next. A blank or
        ' single-space name triggers a random pick from the starters grids.
        nameattackerdefender()
        ' Receiver redraw. Because the loop is entered with a blank name, its Until test is false
        ' at first, so at least one draw happens. Drawing continues until the name does not start
        ' with "-", differs from the passer and is not blank. The pick reads column 1 of the
        ' attacking side's grid at a row drawn by Dice.Next(3, 11), so rows below 3 are never
        ' drawn as receivers here.
        If attacker = " " Or attacker = "" Then
            If vpossession = True Then
                ' Mid(..., 1, 1) returns an empty string for an empty name instead of throwing.
                ' That keeps the first test valid on the blank value that led into this block.
                Do Until Mid(attacker, 1, 1) <> "-" And attacker <> assistor1 And attacker <> " " And attacker <> ""
                    h = Dice.Next(3, 11) : attacker = Visitorstarters(1, h).Value
                Loop
            Else
                ' Home side attacking: the same redraw rules, taken from homestarters.
                Do Until Mid(attacker, 1, 1) <> "-" And attacker <> assistor1 And attacker <> " " And attacker <> ""
                    j = Dice.Next(3, 11) : attacker = homestarters(1, j).Value
                Loop
            End If
        End If
        ' Defender redraw mirrors the receiver one. It uses the opposite side's grid and a row
        ' from Dice.Next(1, 7), so defenders come from the upper rows of that grid. The comparison
        ' with assistor1 only rejects a defender whose name matches the passer's.
        If defender = " " Or defender = "" Then
            If vpossession = True Then
                Do Until Mid(defender, 1, 1) <> "-" And defender <> assistor1 And defender <> " " And defender <> ""
                    ' Visitors attacking, so the defender is taken from homestarters.
                    n = Dice.Next(1, 7) : defender = homestarters(1, n).Value
                Loop
            Else
                Do Until Mid(defender, 1, 1) <> "-" And defender <> assistor1 And defender <> " " And defender <> ""
                    ' Home attacking, so the defender is taken from Visitorstarters.
                    p = Dice.Next(1, 7) : defender = Visitorstarters(1, p).Value
                Loop
            End If
        End If
        ' Element 0 of vraw and hraw serves as the side's label. Possession decides which one
        ' becomes atk and which becomes dfn.
        If vpossession Then
            atk = vraw(0) : dfn = hraw(0)
        Else
            atk = hraw(0) : dfn = vraw(0)
        End If
        teamassist = Dice.Next(1, 6)
        ' assistor copies the current passer only when assistor1 is not empty. Otherwise it keeps
        ' its previous value.
        If assistor1 <> "" Then assistor = assistor1
        ' The pass is credited with one zone gained before its outcome is known: visitors move up,
        ' home moves down. Outcomes that return the ball or restart from the spot of the pass
        ' subtract the step again. Example: visitors in zone 4 move to 5 here, and case 32 brings
        ' them back to 4, a net change of zero.
        If vpossession = True Then
            zone = zone + 1
            ' Second receiver check after the zone move. The attacker must not be a "-" marked
            ' player and must not be the passer. Substring(0, 1) needs a non-empty name. The
            ' blank-name redraw at the top of the method covers an attacker that arrived empty or
            ' as a single space.
            Do Until attacker.Substring(0, 1) <> "-" And attacker <> assistor1
                Dim s% = Dice.Next(3, 11) : attacker = Visitorstarters(1, s).Value
            Loop
        Else
            ' Home mirror: zone moves down one, and a new home receiver is drawn if the current
            ' one is marked or is the passer.
            zone = zone - 1
            Do Until attacker.Substring(0, 1) <> "-" And attacker <> assistor1
                Dim t% = Dice.Next(3, 11) : attacker = homestarters(1, t).Value
            Loop
        End If
        ' Dispatch on the main roll. Most branches follow one pattern: a whistle sound, commentary
        ' into pbp, foul and card counters with their labels, a possible possession change through
        ' balltohom or balltovis, one restart flag, and a Matchsummary entry prefixed by the clock
        ' text and a tab.
        Select Case presult
            ' Case 1: a hard tackle that books the defender whenever a defender is named. Its four
            ' branches depend on whether receiver and defender are blank, and whether the receiver
            ' is the passer.
            Case 1
                ' And binds tighter than Or, so this condition is three alternatives, each needing
                ' a named defender: the receiver is the passer, the receiver is empty, or the
                ' receiver is a single space. In each of them the tackle falls on the passer
                ' running alone.
                If assistor1 = attacker And defender <> "" And defender <> " " Or attacker = "" And defender <> "" And defender <> " " _
                Or attacker = " " And defender <> "" And defender <> " " Then
                    ' Single-line If: every colon-joined statement before Else belongs to the Then
                    ' part, which books the home defender and raises the home fouls and yellows.
                    ' Everything after Else does the same for the visitors. Only the offending
                    ' side's carded1 slot holds a name. The other three slots are emptied before
                    ' cardtime() is called.
                    If vpossession = True Then hcarded1 = defender : vcarded1 = "" : hcarded2 = "" : vcarded2 = "" _
                        : hfouls = hfouls + 1 : hfoulssb.Text = hfouls.ToString : hfoulssb.Refresh() : hyellows = hyellows + 1 _
                        : hyellowsb.Text = hyellows.ToString : hyellowsb.Refresh() _
                        Else vcarded1 = defender : hcarded1 = "" : hcarded2 = "" : vcarded2 = "" : vfouls = vfouls + 1 _
                        : vfoulssb.Text = vfouls.ToString : vfoulssb.Refresh() : vyellows = vyellows + 1 _
                        : vyellowsb.Text = vyellows.ToString : vyellowsb.Refresh()
                    soundlongwhistle()
                    ' This booking must not turn into a penalty. A tackle in either end zone is
                    ' therefore moved one zone back toward midfield (1 to 2, 8 to 7) before the
                    ' commentary is written.
                    If zone = 1 Then zone = 2 Else If zone = 8 Then zone = 7
                    ' The restart is flagged with IDKaction, the clock is stopped and refstoppage
                    ' rises. assistor1 is assigned to itself, so the passer stays the man on the
                    ' ball.
                    pbp.Text = assistor1 & " races laterally, and is tackled HARD by " & defender & "! There's the whistle, and " & _
                    defender & " will be booked for the dangerous play!" : IDKaction = True _
                    : Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text) _
                    : Matchsummary.Refresh() : cardtime() : shooth.Visible = False : shootv.Visible = False : clockrun = False _
                : refstoppage = refstoppage + 1 : assistor1 = assistor1
                ElseIf attacker <> "" And attacker <> " " And defender <> "" And defender <> " " Then
                    ' Receiver named and fouled. The booking is the same as above, but the end
                    ' zones are not adjusted, so a foul in zone 1 or 8 becomes a penalty.
                    soundlongwhistle()
                    If vpossession = True Then hcarded1 = defender : vcarded1 = "" : hcarded2 = "" : vcarded2 = "" _
                    : hfouls = hfouls + 1 : hfoulssb.Text = hfouls.ToString : hfoulssb.Refresh() : hyellows = hyellows + 1 _
                    : hyellowsb.Text = hyellows.ToString : hyellowsb.Refresh() _
                    Else vcarded1 = defender : hcarded1 = "" : hcarded2 = "" : vcarded2 = "" : vfouls = vfouls + 1 _
                        : vfoulssb.Text = vfouls.ToString : vfoulssb.Refresh() : vyellows = vyellows + 1 _
                        : vyellowsb.Text = vyellows.ToString : vyellowsb.Refresh()
                    ' In either end zone, the Then part writes the penalty line and sets pkpre0.
                    ' Elsewhere, the Else part writes the booking line and sets IDKaction. The
                    ' Matchsummary entry on the following statement is written in both cases.
                    If zone = 1 Or zone = 8 Then _
                        pbp.Text = assistor1 & " passes to " & attacker & ", who is tackled HARD by " & defender & "! There's the whistle, and the referee is pointing to the spot!" : pkpre0 = True _
                        Else pbp.Text = assistor1 & " passes to " & attacker & ", who is tackled HARD by " & defender & "! " & _
                    "There's the whistle, and " & defender & " will be booked for the dangerous play!" : IDKaction = True
                    ' The fouled receiver becomes assistor1 for the restart that follows.
                    Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text) _
                    : Matchsummary.Refresh() : cardtime() : shooth.Visible = False : shootv.Visible = False : clockrun = False _
                : refstoppage = refstoppage + 1 : assistor1 = attacker
                ElseIf (attacker = " " Or attacker = "") And (defender = "" Or defender = " ") Then
                    ' No receiver and no defender: the passer carries on alone. No foul or card is
                    ' recorded, the clock keeps running and FACrollaction is set. There is no
                    ' Matchsummary entry on this path.
                    pbp.Text = assistor1 & " races it up alone " & attacker & "..." : clockrun = True : FACrollaction = True
                ElseIf attacker <> " " And attacker <> "" And (defender = "" Or defender = " ") Then
                    ' Receiver but no defender: an uncontested completion. The receiver becomes
                    ' the new passer and play continues as in the branch above.
                    pbp.Text = assistor1 & " passes it up to " & attacker & "..." : assistor1 = attacker : clockrun = True : FACrollaction = True
                End If
                ' Runs for all four case 1 branches, so the label repaints whichever line was
                ' written.
                pbp.Refresh()
            ' Case 2: obstruction. A second Dice draw chooses between the attacking side (sub-case
            ' 1) and the defending side (sub-case 2) as the offender.
            Case 2 'obstruction
                Select Case Dice.Next(1, 3)
                    Case 1
                        soundshortwhistle()
                        ' atk names the offending side here, because the attackers obstructed.
                        pbp.Text = assistor1 & " passes it up, but we have a whistle... The referee is signalling obstruction on " & atk & "! A tough, but fair call..."
                        If vpossession = True Then
                            ' Possession goes to home. Setting assistor1 to "-" first forces at
                            ' least one draw, since a name starting with "-" cannot satisfy the
                            ' Until test. The loop then keeps drawing from column 1 of
                            ' homestarters until it finds an unmarked player. The zone gained at
                            ' the start of the method is not taken back on this path.
                            balltohom() : assistor1 = "-"
                            Do Until assistor1.Substring(0, 1) <> "-"
                                Dim g% = Dice.Next(1, 11) : assistor1 = homestarters(1, g).Value
                            Loop
                            ' The foul is charged to the side that had the ball, here the
                            ' visitors.
                            vfouls = vfouls + 1 : vfoulssb.Text = vfouls.ToString : vfoulssb.Refresh()
                        Else
                            ' Home attacked: possession goes to the visitors and a new unmarked
                            ' visiting passer is drawn the same way.
                            balltovis() : assistor1 = "-"
                            Do Until assistor1.Substring(0, 1) <> "-"
                                Dim m% = Dice.Next(1, 11) : assistor1 = Visitorstarters(1, m).Value
                            Loop
                            hfouls = hfouls + 1 : hfoulssb.Text = hfouls.ToString : hfoulssb.Refresh()
                        End If
                        IDKaction = True : shooth.Visible = False : shootv.Visible = False : clockrun = False : shooth.Visible = False _
                        : shootv.Visible = False : NEXTBUTTON.Enabled = True
                    ' The defenders obstructed. The attacking side keeps the ball and the
                    ' defending side is charged.
                    Case 2
                        soundshortwhistle()
                        pbp.Text = assistor1 & " passes it, but we have a whistle... The referee is signalling obstruction on " & dfn & "! A tough, but fair call..."
                        ' Single-line If. With visitors attacking, zone - 1 undoes the visitors'
                        ' step, for a net change of zero, and hfouls rises. The Else part mirrors
                        ' this for home attacking.
                        If vpossession = True Then zone = zone - 1 : hfouls = hfouls + 1 : hfoulssb.Text = hfouls.ToString : hfoulssb.Refresh() _
                        Else zone = zone + 1 : vfouls = vfouls + 1 : vfoulssb.Text = vfouls.ToString : vfoulssb.Refresh()
                        ' Both obstruction outcomes stop the clock, flag IDKaction and enable
                        ' NEXTBUTTON.
                        IDKaction = True : shooth.Visible = False : shootv.Visible = False : clockrun = False _
                        : shooth.Visible = False : shootv.Visible = False : NEXTBUTTON.Enabled = True
                End Select
                ' Placed after the inner Select, so either obstruction outcome logs a single
                ' Matchsummary line in the same format.
                Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text) : Matchsummary.Refresh()
            ' Case 3 to 5: the pass goes over the touch line. Possession flips and no foul is
            ' charged. The zone gained at the start of the method is kept.
            Case 3 To 5 'pass out of bounds--change possession
                soundshortwhistle()
                ' The If at the end of this continued line is single-line: balltohom() when
                ' visitors had the ball, balltovis() otherwise.
                pbp.Text = assistor1 & " passes it up, but it's over the touch line and out of play." : pbp.Refresh() _
                : shooth.Visible = False : shootv.Visible = False : If vpossession = True Then balltohom() _
                Else balltovis()
                ' throwin is set and enablesubs() runs, with the clock left running. Unlike most
                ' outcomes, no Matchsummary entry is written here.
                shootv.Visible = False : shooth.Visible = False : throwin = True : enablesubs() : clockrun = True
            ' Case 6 to 11: the defender fouls the receiver. The defending side is charged and the
            ' receiver becomes assistor1.
            Case 6 To 11 'pass fail
                soundshortwhistle()
                ' The box test uses zone after the step at the start. For example, a visitor pass
                ' from zone 7 lands in 8 and becomes a penalty through pkpre0. Both ends are
                ' tested here, not only the attacking one.
                If zone = 1 Or zone = 8 Then
                    pbp.Text = assistor1 & " passes to " & attacker & ", who is taken down in the box by " & defender & "! ... There's the whistle, we have a penalty!" : pkpre0 = True
                Else
                    ' presult is reused to choose the text, so each value from 6 to 11 maps to one
                    ' fixed line.
                    Select Case presult
                        Case 6 : pbp.Text = assistor1 & " passes to " & attacker & ", who goes up for it against " & defender & "... There's a whistle, " & defender & " was all over the attacker's back, and is called for the foul."
                        Case 7 : pbp.Text = assistor1 & " passes to " & attacker & ", who goes down! A whistle! " & defender & " had a handful of jersey on the attacker, and the ref was keen to call the foul!"
                        Case 8 : pbp.Text = assistor1 & " passes to " & attacker & ", who's DROPPED by a hard tackle from " & defender & "!... There's the whistle, and the foul is called!"
                        Case 9 : pbp.Text = assistor1 & " passes to " & attacker & ", who is HAULED down immediately by " & defender & "... There's the whistle, and the foul! Poor defense from " & defender & "..."
                        Case 10 : pbp.Text = assistor1 & " passes to " & attacker & ", who chests it down and takes a hard shove from " & defender & "... There's a whistle, the ref is calling that foul!"
                        Case 11 : pbp.Text = assistor1 & " passes to " & attacker & ", who is tripped by " & defender & "... There's the whistle, and the foul is called!"
                    End Select
                    ' DKaction is set only for the foul outside the box. The penalty path relies
                    ' on pkpre0 instead.
                    DKaction = True
                End If
                pbp.Refresh()
                ' vpossession True means the visitors attacked, so the home side is charged.
                If vpossession = True Then hfouls = hfouls + 1 : hfoulssb.Text = hfouls.ToString : hfoulssb.Refresh() _
                Else vfouls = vfouls + 1 : vfoulssb.Text = vfouls.ToString : vfoulssb.Refresh()
                ' Whether a penalty or a free kick, the fouled receiver takes over as passer.
                assistor1 = attacker
                shooth.Visible = False : shootv.Visible = False : clockrun = False : Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text) _
                : Matchsummary.Refresh()
                NEXTBUTTON.Enabled = True
            ' Case 12 to 14: the receiver fouls the defender. The zone step is undone, the
            ' attacking side is charged, possession flips, and the defender becomes assistor1 for
            ' the restart flagged by DKaction.
            Case 12 To 14 'pass foul on completion
                soundshortwhistle()
                Select Case presult
                    Case 12 : pbp.Text = assistor1 & " passes to " & attacker & ", who goes up for it against " & defender & "... There's a whistle, " & attacker & " pulled the defender down for the foul! We go the other way!"
                    Case 13 : pbp.Text = assistor1 & " passes to " & attacker & ", who takes down " & defender & "! There's the whistle--foul on " & attacker & " for the elbows, and we go the other way!"
                    Case 14 : pbp.Text = assistor1 & " passes to " & attacker & ", who runs right THROUGH " & defender & "!... There's the whistle, and the foul! No excuse for an attacker to be out of control like that!"
                End Select : pbp.Refresh() _
                    : If vpossession = False Then zone = zone + 1 : hfouls = hfouls + 1 : hfoulssb.Text = hfouls.ToString : hfoulssb.Refresh() _
                    : balltovis() Else zone = zone - 1 : vfouls = vfouls + 1 : vfoulssb.Text = vfouls.ToString : vfoulssb.Refresh() _
                    : balltohom()
                ' The fouled defender restarts play, so assistor1 now names a player from the side
                ' that has just gained possession.
                assistor1 = defender : DKaction = True : shooth.Visible = False _
                : shootv.Visible = False : clockrun = False : Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text) _
                : Matchsummary.Refresh() : NEXTBUTTON.Enabled = True
            ' Case 15 to 17: contact after the pass, decided by pcomplete. Below 51 the defender
            ' is penalised: a penalty in an end zone, otherwise DKaction. From 51 up the referee
            ' waves play on and the defender takes the ball. Example: pcomplete 70 is not below 67
            ' but is below 84, so the "chippy tackle" no-call line runs and possession flips with
            ' the clock running.
            Case 15 To 17 'pass penalized for motion after completion.
                If pcomplete < 51 Then
                    soundshortwhistle() : shooth.Visible = False : shootv.Visible = False
                    ' As elsewhere in this method, either end zone counts as the box.
                    If zone = 1 Or zone = 8 Then
                        pbp.Text = assistor1 & " passes into the box for " & attacker & ", who is tripped by " & defender & "! OH! The referee is pointing to the spot!" : pkpre0 = True
                    Else
                        ' Thresholds 17 and 34 only choose the wording. All three lines lead to
                        ' the same DKaction free kick.
                        If pcomplete < 17 Then
                            pbp.Text = assistor1 & " passes up to " & attacker & ", who is tripped by " & defender & "! The referee is quick to call the foul!"
                        ElseIf pcomplete < 34 Then
                            pbp.Text = assistor1 & " passes up to " & attacker & ", who is DROPPED by " & defender & "! The ref blows the whistle and the foul is called!"
                        Else
                            pbp.Text = assistor1 & " passes up to " & attacker & ", who is taken down by " & defender & "! Unquestionably a foul, and the right call!"
                        End If
                        DKaction = True
                    End If
                    ' The fouled receiver becomes passer for the restart, whether free kick or
                    ' penalty.
                    pbp.Refresh() : clockrun = False : shooth.Visible = False : shootv.Visible = False : assistor1 = attacker
                    ' The Integer is assigned straight to Text, which compiles because Option
                    ' Strict is Off. The value is converted to its string form. vpossession True
                    ' charges home, the defending side.
                    If vpossession = True Then hfouls = hfouls + 1 : hfoulssb.Text = hfouls : hfoulssb.Refresh() _
                Else vfouls = vfouls + 1 : vfoulssb.Text = vfouls : vfoulssb.Refresh()
                Else
                    ' Waved-on branch. Thresholds 67 and 84 split the range of 51 and above into
                    ' three wordings. No foul is charged.
                    If pcomplete < 67 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is tripped by " & defender & "! No call! The ref calls it a clean tackle as " & defender & " takes it away!"
                    ElseIf pcomplete < 84 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is DROPPED by " & defender & "! A chippy tackle, but there's NO call! " & defender & " comes away with it!"
                    Else
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is taken down by " & defender & "! The referee says play on! " & defender & " comes away with it!"
                    End If
                    ' Play continues with FACrollaction and a running clock. The defender becomes
                    ' assistor1 as the ball changes side through the trailing single-line If.
                    pbp.Refresh() _
                    : clockrun = True : FACrollaction = True : assistor1 = defender : If vpossession = True Then balltohom() _
                    Else balltovis()
                End If
                ' Enabled after both the called and the waved-on outcomes of this case.
                NEXTBUTTON.Enabled = True
            ' Case 18 to 19: the same shape as 15 to 17, but the call threshold is 67 instead of
            ' 51.
            Case 18 To 19 'pass penalized for tackle after completion.
                If pcomplete < 67 Then
                    shooth.Visible = False : shootv.Visible = False : soundshortwhistle()
                    If zone = 1 Or zone = 8 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is taken down in the box by " & defender & "! The referee awards the penalty!" : pkpre0 = True
                    Else
                        ' Called-foul wording splits at 22 and 45. Example: pcomplete 30 is not
                        ' below 22 but is below 45, so the "tackled hard" line is used.
                        If pcomplete < 22 Then
                            pbp.Text = assistor1 & " passes up to " & attacker & ", who is dropped by " & defender & " on a rough tackle! There's the whistle for the foul!"
                        ElseIf pcomplete < 45 Then
                            pbp.Text = assistor1 & " passes up to " & attacker & ", who is tackled hard by " & defender & "! There's the whistle for the foul!"
                        Else
                            pbp.Text = assistor1 & " passes up to " & attacker & ", who is taken down on a rough tackle by " & defender & "! There's the whistle for the foul!"
                        End If
                        DKaction = True
                    End If
                    ' Clock stopped, and the fouled receiver keeps the ball as passer.
                    pbp.Refresh() : clockrun = False : shooth.Visible = False : shootv.Visible = False : assistor1 = attacker
                    If vpossession = True Then hfouls = hfouls + 1 : hfoulssb.Text = hfouls : hfoulssb.Refresh() _
                    Else vfouls = vfouls + 1 : vfoulssb.Text = vfouls : vfoulssb.Refresh()
                Else
                    ' No-call wording splits the range from 67 up at 78 and 89. The defender then
                    ' takes the ball as the possession flips.
                    If pcomplete < 78 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is dropped by " & defender & "! No call! " & defender & " takes it away!"
                    ElseIf pcomplete < 89 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is tackled hard by " & defender & "! NO call! " & defender & " comes away with it!"
                    Else
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is taken down on a hard tackle by " & defender & "! The referee says play on! " & defender & " has it!"
                    End If
                    pbp.Refresh() _
                    : clockrun = True : FACrollaction = True : assistor1 = defender : If vpossession = True Then balltohom() Else balltovis()
                End If
                NEXTBUTTON.Enabled = True
            ' Case 20 to 22: a late challenge by the defender. In either end zone it is a yellow
            ' card plus a penalty, with no further roll. Elsewhere, pcomplete below 67 gives a
            ' plain foul with DKaction, and 67 or more adds a yellow card for the defender.
            Case 20 To 22 'pass penalized for abuse after completion.
                shooth.Visible = False
                shootv.Visible = False
                If zone = 1 Or zone = 8 Then 'PK pre-shot
                    ' The long whistle goes with the card outcomes, the short whistle with plain
                    ' fouls.
                    soundlongwhistle()
                    pbp.Text = assistor1 & " passes up to " & attacker & ", who is dropped by " & defender & "! Oh my! The referee whips out the yellow card and points to the spot!"
                    pbp.Refresh()
                    clockrun = False
                    ' The card goes to the defending side. With visitors attacking, the home
                    ' defender is named in hcarded1 and the other three carded slots are emptied
                    ' before cardtime() is called.
                    If vpossession = True Then
                        hcarded1 = defender
                        vcarded1 = ""
                        hcarded2 = ""
                        vcarded2 = ""
                        hfouls = hfouls + 1
                        hfoulssb.Text = hfouls.ToString
                        hfoulssb.Refresh()
                        hyellows = hyellows + 1
                        hyellowsb.Text = hyellows.ToString
                        hyellowsb.Refresh()
                    Else
                        ' Home attacking: the visiting defender is booked and the visitors' fouls
                        ' and yellows rise.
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
                    cardtime()
                    ' pkpre0 marks the penalty. DKaction is not set on this path.
                    pkpre0 = True
                    shooth.Visible = False
                    shootv.Visible = False
                    assistor1 = attacker
                    NEXTBUTTON.Enabled = True
                Else 'abused, opf or yc--no PKpre
                    ' Example: pcomplete 30 is below 67, not below 22 and below 45, so the "held
                    ' up" foul without a card is used. pcomplete 80 goes to the card branch and,
                    ' being not below 78 but below 89, gets the "held up ... booked" line.
                    If pcomplete < 67 Then
                        soundshortwhistle()
                        If pcomplete < 22 Then 'opf
                            pbp.Text = assistor1 & " passes up to " & attacker & ", who is dropped by " & defender & "! A sloppy tackle, and there's the whistle for the foul!"
                        ElseIf pcomplete < 45 Then
                            pbp.Text = assistor1 & " passes up to " & attacker & ", who is held up by " & defender & "... and there's the whistle for the foul!"
                        Else
                            pbp.Text = assistor1 & " passes up to " & attacker & ", who is SHOVED by " & defender & "! Not on this referee's pitch! There's the whistle for the foul!"
                        End If
                        pbp.Refresh()
                        clockrun = False
                        DKaction = True
                        shooth.Visible = False
                        shootv.Visible = False
                        assistor1 = attacker
                        ' Plain foul: only the defending side's foul counter changes. No yellow is
                        ' recorded.
                        If vpossession = True Then hfouls = hfouls + 1 : hfoulssb.Text = hfouls : hfoulssb.Refresh() _
                        Else vfouls = vfouls + 1 : vfoulssb.Text = vfouls : vfoulssb.Refresh()
                    Else
                        ' Card branch for pcomplete 67 and above. Wording splits at 78 and 89.
                        soundlongwhistle()
                        If pcomplete < 78 Then
                            pbp.Text = assistor1 & " passes up to " & attacker & ", who is dropped by " & defender & "! A sloppy tackle, and there's the whistle, AND a card for the foul!"
                        ElseIf pcomplete < 89 Then
                            pbp.Text = assistor1 & " passes up to " & attacker & ", who is held up by " & defender & "... and there's the whistle, OH! " & defender & " will be booked!"
                        Else 'yc
                            pbp.Text = assistor1 & " passes up to " & attacker & ", who is SHOVED down by " & defender & "! The referee won't have that! There's the whistle, and here comes the card!"
                        End If
                        pbp.Refresh()
                        ' Unlike the uncarded branch above, the clock is left running here.
                        clockrun = True
                        ' Same defending-side booking as in the penalty branch: one carded1 slot
                        ' named, the others emptied, then fouls and yellows raised.
                        If vpossession = True Then
                            hcarded1 = defender
                            vcarded1 = ""
                            hcarded2 = ""
                            vcarded2 = ""
                            hfouls = hfouls + 1
                            hfoulssb.Text = hfouls.ToString
                            hfoulssb.Refresh()
                            hyellows = hyellows + 1
                            hyellowsb.Text = hyellows.ToString
                            hyellowsb.Refresh()
                        Else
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
                        ' cardtime() is called only after the carded slots have been set.
                        cardtime()
                        DKaction = True
                        shooth.Visible = False
                        shootv.Visible = False
                        assistor1 = attacker
                        NEXTBUTTON.Enabled = True
                    End If
                End If
                ' Also enabled inside two of the three paths, so every path of case 20 to 22 ends
                ' with NEXTBUTTON enabled.
                NEXTBUTTON.Enabled = True
            ' Case 23: the receiver pushes the defender. Possession goes to the defenders and the
            ' zone step is undone. Below 67 there is no card. From 67 the attacker is booked.
            Case 23 'players make contact and are called for pushing--ref halts play and awards FK.
                shooth.Visible = False
                shootv.Visible = False
                If pcomplete < 67 Then 'no yc
                    soundshortwhistle()
                    pbp.Text = assistor1 & " passes up to " & attacker & _
                        ", who is whistled for pushing down " & defender & "! " & attacker & " objects, but walks away..."
                    pbp.Refresh()
                    clockrun = True
                    DKaction = True
                    shooth.Visible = False
                    shootv.Visible = False
                    assistor1 = defender
                    ' vpossession False means home attacked, so home is charged and zone + 1
                    ' reverses the home step.
                    If vpossession = False Then
                        zone = zone + 1 : hfouls = hfouls + 1 : hfoulssb.Text = hfouls : hfoulssb.Refresh()
                    Else
                        zone = zone - 1 : vfouls = vfouls + 1 : vfoulssb.Text = vfouls : vfoulssb.Refresh()
                    End If
                    ' The ball goes to the side that was defending, and the defender already named
                    ' as assistor1 takes the free kick.
                    If vpossession = True Then balltohom() Else balltovis()
                Else 'yc for the attacker
                    ' Card branch. The foul counters are raised once just below, and the card
                    ' block raises only the yellow count. The booked attacker's side therefore
                    ' gets one foul and one yellow.
                    soundlongwhistle()
                    pbp.Text = assistor1 & " passes up to " & attacker & _
                        ", who is whistled for pushing down " & defender & "! " & attacker & " objects, and out comes the card!"
                    pbp.Refresh()
                    If vpossession = False Then
                        zone = zone + 1 : hfouls = hfouls + 1 : hfoulssb.Text = hfouls : hfoulssb.Refresh()
                    Else
                        zone = zone - 1 : vfouls = vfouls + 1 : vfoulssb.Text = vfouls : vfoulssb.Refresh()
                    End If
                    clockrun = True
                    ' This time the card goes to the attacking side: home attacking puts the
                    ' attacker in hcarded1, visitors attacking puts them in vcarded1.
                    If vpossession = False Then
                        hcarded1 = attacker
                        vcarded1 = ""
                        hcarded2 = ""
                        vcarded2 = ""
                        hyellows = hyellows + 1
                        hyellowsb.Text = hyellows.ToString
                        hyellowsb.Refresh()
                    Else
                        vcarded1 = attacker
                        hcarded1 = ""
                        hcarded2 = ""
                        vcarded2 = ""
                        vyellows = vyellows + 1
                        vyellowsb.Text = vyellows.ToString
                        vyellowsb.Refresh()
                    End If
                    ' Possession flips before cardtime() runs, and the defender becomes assistor1
                    ' for the free kick.
                    If vpossession = True Then balltohom() Else balltovis()
                    cardtime()
                    DKaction = True
                    shooth.Visible = False
                    shootv.Visible = False
                    assistor1 = defender
                End If
                NEXTBUTTON.Enabled = True
            ' Case 24 to 25. At the attacking end (visitors in zone 8, home in zone 1), the
            ' attacker is called for pushing off and the ball reverses. Anywhere else the defender
            ' fouls, and pcomplete thresholds 33 and 67 pick the wording.
            Case 24 To 25
                ' Example: visitors passing from zone 7 reach 8 at the start of the method, so
                ' this branch fires. zone returns to 7 with home in possession.
                If (vpossession = True And zone = 8) Or (vpossession = False And zone = 1) Then
                    soundshortwhistle()
                    pbp.Text = assistor1 & " passes up to " & attacker & ", who races in alone! There's a whistle! Oh! They say " & attacker & " pushed off to get free, and the foul is called!"
                    pbp.Refresh()
                    clockrun = True
                    DKaction = True
                    shooth.Visible = False
                    shootv.Visible = False
                    assistor1 = defender 'FK
                    ' When home attacked, home is charged and the ball goes to the visitors, with
                    ' the zone step undone. The Else part is the visitors' mirror.
                    If vpossession = False Then
                        zone = zone + 1
                        hfouls = hfouls + 1
                        hfoulssb.Text = hfouls
                        hfoulssb.Refresh()
                        balltovis()
                    Else
                        zone = zone - 1
                        vfouls = vfouls + 1
                        vfoulssb.Text = vfouls
                        vfoulssb.Refresh()
                        balltohom()
                    End If
                Else
                    ' Defender's foul away from the attacking end. Example: pcomplete 50 is not
                    ' below 33 but is below 67, so the "tackled hard" line runs. The defending
                    ' side is charged and the receiver keeps the ball.
                    soundshortwhistle()
                    If pcomplete < 33 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is dropped by " & defender & " on a rough tackle! There's the whistle for the foul!"
                    ElseIf pcomplete < 67 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is tackled hard by " & defender & "! There's the whistle for the foul!"
                    Else
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is taken down on a rough tackle by " & defender & "! There's the whistle for the foul!"
                    End If
                    pbp.Refresh()
                    clockrun = False
                    DKaction = True
                    shooth.Visible = False
                    shootv.Visible = False
                    assistor1 = attacker
                    If vpossession = True Then
                        hfouls = hfouls + 1
                        hfoulssb.Text = hfouls
                        hfoulssb.Refresh()
                    Else
                        vfouls = vfouls + 1
                        vfoulssb.Text = vfouls
                        vfoulssb.Refresh()
                    End If
                End If
                shooth.Visible = False
                shootv.Visible = False
                NEXTBUTTON.Enabled = True
            ' Case 26: a through ball. pcomplete below 68 is flagged offside, while 68 and above
            ' is a breakaway straight to a shot.
            Case 26 'goooooooood ball. through the center.
                If pcomplete < 68 Then 'nice pass, but we have an offsides flag.
                    ' Offside is placed in the opponents' half: visitors are lifted to at least
                    ' zone 5 and home is capped at zone 4. The ball then flips and the zone steps
                    ' back one. Example: visitors starting in zone 2 reach 3, are lifted to 5,
                    ' then step back to 4 with home in possession. This continued line is one
                    ' single-line If whose Else part is another If.
                    If vpossession = True And zone < 5 Then zone = 5 : changezonegraphic() Else If vpossession = False And zone > 4 Then zone = 4 _
                    : changezonegraphic()
                    soundshortwhistle()
                    pbp.Text = assistor1 & " sends a GREAT ball to " & attacker & ", but the flag goes up... Offsides!" : pbp.Refresh()
                    If vpossession = True Then zone = zone - 1 : balltohom() Else zone = zone + 1 : balltovis()
                    ' The defender restarts play. The clock keeps running and IDKaction is set. No
                    ' foul is charged and nothing is logged to Matchsummary on this path.
                    assistor1 = defender : clockrun = True : IDKaction = True
                Else 'through ball--breakaway
                    ' The breakaway puts the ball at the attacking end: 8 for visitors, 1 for
                    ' home. The graphic is redrawn before the shot commentary.
                    If vpossession = True Then zone = 8 Else zone = 1
                    changezonegraphic()
                    ' shotaction and plus1bonus are set for the shot, the clock is stopped and the
                    ' receiver becomes passer. NEXTBUTTON is not touched in this case.
                    pbp.Text = assistor1 & " sends a GREAT ball to " & attacker & ", who has nothing but space!  Alone on the breakaway! " & attacker & " SHOOTS!" : pbp.Refresh() _
                    : shotaction = True : plus1bonus = True : clockrun = False : assistor1 = attacker : Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text) _
                    : Matchsummary.Refresh()
                End If
                shooth.Visible = False
                shootv.Visible = False
            ' Case 27: an elbow and an argument, after which both players are booked.
            Case 27 'UH OHHHH!
                soundlongwhistle()
                ' Both sides' foul counters rise first, on this continued line, before the
                ' possession-specific If.
                pbp.Text = assistor1 & " passes to " & attacker & ", who elbows " & defender & " hard! There's the whistle for the foul! Now " & attacker & " and " & defender & " are arguing! The ref separates them and books them both!" : pbp.Refresh() _
                : hfouls = hfouls + 1 : hfoulssb.Text = hfouls : hfoulssb.Refresh() : vfouls = vfouls + 1 : vfoulssb.Text = vfouls : vfoulssb.Refresh() _
                : shooth.Visible = False : shootv.Visible = False : clockrun = False
                ' Single-line If. The defender is named in the defending side's carded1 slot and
                ' the attacker in the attacking side's. Both yellow counters rise, the zone step
                ' is undone and the defending side gets the ball. The Else part mirrors this for
                ' home attacking.
                If vpossession = True Then zone = zone - 1 : hcarded1 = defender : vcarded1 = attacker : hcarded2 = "" : vcarded2 = "" _
                : vfouls = vfouls + 1 : vfoulssb.Text = vfouls.ToString : vfoulssb.Refresh() : hyellows = hyellows + 1 : hyellowsb.Text = hyellows.ToString _
                : hyellowsb.Refresh() : vyellows = vyellows + 1 _
                        : vyellowsb.Text = vyellows.ToString : vyellowsb.Refresh() : balltohom() _
                        Else zone = zone + 1 : vcarded1 = defender : hcarded1 = attacker : hcarded2 = "" _
                        : vcarded2 = "" : hfouls = hfouls + 1 : hfoulssb.Text = hfouls.ToString : hfoulssb.Refresh() : vyellows = vyellows + 1 _
                        : vyellowsb.Text = vyellows.ToString : vyellowsb.Refresh() : hyellows = hyellows + 1 _
                        : hyellowsb.Text = hyellows.ToString : hyellowsb.Refresh() : balltovis()
                ' assistor1 is set to "-" rather than to a name. cardtime() runs only after both
                ' carded1 slots are filled.
                DKaction = True : shooth.Visible = False : shootv.Visible = False : assistor1 = "-" : Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text) : Matchsummary.Refresh() : cardtime()
            ' Case 28 to 29: a double foul. Both sides are charged, the zone step is undone and
            ' the attacking side keeps the ball. presult picks one of two lines.
            Case 28 To 29 'ambiguous foul--no one wants to deal with it
                soundshortwhistle()
                If presult = 28 Then
                    pbp.Text = assistor1 & " passes to " & attacker & ", who gets tangled with " & defender & ", and they both go down! The ref is calling a foul on both players! Possession stays with " & atk & "..."
                Else
                    pbp.Text = assistor1 & " passes to " & attacker & ", who fights with " & defender & ", and they both go down! A whistle! Both players receive a foul! Wow!... Possession stays with " & atk & "..."
                End If
                ' Undoing the step here gives a net zone change of zero for this outcome.
                If vpossession = True Then zone = zone - 1 Else zone = zone + 1
                pbp.Refresh() : hfouls = hfouls + 1 : hfoulssb.Text = hfouls.ToString : hfoulssb.Refresh() _
                : vfouls = vfouls + 1 : vfoulssb.Text = vfouls.ToString : vfoulssb.Refresh() : IDKaction = True : clockrun = False : assistor1 = attacker : Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text) _
                : Matchsummary.Refresh() : shooth.Visible = False : shootv.Visible = False
            ' Case 30 to 31: a scuffle. The zone step is undone and both sides are charged. Who
            ' gets the ball then depends on the half. Visitors keep it below zone 5 and lose it
            ' above 4. Home keeps it above 4 and loses it below 5.
            Case 30 To 31 'FIGHT FOR THE BALL (don't want to reward rough play).
                If vpossession = True Then zone = zone - 1 Else zone = zone + 1
                hfouls = hfouls + 1 : hfoulssb.Text = hfouls.ToString : hfoulssb.Refresh() : vfouls = vfouls + 1 : vfoulssb.Text = vfouls.ToString _
                : vfoulssb.Refresh() : soundshortwhistle()
                ' Example: visitors passing from zone 5 reach 6 and step back to 5. That is above
                ' 4, so this branch hands the ball to home, with the defender as assistor1.
                If vpossession = True And zone > 4 Then
                    If presult = 30 Then
                        pbp.Text = assistor1 & " passes to " & attacker & ", who is tangled with " & defender & ", they both go down! There's a whistle! They're still fighting! The ref separates them... " & dfn & " ball."
                    Else
                        pbp.Text = assistor1 & " passes to " & attacker & ", who fights with " & defender & ", they both go down! A whistle!... The referee is stopping play, and warns both managers about this rough play... " & dfn & " ball."
                        ' refstoppage rises only for presult 31, the wording where the referee
                        ' warns both managers.
                        refstoppage = refstoppage + 1
                    End If
                    balltohom() : assistor1 = defender
                ElseIf vpossession = True And zone < 5 Then
                    If presult = 30 Then
                        pbp.Text = assistor1 & " passes to " & attacker & ", who is tangled with " & defender & ", they both go down! There's a whistle! They're still fighting! The ref separates them but no cards..."
                    Else
                        pbp.Text = assistor1 & " passes to " & attacker & ", who fights with " & defender & ", they both go down! A whistle!... The referee is stopping play, and warning both managers about this rough play... " & atk & " ball..."
                        refstoppage = refstoppage + 1
                    End If
                    ' Visitors in their own half keep the ball, so the receiver becomes passer and
                    ' no possession call is made.
                    assistor1 = attacker
                ElseIf vpossession = False And zone < 5 Then
                    If presult = 30 Then
                        pbp.Text = assistor1 & " passes to " & attacker & ", who is tangled with " & defender & ", they both go down! There's a whistle! They're still fighting! The ref separates them... " & dfn & " ball."
                    Else
                        pbp.Text = assistor1 & " passes to " & attacker & ", who fights with " & defender & ", they both go down! A whistle!... The referee is stopping play, and will warn both managers about this rough play... Possession to " & dfn & "."
                        refstoppage = refstoppage + 1
                    End If
                    balltovis() : assistor1 = defender
                ElseIf vpossession = False And zone > 4 Then
                    If presult = 30 Then
                        pbp.Text = assistor1 & " passes to " & attacker & ", who is tangled with " & defender & ", they both go down! There's a whistle! They're still fighting! The ref splits them up... " & atk & " ball."
                    Else
                        pbp.Text = assistor1 & " passes to " & attacker & ", who fights with " & defender & ", they both go down! A whistle!... The referee is stopping play, warning both managers about this rough play... Possession to " & atk & "..."
                        refstoppage = refstoppage + 1
                    End If
                    assistor1 = attacker
                End If
                ' Shared tail for all four half and possession combinations: repaint, IDKaction,
                ' stopped clock and one Matchsummary line.
                pbp.Refresh()
                IDKaction = True : clockrun = False : shooth.Visible = False : shootv.Visible = False
                Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text) : Matchsummary.Refresh()
            ' Case 32: play is stopped for a ball from the stands. No foul is charged, the zone
            ' step is undone and the receiver restarts with IDKaction.
            Case 32 ' defended ball dropped--BALL IN FROM THE CROWD
                If vpossession = True Then zone = zone - 1 Else zone = zone + 1
                soundshortwhistle() : pbp.Text = assistor1 & " passes to " & attacker & ", but we have a whistle... A ball came in from the stands, so the ref halted play. " & atk & " will get the restart." : pbp.Refresh() _
                : assistor1 = attacker : IDKaction = True : clockrun = False : shooth.Visible = False : shootv.Visible = False : Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text) _
                : Matchsummary.Refresh()
            ' Case 33: the defender handles a through ball. Outside the attacking box (visitors
            ' not in zone 8, home not in zone 1), it is a defending foul with DKaction. Inside, it
            ' is a red card and a penalty.
            Case 33 'great through ball--handled by the defender
                If (vpossession = True And zone <> 8) Or (vpossession = False And zone <> 1) Then 'outside the box
                    soundshortwhistle()
                    ' Trailing single-line If: with visitors attacking, home is charged the foul,
                    ' otherwise the visitors are.
                    pbp.Text = assistor1 & " sends a great through ball to " & attacker & ", but it's blocked by " & defender & "... We have a whistle, and the referee is blowing this dead on a handball!" : pbp.Refresh() _
                    : If vpossession = True Then hfouls = hfouls + 1 : hfoulssb.Text = hfouls.ToString : hfoulssb.Refresh() Else vfouls = vfouls + 1 : vfoulssb.Text = vfouls.ToString : vfoulssb.Refresh()
                    assistor1 = attacker : DKaction = True : clockrun = False : shooth.Visible = False : shootv.Visible = False : Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text) _
                    : Matchsummary.Refresh()
                Else 'probable (non-intentional) reaching
                    ' Inside the attacking box. The red card is recorded through counters and the
                    ' grid, not through the carded slots.
                    soundlongwhistle()
                    pbp.Text = assistor1 & " sends a great through ball to " & attacker & ", but it's HANDED down by " & defender & "!" & " There's the whistle! That should be a send-off and a penalty... AND IT IS!" : pbp.Refresh() _
                    : shooth.Visible = False : shootv.Visible = False
                    If vpossession = True Then
                        ' Red-card bookkeeping for the home defender. Fouls and reds are counted
                        ' and shown, and hdefense is reduced but kept at zero or above. Example:
                        ' hdefense 0 drops to -1 and is reset to 0.
                        hfouls = hfouls + 1 : hreds = hreds + 1 : hredsb.Text = hreds.ToString : hredsb.Refresh() : hdefense = hdefense - 1 : If hdefense < 0 Then hdefense = 0
                        hfoulssb.Text = hfouls.ToString : hfoulssb.Refresh()
                        ' Finds the defender's row by comparing column 1 of rows 1 to 10 in turn.
                        ' The first match gets "R" in column 3, a "-" prefix on the name so the
                        ' redraw loops skip the player, a strikeout font, and a red-card line in
                        ' scoringsummary carrying hraw(3). If no row matches, the counters still
                        ' change but no row is marked.
                        If defender = homestarters(1, 1).Value Then
                            homestarters(3, 1).Value = "R" : homestarters(1, 1).Value = "-" & homestarters(1, 1).Value
                            homestarters(1, 1).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            homestarters.Refresh() : scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                            scoringsummary.Refresh() : pbp.Refresh()
                        ElseIf defender = homestarters(1, 2).Value Then
                            homestarters(3, 2).Value = "R" : homestarters(1, 2).Value = "-" & homestarters(1, 2).Value
                            homestarters(1, 2).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            homestarters.Refresh() : scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                            scoringsummary.Refresh() : pbp.Refresh()
                        ElseIf defender = homestarters(1, 3).Value Then
                            homestarters(3, 3).Value = "R" : homestarters(1, 3).Value = "-" & homestarters(1, 3).Value
                            homestarters(1, 3).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            homestarters.Refresh() : scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                            scoringsummary.Refresh() : pbp.Refresh()
                        ElseIf defender = homestarters(1, 4).Value Then
                            homestarters(3, 4).Value = "R" : homestarters(1, 4).Value = "-" & homestarters(1, 4).Value
                            homestarters(1, 4).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            homestarters.Refresh() : scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                            scoringsummary.Refresh() : pbp.Refresh()
                        ElseIf defender = homestarters(1, 5).Value Then
                            homestarters(3, 5).Value = "R" : homestarters(1, 5).Value = "-" & homestarters(1, 5).Value
                            homestarters(1, 5).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            homestarters.Refresh() : scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                            scoringsummary.Refresh() : pbp.Refresh()
                        ElseIf defender = homestarters(1, 6).Value Then
                            homestarters(3, 6).Value = "R" : homestarters(1, 6).Value = "-" & homestarters(1, 6).Value
                            homestarters(1, 6).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            homestarters.Refresh() : scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                            scoringsummary.Refresh() : pbp.Refresh()
                        ElseIf defender = homestarters(1, 7).Value Then
                            homestarters(3, 7).Value = "R" : homestarters(1, 7).Value = "-" & homestarters(1, 7).Value
                            homestarters(1, 7).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            homestarters.Refresh() : scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                            scoringsummary.Refresh() : pbp.Refresh()
                        ElseIf defender = homestarters(1, 8).Value Then
                            homestarters(3, 8).Value = "R" : homestarters(1, 8).Value = "-" & homestarters(1, 8).Value
                            homestarters(1, 8).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            homestarters.Refresh() : scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                            scoringsummary.Refresh() : pbp.Refresh()
                        ElseIf defender = homestarters(1, 9).Value Then
                            homestarters(3, 9).Value = "R" : homestarters(1, 9).Value = "-" & homestarters(1, 9).Value
                            homestarters(1, 9).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            homestarters.Refresh() : scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                            scoringsummary.Refresh() : pbp.Refresh()
                        ElseIf defender = homestarters(1, 10).Value Then
                            homestarters(3, 10).Value = "R" : homestarters(1, 10).Value = "-" & homestarters(1, 10).Value
                            homestarters(1, 10).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            homestarters.Refresh() : scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                            scoringsummary.Refresh() : pbp.Refresh()
                        End If
                    Else
                        ' Visitor mirror of the home red-card block, using Visitorstarters and
                        ' vraw(3).
                        vfouls = vfouls + 1 : vfoulssb.Text = vfouls.ToString : vfoulssb.Refresh() : vreds = vreds + 1 : vredsb.Text = vreds.ToString : vredsb.Refresh() : vdefense = vdefense - 1 : If vdefense < 0 Then vdefense = 0
                        If defender = Visitorstarters(1, 1).Value Then
                            Visitorstarters(3, 1).Value = "R" : Visitorstarters(1, 1).Value = "-" & Visitorstarters(1, 1).Value
                            Visitorstarters(1, 1).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            Visitorstarters.Refresh() : scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                            scoringsummary.Refresh() : pbp.Refresh()
                        ElseIf defender = Visitorstarters(1, 2).Value Then
                            Visitorstarters(3, 2).Value = "R" : Visitorstarters(1, 2).Value = "-" & Visitorstarters(1, 2).Value
                            Visitorstarters(1, 2).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            Visitorstarters.Refresh() : scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                            scoringsummary.Refresh() : pbp.Refresh()
                        ElseIf defender = Visitorstarters(1, 3).Value Then
                            Visitorstarters(3, 3).Value = "R" : Visitorstarters(1, 3).Value = "-" & Visitorstarters(1, 3).Value
                            Visitorstarters(1, 3).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            Visitorstarters.Refresh() : scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                            scoringsummary.Refresh() : pbp.Refresh()
                        ElseIf defender = Visitorstarters(1, 4).Value Then
                            Visitorstarters(3, 4).Value = "R" : Visitorstarters(1, 4).Value = "-" & Visitorstarters(1, 4).Value
                            Visitorstarters(1, 4).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            Visitorstarters.Refresh() : scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                            scoringsummary.Refresh() : pbp.Refresh()
                        ElseIf defender = Visitorstarters(1, 5).Value Then
                            Visitorstarters(3, 5).Value = "R" : Visitorstarters(1, 5).Value = "-" & Visitorstarters(1, 5).Value
                            Visitorstarters(1, 5).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            Visitorstarters.Refresh() : scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                            scoringsummary.Refresh() : pbp.Refresh()
                        ElseIf defender = Visitorstarters(1, 6).Value Then
                            Visitorstarters(3, 6).Value = "R" : Visitorstarters(1, 6).Value = "-" & Visitorstarters(1, 6).Value
                            Visitorstarters(1, 6).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            Visitorstarters.Refresh() : scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                            scoringsummary.Refresh() : pbp.Refresh()
                        ElseIf defender = Visitorstarters(1, 7).Value Then
                            Visitorstarters(3, 7).Value = "R" : Visitorstarters(1, 7).Value = "-" & Visitorstarters(1, 7).Value
                            Visitorstarters(1, 7).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            Visitorstarters.Refresh() : scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                            scoringsummary.Refresh() : pbp.Refresh()
                        ElseIf defender = Visitorstarters(1, 8).Value Then
                            Visitorstarters(3, 8).Value = "R" : Visitorstarters(1, 8).Value = "-" & Visitorstarters(1, 8).Value
                            Visitorstarters(1, 8).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            Visitorstarters.Refresh() : scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                            scoringsummary.Refresh() : pbp.Refresh()
                        ElseIf defender = Visitorstarters(1, 9).Value Then
                            Visitorstarters(3, 9).Value = "R" : Visitorstarters(1, 9).Value = "-" & Visitorstarters(1, 9).Value
                            Visitorstarters(1, 9).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            Visitorstarters.Refresh() : scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                            scoringsummary.Refresh() : pbp.Refresh()
                        ElseIf defender = Visitorstarters(1, 10).Value Then
                            Visitorstarters(3, 10).Value = "R" : Visitorstarters(1, 10).Value = "-" & Visitorstarters(1, 10).Value
                            Visitorstarters(1, 10).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            Visitorstarters.Refresh() : scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & "     " & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "(RC)" & Chr(9) & defender)
                            scoringsummary.Refresh() : pbp.Refresh()
                        End If
                    End If
                    ' The penalty follows the red card: pkpre0 is set, the receiver becomes
                    ' assistor1 and the clock stops.
                    assistor1 = attacker : pkpre0 = True : clockrun = False : Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text) : Matchsummary.Refresh()
                End If
            ' Case 34 to 35: a collision. presult 34 concerns the defender and 35 the attacker.
            ' The zone step is undone and DL decides injury: above 24 the player plays on with an
            ' IDKaction free kick, 24 or below the player leaves.
            Case 34 To 35 'tangled up--possible injury
                If vpossession = True Then zone = zone - 1 Else zone = zone + 1
                ' DL is a separate roll, so injury does not depend on pcomplete. Example: DL = 24
                ' is not above 24, so the player is injured, while DL = 25 plays on.
                shooth.Visible = False : shootv.Visible = False : Dim DL% = Dice.Next(1, 101)
                If presult = 34 Then
                    If DL > 24 Then
                        soundshortwhistle() : pbp.Text = assistor1 & " passes to " & attacker & ", who gets tangled with " & defender & ", and they both go down! " & defender & _
                            " is slow to get up, but will play on.  The ref orders a free kick." : pbp.Refresh() : IDKaction = True
                    Else 'injured defender
                        soundlongwhistle() : pbp.Text = assistor1 & " passes to " & attacker & ", who gets tangled with " & defender & ", and they both go down! " & defender & _
                            " is badly hurt, and will leave... I think " & defender & " will miss the next game as well." : pbp.Refresh() : IDKaction = True : vsubbutton.Visible = True
                        ' Visitors attacking means the injured defender is a home player: hdefense
                        ' drops, floored at zero.
                        If vpossession = True Then
                            hdefense = hdefense - 1 : If hdefense < 0 Then hdefense = 0
                            ' Injury marks differ from the red card. Column 3 gets a "-" prefix on
                            ' its existing value instead of "R". The name is prefixed and struck
                            ' out the same way, so the redraw loops skip the player. If no row
                            ' matches, only hdefense changes.
                            If defender = homestarters(1, 1).Value Then
                                homestarters(3, 1).Value = "-" & homestarters(3, 1).Value : homestarters(1, 1).Value = "-" & homestarters(1, 1).Value
                                homestarters(1, 1).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf defender = homestarters(1, 2).Value Then
                                homestarters(3, 2).Value = "-" & homestarters(3, 2).Value : homestarters(1, 2).Value = "-" & homestarters(1, 2).Value
                                homestarters(1, 2).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf defender = homestarters(1, 3).Value Then
                                homestarters(3, 3).Value = "-" & homestarters(3, 3).Value : homestarters(1, 3).Value = "-" & homestarters(1, 3).Value
                                homestarters(1, 3).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf defender = homestarters(1, 4).Value Then
                                homestarters(3, 4).Value = "-" & homestarters(3, 4).Value : homestarters(1, 4).Value = "-" & homestarters(1, 4).Value
                                homestarters(1, 4).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf defender = homestarters(1, 5).Value Then
                                homestarters(3, 5).Value = "-" & homestarters(3, 5).Value : homestarters(1, 5).Value = "-" & homestarters(1, 5).Value
                                homestarters(1, 5).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf defender = homestarters(1, 6).Value Then
                                homestarters(3, 6).Value = "-" & homestarters(3, 6).Value : homestarters(1, 6).Value = "-" & homestarters(1, 6).Value
                                homestarters(1, 6).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf defender = homestarters(1, 7).Value Then
                                homestarters(3, 7).Value = "-" & homestarters(3, 7).Value : homestarters(1, 7).Value = "-" & homestarters(1, 7).Value
                                homestarters(1, 7).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf defender = homestarters(1, 8).Value Then
                                homestarters(3, 8).Value = "-" & homestarters(3, 8).Value : homestarters(1, 8).Value = "-" & homestarters(1, 8).Value
                                homestarters(1, 8).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf defender = homestarters(1, 9).Value Then
                                homestarters(3, 9).Value = "-" & homestarters(3, 9).Value : homestarters(1, 9).Value = "-" & homestarters(1, 9).Value
                                homestarters(1, 9).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf defender = homestarters(1, 10).Value Then
                                homestarters(3, 10).Value = "-" & homestarters(3, 10).Value : homestarters(1, 10).Value = "-" & homestarters(1, 10).Value
                                homestarters(1, 10).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            End If
                            homestarters.Refresh() 'home injured defender
                        Else
                            ' Home attacking: the injured defender is a visitor, so vdefense
                            ' drops, floored at zero, and Visitorstarters is searched.
                            vdefense = vdefense - 1 : If vdefense < 0 Then vdefense = 0 'visitor injured defender
                            If defender = Visitorstarters(1, 1).Value Then
                                Visitorstarters(3, 1).Value = "-" & Visitorstarters(3, 1).Value : Visitorstarters(1, 1).Value = "-" & Visitorstarters(1, 1).Value
                                Visitorstarters(1, 1).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf defender = Visitorstarters(1, 2).Value Then
                                Visitorstarters(3, 2).Value = "-" & Visitorstarters(3, 2).Value : Visitorstarters(1, 2).Value = "-" & Visitorstarters(1, 2).Value
                                Visitorstarters(1, 2).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf defender = Visitorstarters(1, 3).Value Then
                                Visitorstarters(3, 3).Value = "-" & Visitorstarters(3, 3).Value : Visitorstarters(1, 3).Value = "-" & Visitorstarters(1, 3).Value
                                Visitorstarters(1, 3).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf defender = Visitorstarters(1, 4).Value Then
                                Visitorstarters(3, 4).Value = "-" & Visitorstarters(3, 4).Value : Visitorstarters(1, 4).Value = "-" & Visitorstarters(1, 4).Value
                                Visitorstarters(1, 4).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf defender = Visitorstarters(1, 5).Value Then
                                Visitorstarters(3, 5).Value = "-" & Visitorstarters(3, 5).Value : Visitorstarters(1, 5).Value = "-" & Visitorstarters(1, 5).Value
                                Visitorstarters(1, 5).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf defender = Visitorstarters(1, 6).Value Then
                                Visitorstarters(3, 6).Value = "-" & Visitorstarters(3, 6).Value : Visitorstarters(1, 6).Value = "-" & Visitorstarters(1, 6).Value
                                Visitorstarters(1, 6).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf defender = Visitorstarters(1, 7).Value Then
                                Visitorstarters(3, 7).Value = "-" & Visitorstarters(3, 7).Value : Visitorstarters(1, 7).Value = "-" & Visitorstarters(1, 7).Value
                                Visitorstarters(1, 7).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf defender = Visitorstarters(1, 8).Value Then
                                Visitorstarters(3, 8).Value = "-" & Visitorstarters(3, 8).Value : Visitorstarters(1, 8).Value = "-" & Visitorstarters(1, 8).Value
                                Visitorstarters(1, 8).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf defender = Visitorstarters(1, 9).Value Then
                                Visitorstarters(3, 9).Value = "-" & Visitorstarters(3, 9).Value : Visitorstarters(1, 9).Value = "-" & Visitorstarters(1, 9).Value
                                Visitorstarters(1, 9).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf defender = Visitorstarters(1, 10).Value Then
                                Visitorstarters(3, 10).Value = "-" & Visitorstarters(3, 10).Value : Visitorstarters(1, 10).Value = "-" & Visitorstarters(1, 10).Value
                                Visitorstarters(1, 10).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            End If
                            Visitorstarters.Refresh()
                        End If
                        ' Nested single-line Ifs. With no substitutions left, the sub button is
                        ' hidden and selections are cleared. Otherwise selections are cleared, and
                        ' then either a CPU side gets vautosubtime set with the button hidden, or
                        ' a human side gets starter row 10 and bench row 0 preselected as the
                        ' default swap.
                        If vsubstitutes.Text = "Substitutions remaining: 0" Then vsubbutton.Visible = False : Visitorbench.ClearSelection() _
                        : Visitorstarters.ClearSelection() Else Visitorbench.ClearSelection() : Visitorstarters.ClearSelection() : If V_CONTROL.Text = "CPU" Then vsubbutton.Visible = False : vautosubtime = True Else Visitorstarters.CurrentCell = Visitorstarters(1, 10) _
                        : Visitorbench.CurrentCell = Visitorbench(1, 0) : Visitorstarters.Rows(10).Selected = True : Visitorbench.Rows(0).Selected = True
                        ' The home side goes through the same check. Both sides are offered a
                        ' substitution, whichever player was hurt.
                        hsubbutton.Visible = True : If hsubstitutes.Text = "Substitutions remaining: 0" Then hsubbutton.Visible = False : homebench.ClearSelection() _
                        : homestarters.ClearSelection() Else homebench.ClearSelection() : homestarters.ClearSelection() : If H_CONTROL.Text = "CPU" Then hsubbutton.Visible = False : hautosubtime = True Else homestarters.CurrentCell = homestarters(1, 10) _
                        : homebench.CurrentCell = homebench(1, 0) : homestarters.Rows(10).Selected = True : homebench.Rows(0).Selected = True
                    End If
                Else 'the attacker goes down
                    ' Attacker collision, with the same DL threshold. On injury, the attacker's
                    ' own side loses a defense point and gets the row mark, the opposite side from
                    ' the defender case above.
                    If DL > 24 Then
                        soundshortwhistle() : pbp.Text = assistor1 & " passes to " & attacker & ", who gets tangled with " & defender & ", and they both go down! " & attacker & _
                            " is slow to get up, but will play on. The ref orders a free kick." : pbp.Refresh() : IDKaction = True
                    Else 'injured attacker
                        soundlongwhistle() : pbp.Text = assistor1 & " passes to " & attacker & ", who gets tangled with " & defender & ", and they both go down! " & attacker & _
                            " is badly hurt, and must leave... I think " & attacker & " will miss the next game as well." : pbp.Refresh() : IDKaction = True
                        ' Visitors attacking means the injured attacker is a visitor, so vdefense
                        ' drops and Visitorstarters is searched. Otherwise home is searched and
                        ' hdefense drops.
                        If vpossession = True Then
                            vdefense = vdefense - 1 : If vdefense < 0 Then vdefense = 0
                            If attacker = Visitorstarters(1, 1).Value Then
                                Visitorstarters(3, 1).Value = "-" & Visitorstarters(3, 1).Value : Visitorstarters(1, 1).Value = "-" & Visitorstarters(1, 1).Value
                                Visitorstarters(1, 1).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf attacker = Visitorstarters(1, 2).Value Then
                                Visitorstarters(3, 2).Value = "-" & Visitorstarters(3, 2).Value : Visitorstarters(1, 2).Value = "-" & Visitorstarters(1, 2).Value
                                Visitorstarters(1, 2).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf attacker = Visitorstarters(1, 3).Value Then
                                Visitorstarters(3, 3).Value = "-" & Visitorstarters(3, 3).Value : Visitorstarters(1, 3).Value = "-" & Visitorstarters(1, 3).Value
                                Visitorstarters(1, 3).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf attacker = Visitorstarters(1, 4).Value Then
                                Visitorstarters(3, 4).Value = "-" & Visitorstarters(3, 4).Value : Visitorstarters(1, 4).Value = "-" & Visitorstarters(1, 4).Value
                                Visitorstarters(1, 4).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf attacker = Visitorstarters(1, 5).Value Then
                                Visitorstarters(3, 5).Value = "-" & Visitorstarters(3, 5).Value : Visitorstarters(1, 5).Value = "-" & Visitorstarters(1, 5).Value
                                Visitorstarters(1, 5).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf attacker = Visitorstarters(1, 6).Value Then
                                Visitorstarters(3, 6).Value = "-" & Visitorstarters(3, 6).Value : Visitorstarters(1, 6).Value = "-" & Visitorstarters(1, 6).Value
                                Visitorstarters(1, 6).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf attacker = Visitorstarters(1, 7).Value Then
                                Visitorstarters(3, 7).Value = "-" & Visitorstarters(3, 7).Value : Visitorstarters(1, 7).Value = "-" & Visitorstarters(1, 7).Value
                                Visitorstarters(1, 7).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf attacker = Visitorstarters(1, 8).Value Then
                                Visitorstarters(3, 8).Value = "-" & Visitorstarters(3, 8).Value : Visitorstarters(1, 8).Value = "-" & Visitorstarters(1, 8).Value
                                Visitorstarters(1, 8).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf attacker = Visitorstarters(1, 9).Value Then
                                Visitorstarters(3, 9).Value = "-" & Visitorstarters(3, 9).Value : Visitorstarters(1, 9).Value = "-" & Visitorstarters(1, 9).Value
                                Visitorstarters(1, 9).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf attacker = Visitorstarters(1, 10).Value Then
                                Visitorstarters(3, 10).Value = "-" & Visitorstarters(3, 10).Value : Visitorstarters(1, 10).Value = "-" & Visitorstarters(1, 10).Value
                                Visitorstarters(1, 10).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            End If
                            Visitorstarters.Refresh()
                        Else
                            hdefense = hdefense - 1 : If hdefense < 0 Then hdefense = 0
                            If attacker = homestarters(1, 1).Value Then
                                homestarters(3, 1).Value = "-" & homestarters(3, 1).Value : homestarters(1, 1).Value = "-" & homestarters(1, 1).Value
                                homestarters(1, 1).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf attacker = homestarters(1, 2).Value Then
                                homestarters(3, 2).Value = "-" & homestarters(3, 2).Value : homestarters(1, 2).Value = "-" & homestarters(1, 2).Value
                                homestarters(1, 2).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf attacker = homestarters(1, 3).Value Then
                                homestarters(3, 3).Value = "-" & homestarters(3, 3).Value : homestarters(1, 3).Value = "-" & homestarters(1, 3).Value
                                homestarters(1, 3).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf attacker = homestarters(1, 4).Value Then
                                homestarters(3, 4).Value = "-" & homestarters(3, 4).Value : homestarters(1, 4).Value = "-" & homestarters(1, 4).Value
                                homestarters(1, 4).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf attacker = homestarters(1, 5).Value Then
                                homestarters(3, 5).Value = "-" & homestarters(3, 5).Value : homestarters(1, 5).Value = "-" & homestarters(1, 5).Value
                                homestarters(1, 5).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf attacker = homestarters(1, 6).Value Then
                                homestarters(3, 6).Value = "-" & homestarters(3, 6).Value : homestarters(1, 6).Value = "-" & homestarters(1, 6).Value
                                homestarters(1, 6).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf attacker = homestarters(1, 7).Value Then
                                homestarters(3, 7).Value = "-" & homestarters(3, 7).Value : homestarters(1, 7).Value = "-" & homestarters(1, 7).Value
                                homestarters(1, 7).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf attacker = homestarters(1, 8).Value Then
                                homestarters(3, 8).Value = "-" & homestarters(3, 8).Value : homestarters(1, 8).Value = "-" & homestarters(1, 8).Value
                                homestarters(1, 8).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf attacker = homestarters(1, 9).Value Then
                                homestarters(3, 9).Value = "-" & homestarters(3, 9).Value : homestarters(1, 9).Value = "-" & homestarters(1, 9).Value
                                homestarters(1, 9).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            ElseIf attacker = homestarters(1, 10).Value Then
                                homestarters(3, 10).Value = "-" & homestarters(3, 10).Value : homestarters(1, 10).Value = "-" & homestarters(1, 10).Value
                                homestarters(1, 10).Style.Font = New Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            End If
                            homestarters.Refresh()
                        End If
                        ' As in the defender branch, both sub buttons are shown first and then
                        ' hidden or preset by the nested checks.
                        vsubbutton.Visible = True
                        If vsubstitutes.Text = "Substitutions remaining: 0" Then vsubbutton.Visible = False : Visitorbench.ClearSelection() _
                            : Visitorstarters.ClearSelection() Else Visitorbench.ClearSelection() : Visitorstarters.ClearSelection() : If V_CONTROL.Text = "CPU" Then vsubbutton.Visible = False : vautosubtime = True Else Visitorstarters.CurrentCell = Visitorstarters(1, 10) : Visitorbench.CurrentCell _
                            = Visitorbench(1, 0) : Visitorstarters.Rows(10).Selected = True : Visitorbench.Rows(0).Selected = True
                        hsubbutton.Visible = True
                        If hsubstitutes.Text = "Substitutions remaining: 0" Then hsubbutton.Visible = False : homebench.ClearSelection() _
                            : homestarters.ClearSelection() Else homebench.ClearSelection() : homestarters.ClearSelection() : If H_CONTROL.Text = "CPU" Then hsubbutton.Visible = False : hautosubtime = True Else homestarters.CurrentCell = homestarters(1, 10) : homebench.CurrentCell _
                            = homebench(1, 0) : homestarters.Rows(10).Selected = True : homebench.Rows(0).Selected = True
                    End If
                End If
                ' Runs for every collision, injured or not. refstoppage rises, the clock stops and
                ' the commentary is logged before any automatic substitution.
                pbp.Refresh() : IDKaction = True : refstoppage = refstoppage + 1 : clockrun = False : Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text) : Matchsummary.Refresh()
                ' CPU substitutions run only after the log entry. NEXTBUTTON is disabled and the
                ' flag is cleared before vautosub or hautosub is called. Both may run in the same
                ' call.
                If vautosubtime = True Then NEXTBUTTON.Enabled = False : vautosubtime = False : vautosub()
                If hautosubtime = True Then NEXTBUTTON.Enabled = False : hautosubtime = False : hautosub()
            ' Case 36: the zone step is undone and unusual() takes over the rest of the outcome.
            Case 36 'unusual play
                If vpossession = True Then zone = zone - 1 Else zone = zone + 1
                unusual()
        End Select
        ' Runs after every outcome, so the zone graphic matches the final zone, including the
        ' cases that changed zone without redrawing it.
        changezonegraphic()
    End Sub
End Class
