' Prepares the two set-piece restarts, a goal kick and a corner kick, by choosing who takes part,
' showing the matching field image and writing the opening play-by-play line. Both methods read
' the possession flag (vpossession) to decide which starters grid supplies each role. Both stop
' the clock, log the line to Matchsummary with the time, and set a flag (goalkickpost or
' cornerkickpostaction) that marks the restart as pending. The corner method also stores the
' chosen names in shared corner fields for the code that carries the kick out.
Imports System.Math

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rolls a goal-kick type, skews it by the score margin, and announces the kicking team's
    ''' goalkeeper; the final goalkicktype stays in a shared member after the method returns.
    ''' </summary>
    Public Sub Goalkickpre()

        'goal kick
        goalkicktype = Dice.Next(1, 20)
        ' VB evaluates And before Or, so each test reads as (visitor has ball And margin) Or (home
        ' has ball And opposite margin); a positive homeroad favours the visitors here. The
        ' three-goal tests come before the two-goal ones, so the two-goal branches only see a
        ' margin of exactly two.
        If vpossession = True And homeroad >= 3 Or vpossession = False And homeroad <= -3 Then 'lead by 3 more
            ' A kicking side leading by three or more has rolls 2, 3, 12, 13, 17 and 18 remapped
            ' to 9, which pulls results out of the quick and slow bands into the normal one.
            If goalkicktype = 12 Or goalkicktype = 13 Or goalkicktype = 2 Or goalkicktype = 3 Or goalkicktype = 17 Or goalkicktype = 18 Then
                goalkicktype = 9
            End If
        ElseIf vpossession = True And homeroad >= 2 Or vpossession = False And homeroad <= -2 Then 'lead by 2 more
            ' Leading by exactly two only remaps 12 and 13 to 9. For example, visitors in
            ' possession with homeroad = 2 and a roll of 12 end with goalkicktype 9.
            If goalkicktype = 12 Or goalkicktype = 13 Then
                goalkicktype = 9
            End If
        ElseIf vpossession = False And homeroad >= 3 Or vpossession = True And homeroad <= -3 Then 'trail by 3 or more
            ' A side trailing by three or more turns 14 into 17, which stays in the slow band, and
            ' turns 8 into 2, which moves from the normal band to the quick one.
            If goalkicktype = 14 Then
                goalkicktype = 17
            ElseIf goalkicktype = 8 Then
                goalkicktype = 2
            End If
        ElseIf vpossession = False And homeroad >= 2 Or vpossession = True And homeroad <= -2 Then
            ' Trailing by exactly two only changes 14 to 17.
            If goalkicktype = 14 Then
                goalkicktype = 17
            End If
        End If

        Dim goalkicker As String
        ' typefind only chooses among four wordings inside a band and has no effect on
        ' goalkicktype.
        Dim typefind As Integer = Dice.Next(1, 5)
        ' Entry (1, 0) of the possessing side's starters is treated as its goalkeeper, and the
        ' field image is swapped to that side's goalie zone.
        If vpossession = True Then
            goalkicker = Visitorstarters.Item(1, 0).Value 'goalkeeper
            Field.Image = My.Resources.zonevgoalie
            Field.Refresh()
        Else
            goalkicker = homestarters.Item(1, 0).Value 'goalkeeper
            Field.Image = My.Resources.zonehgoalie
            Field.Refresh()
        End If
        Select Case goalkicktype 'distribute ball calculations
            Case 1 To 3
                Select Case typefind
                    Case 1
                        pbp.Text = goalkicker & " sets the ball down for the kick..."
                    Case 2
                        pbp.Text = goalkicker & " readies the ball to take the goal kick..."
                    Case 3
                        pbp.Text = goalkicker & " sets the ball for the kick and checks for options..."
                    Case 4
                        pbp.Text = goalkicker & " readies the goal kick..."
                End Select
            ' Any roll outside 1 to 19 falls through every case and leaves pbp showing its
            ' previous text, which is then logged again below.
            Case 4 To 13
                Select Case typefind
                    Case 1
                        pbp.Text = goalkicker & " sets the ball down and preps for the kick..."
                    Case 2
                        pbp.Text = goalkicker & " sets the ball down and retreats for the goal kick..."
                    Case 3
                        pbp.Text = goalkicker & " readies and takes a few extra steps back for the goal kick..."
                    Case 4
                        pbp.Text = goalkicker & " readies the ball for play and winds up for the kick..."
                End Select
            Case 14 To 18
                Select Case typefind
                    Case 1
                        pbp.Text = goalkicker & " waits for teammates to clear, then preps for the goal kick..."
                    Case 2
                        pbp.Text = goalkicker & " sets the ball down, waits for the attack to develop downfield, then readies the kick..."
                    Case 3
                        pbp.Text = goalkicker & " waits for the players to settle, then steps back for the goal kick..."
                    Case 4
                        pbp.Text = goalkicker & " is in no hurry... taking time to survey the field before the kick..."
                End Select
                ' Only the slow band, 14 to 18, adds to refstoppage.
                refstoppage = refstoppage + 1

            Case 19
                Select Case typefind
                    Case 1
                        pbp.Text = goalkicker & " sets the ball down for the kick..."
                    Case 2
                        pbp.Text = goalkicker & " readies the ball to take the goal kick..."
                    Case 3
                        pbp.Text = goalkicker & " sets the ball for the kick and checks for options..."
                    Case 4
                        pbp.Text = goalkicker & " readies the goal kick..."
                End Select
        End Select
        pbp.Refresh()
        ' Stopping the clock and raising goalkickpost here leaves the actual kick to the code that
        ' checks that flag.
        clockrun = False 'stop clock
        goalkickpost = True
        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
        Matchsummary.Refresh()

    End Sub

    ''' <summary>
    ''' Chooses the corner taker, a defender, an attacker and the defending goalkeeper, then
    ''' announces the corner. The chosen roles are held in the cornerattacker, cornerdefender,
    ''' cornerkeeper and cornerkicker fields for later steps.
    ''' </summary>
    Sub cornerkickpre()

        Dim attacker1, defender1, goalkeeper As String
        ' flankertype picks the taker's preferred entry: 1 gives entry 6 and anything else gives
        ' 10.
        Dim flankertype As Integer = Dice.Next(1, 3) 'flanker left or right
        Dim corner2type As Integer = Dice.Next(1, 3) 'corner left to right or right to left
        Dim number6 As Integer
        ' defendcorner and attacker are the first entries tried for the defender and the attacker
        ' before their fallback chains.
        Dim defendcorner, attacker As Integer
        defendcorner = Dice.Next(1, 7)
        attacker = Dice.Next(5, 11)
        If flankertype = 1 Then
            number6 = 6 'left 
        Else
            number6 = 10 'right 
        End If
        ' When the visitors have the ball, the visitors supply the taker and the attacker, while
        ' the home side supplies the goalkeeper and the defender. The Else branch mirrors this
        ' with the grids swapped.
        If vpossession = True Then
            If corner2type = 1 Then
                Field.Image = My.Resources.zonehc1
            Else
                Field.Image = My.Resources.zonehc2
            End If
            Field.Refresh()
            goalkeeper = homestarters.Item(1, 0).Value
            ' defender1 is the corner taker despite its name, and it is later copied into
            ' cornerkicker.
            defender1 = Visitorstarters.Item(1, number6).Value
            ' A name starting with "-" counts as unavailable, and the next entry is tried in the
            ' order 6, 10, 9, 7, 8, 5, 4. If every entry starts with "-", the last one read (entry
            ' 4) is kept anyway. For example, flankertype 2 tries entry 10 first; if that entry
            ' begins with "-", entry 6 is tried next.
            If defender1.Substring(0, 1) = "-" Then 'find exceptions for the above if needed
                defender1 = Visitorstarters.Item(1, 6).Value
                If defender1.Substring(0, 1) = "-" Then
                    defender1 = Visitorstarters.Item(1, 10).Value
                    If defender1.Substring(0, 1) = "-" Then
                        defender1 = Visitorstarters.Item(1, 9).Value
                        If defender1.Substring(0, 1) = "-" Then
                            defender1 = Visitorstarters.Item(1, 7).Value
                            If defender1.Substring(0, 1) = "-" Then
                                defender1 = Visitorstarters.Item(1, 8).Value
                                If defender1.Substring(0, 1) = "-" Then
                                    defender1 = Visitorstarters.Item(1, 5).Value
                                    If defender1.Substring(0, 1) = "-" Then
                                        defender1 = Visitorstarters.Item(1, 4).Value
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' defender is not declared in this method, so the pick is written to a member shared
            ' with other code. Its fallbacks run 1 through 6 in order after the rolled entry.
            defender = homestarters.Item(1, defendcorner).Value
            If defender.Substring(0, 1) = "-" Then
                defender = homestarters.Item(1, 1).Value
                If defender.Substring(0, 1) = "-" Then
                    defender = homestarters.Item(1, 2).Value
                    If defender.Substring(0, 1) = "-" Then
                        defender = homestarters.Item(1, 3).Value
                        If defender.Substring(0, 1) = "-" Then
                            defender = homestarters.Item(1, 4).Value
                            If defender.Substring(0, 1) = "-" Then
                                defender = homestarters.Item(1, 5).Value
                                If defender.Substring(0, 1) = "-" Then
                                    defender = homestarters.Item(1, 6).Value
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            attacker1 = Visitorstarters.Item(1, attacker).Value
            ' Besides skipping "-" entries, the attacker must not be the taker. Fallbacks run from
            ' 10 down to 4, and entry 4 is kept even if it still fails the test.
            If attacker1.Substring(0, 1) = "-" Or attacker1 = defender1 Then
                attacker1 = Visitorstarters.Item(1, 10).Value
                If attacker1.Substring(0, 1) = "-" Or attacker1 = defender1 Then
                    attacker1 = Visitorstarters.Item(1, 9).Value
                    If attacker1.Substring(0, 1) = "-" Or attacker1 = defender1 Then
                        attacker1 = Visitorstarters.Item(1, 8).Value
                        If attacker1.Substring(0, 1) = "-" Or attacker1 = defender1 Then
                            attacker1 = Visitorstarters.Item(1, 7).Value
                            If attacker1.Substring(0, 1) = "-" Or attacker1 = defender1 Then
                                attacker1 = Visitorstarters.Item(1, 6).Value
                                If attacker1.Substring(0, 1) = "-" Or attacker1 = defender1 Then
                                    attacker1 = Visitorstarters.Item(1, 5).Value
                                    If attacker1.Substring(0, 1) = "-" Or attacker1 = defender1 Then
                                        attacker1 = Visitorstarters.Item(1, 4).Value
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Else
            ' This is the mirror of the branch above for a home-team corner: the home grid
            ' supplies the taker and the attacker, and the visitor grid supplies the keeper and
            ' the defender.
            goalkeeper = Visitorstarters.Item(1, 0).Value
            If corner2type = 1 Then
                Field.Image = My.Resources.zonevc1
            Else
                Field.Image = My.Resources.zonevc2
            End If
            Field.Refresh()
            defender1 = homestarters.Item(1, number6).Value
            ' This uses the same taker fallback order as above (6, 10, 9, 7, 8, 5, 4), applied to
            ' the home starters.
            If defender1.Substring(0, 1) = "-" Then 'find exceptions for the above if needed
                defender1 = homestarters.Item(1, 6).Value
                If defender1.Substring(0, 1) = "-" Then
                    defender1 = homestarters.Item(1, 10).Value
                    If defender1.Substring(0, 1) = "-" Then
                        defender1 = homestarters.Item(1, 9).Value
                        If defender1.Substring(0, 1) = "-" Then
                            defender1 = homestarters.Item(1, 7).Value
                            If defender1.Substring(0, 1) = "-" Then
                                defender1 = homestarters.Item(1, 8).Value
                                If defender1.Substring(0, 1) = "-" Then
                                    defender1 = homestarters.Item(1, 5).Value
                                    If defender1.Substring(0, 1) = "-" Then
                                        defender1 = homestarters.Item(1, 4).Value
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' The visiting defender is chosen from the rolled entry, then entries 1 through 6.
            defender = Visitorstarters.Item(1, defendcorner).Value
            If defender.Substring(0, 1) = "-" Then
                defender = Visitorstarters.Item(1, 1).Value
                If defender.Substring(0, 1) = "-" Then
                    defender = Visitorstarters.Item(1, 2).Value
                    If defender.Substring(0, 1) = "-" Then
                        defender = Visitorstarters.Item(1, 3).Value
                        If defender.Substring(0, 1) = "-" Then
                            defender = Visitorstarters.Item(1, 4).Value
                            If defender.Substring(0, 1) = "-" Then
                                defender = Visitorstarters.Item(1, 5).Value
                                If defender.Substring(0, 1) = "-" Then
                                    defender = Visitorstarters.Item(1, 6).Value
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            attacker1 = homestarters.Item(1, attacker).Value
            ' The home attacker is chosen with the same rules: skip "-" names and the taker, and
            ' fall back from 10 down to 4.
            If attacker1.Substring(0, 1) = "-" Or attacker1 = defender1 Then
                attacker1 = homestarters.Item(1, 10).Value
                If attacker1.Substring(0, 1) = "-" Or attacker1 = defender1 Then
                    attacker1 = homestarters.Item(1, 9).Value
                    If attacker1.Substring(0, 1) = "-" Or attacker1 = defender1 Then
                        attacker1 = homestarters.Item(1, 8).Value
                        If attacker1.Substring(0, 1) = "-" Or attacker1 = defender1 Then
                            attacker1 = homestarters.Item(1, 7).Value
                            If attacker1.Substring(0, 1) = "-" Or attacker1 = defender1 Then
                                attacker1 = homestarters.Item(1, 6).Value
                                If attacker1.Substring(0, 1) = "-" Or attacker1 = defender1 Then
                                    attacker1 = homestarters.Item(1, 5).Value
                                    If attacker1.Substring(0, 1) = "-" Or attacker1 = defender1 Then
                                        attacker1 = homestarters.Item(1, 4).Value
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' These shared fields hand the four chosen names to the code that resolves the corner once
        ' cornerkickpostaction is seen.
        cornerattacker = attacker1
        cornerdefender = defender
        cornerkeeper = goalkeeper
        cornerkicker = defender1
        pbp.Text = defender1 & " sets the ball and readies for the corner..."
        clockrun = False  'stop clock
        cornerkickpostaction = True
        ' Unlike Goalkickpre, this method also enables NEXTBUTTON.
        NEXTBUTTON.Enabled = True
        ' Each restart's opening line goes into the match log, prefixed by the current time text
        ' and a tab.
        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
        Matchsummary.Refresh()

    End Sub

End Class
