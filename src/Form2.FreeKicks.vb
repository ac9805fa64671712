' Sets up free-kick restarts on the match form. idk ends in a pass code (PASS0 or PASS1), dk ends
' in a pass, a shot or a penalty code, and balltovis gives possession to the visitors. Both setup
' routines first pick a kicker (assistor1), a receiving attacker from the same side and a defender
' from the other side, drawing random slots from Visitorstarters or homestarters according to
' vpossession. They then roll a six-sided Dice value against the current zone and store a code in
' IDKresult or DFKresult. Each writes its play-by-play line to Matchsummary and sets
' comingofffreekick to True.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Public Sub idk()
        ' Perform initial position setup for the coming off free kick
        Dim assistor, dfkposition, receiver As Integer

        'Check if no assistor1 has been selected yet
        If assistor1.Substring(0, 1) = "-" Then
            If vpossession = True Then
                Do While assistor1.Substring(0, 1) = "-"
                    ' Dice.Next(1, 11) excludes its upper bound, so slots 1 to 10 are drawn.
                    assistor = Dice.Next(1, 11)
                    assistor1 = Visitorstarters(1, assistor).Value

                Loop

            Else
                Do While assistor1.Substring(0, 1) = "-"
                    assistor = Dice.Next(1, 11)
                    assistor1 = homestarters(1, assistor).Value
                Loop
            End If
        End If

        ' Seeding both with "-" forces the loops below to run at least once and discards the
        ' previous play's picks.
        attacker = "-"
        defender = "-"


        'Attacker pool ID. 
        If vpossession = True Then
            ' Redraws until the attacker is a filled slot whose value differs from assistor1, so
            ' the side needs at least two distinct filled entries for this to finish.
            Do Until attacker <> assistor1 And attacker.Substring(0, 1) <> "-"
                receiver = Dice.Next(1, 11)
                attacker = Visitorstarters(1, receiver).Value
            Loop

            'Defender pool ID. They cannot have no defender
            Do While defender.Substring(0, 1) = "-"
                dfkposition = Dice.Next(1, 11)
                defender = homestarters(1, dfkposition).Value
            Loop

        Else


            'Attacker pool ID. They cannot be the same position as the passing player or have no attack 
            Do Until attacker <> assistor1 And attacker.Substring(0, 1) <> "-"
                receiver = Dice.Next(1, 11)
                attacker = homestarters(1, receiver).Value
            Loop

            'Defender pool ID. They cannot have no defender
            Do While defender.Substring(0, 1) = "-"
                dfkposition = Dice.Next(1, 11)
                defender = Visitorstarters(1, dfkposition).Value

            Loop
        End If

        'PASS DECISION OVER A SHOT. 
        Select Case Dice.Next(1, 6)
            Case 1
                pbp.Text = assistor1 & " sets the ball and scans the field for the free kick..."
            Case 2
                pbp.Text = assistor1 & " sets the ball and preps to pass off the free kick..."
            Case 3
                pbp.Text = assistor1 & " is in position, and looking for a recipient of the free kick..."
            Case 4
                pbp.Text = assistor1 & " is ready, as the ref whistles for the free kick restart..."
            Case 5
                pbp.Text = assistor1 & " looks for recipients of the pending free kick..."

        End Select

        pbp.Refresh()
        ' A single roll from 1 to 6, compared against zone thresholds below.
        Dim IdkAttackerResult As Integer = Dice.Next(1, 7)

        'OUTRIGHT PASS, NO MATTER WHAT. THEY ARE CLOSE TO THE NET. 
        If vpossession = True And zone = 1 Or vpossession = False And zone = 8 Then
            IDKresult = "PASS1"

        ElseIf vpossession = True And zone = 2 Or vpossession = False And zone = 7 Then
            ' The chance of PASS0 grows by one sixth per zone step: zone 2 (home 7) gives PASS0 on
            ' a 1, zone 3 on 1-2, and so on up to zone 7, which always gives PASS0.
            If IdkAttackerResult = 1 Then
                IDKresult = "PASS0"
            Else
                IDKresult = "PASS1"
            End If

        ElseIf vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
            If IdkAttackerResult <= 2 Then
                IDKresult = "PASS0"
            Else
                IDKresult = "PASS1"
            End If

        ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
            If IdkAttackerResult <= 3 Then
                IDKresult = "PASS0"
            Else
                IDKresult = "PASS1"
            End If

        ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
            If IdkAttackerResult <= 4 Then
                IDKresult = "PASS0"
            Else
                IDKresult = "PASS1"
            End If

        ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
            ' "<> 6" equals "<= 5", continuing the one-sixth-per-zone pattern.
            If IdkAttackerResult <> 6 Then
                IDKresult = "PASS0"
            Else
                IDKresult = "PASS1"
            End If

        ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
            IDKresult = "PASS0"

        Else
            ' Reached for visitor zone 8, home zone 1 or any zone outside 1 to 8. Zone moves one
            ' step toward visitor zone 1 or home zone 8 before PASS1 is set.
            If vpossession = True Then
                zone -= 1
                IDKresult = "PASS1"
            Else
                zone += 1
                IDKresult = "PASS1"
            End If
        End If

        ' Leaves flags for the rest of the form: comingofffreekick is set, and FACrollaction and
        ' clockrun are cleared.
        comingofffreekick = True
        FACrollaction = False
        clockrun = False
        ' Each log line is the clock text, a tab and the play-by-play just shown.
        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
        Matchsummary.Refresh()

    End Sub

    ''' <summary>
    ''' Uses the same player selection as idk. Here the zone roll can give PASS1, PASS2, SHOT or PK,
    ''' and the text shown depends on that code rather than on a separate roll.
    ''' </summary>
    Public Sub dk()
        ' Perform initial position setup for the defensive free kick
        Dim assistor As Integer
        Dim dfkposition As Integer
        Dim attackerID As Integer
        Dim defenderID As Integer
        
        'Check if no assistor1 has been selected yet
        If assistor1.Substring(0, 1) = "-" Then
            If vpossession = True Then
                Do While assistor1.Substring(0, 1) = "-"
                    assistor = Dice.Next(1, 11)
                    assistor1 = Visitorstarters(1, assistor).Value

                Loop

            Else
                Do While assistor1.Substring(0, 1) = "-"
                    assistor = Dice.Next(1, 11)
                    assistor1 = homestarters(1, assistor).Value
                Loop
            End If
        End If

        attacker = "-"
        defender = "-"


        'Attacker pool ID. 
        If vpossession = True Then
            Do Until attacker <> assistor1 And attacker.Substring(0, 1) <> "-"
                attackerID = Dice.Next(1, 11)
                attacker = Visitorstarters(1, attackerID).Value
            Loop

            'Defender pool ID. They cannot have no defender
            Do While defender.Substring(0, 1) = "-"
                defenderID = Dice.Next(1, 11)
                defender = homestarters(1, defenderID).Value
            Loop

        Else


            'Attacker pool ID. They cannot be the same position as the passing player or have no attack 
            Do Until attacker <> assistor1 And attacker.Substring(0, 1) <> "-"
                attackerID = Dice.Next(1, 11)
                attacker = homestarters(1, attackerID).Value
            Loop

            'Defender pool ID. They cannot have no defender
            Do While defender.Substring(0, 1) = "-"
                dfkposition = Dice.Next(1, 11)
                defender = Visitorstarters(1, dfkposition).Value
            Loop
        End If

        Dim DFKattackerresult As Integer = Dice.Next(1, 7)

        If vpossession = True And zone = 1 Or vpossession = False And zone = 8 Then
            DFKresult = "PASS1"
        ElseIf vpossession = True And zone = 2 Or vpossession = False And zone = 7 Then
            ' From zone 2 to zone 5 (home 7 to 4), the chance of PASS2 grows from 1 in 6 to 4 in
            ' 6, one sixth per step.
            If DFKattackerresult = 1 Then
                DFKresult = "PASS2"
            Else
                DFKresult = "PASS1"
            End If
        ElseIf vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
            If DFKattackerresult <= 2 Then
                DFKresult = "PASS2"
            Else
                DFKresult = "PASS1"
            End If
        ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
            If DFKattackerresult <= 3 Then
                DFKresult = "PASS2"
            Else
                DFKresult = "PASS1"
            End If
        ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
            If DFKattackerresult <= 4 Then
                DFKresult = "PASS2"
            Else
                DFKresult = "PASS1"
            End If
        ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
            ' Example: a visitor in zone 6 (home zone 3) rolling 4 is neither below 3 nor above 4,
            ' so the result is PASS2. Rolls of 1-2 give SHOT and rolls of 5-6 give PASS1.
            If DFKattackerresult < 3 Then
                DFKresult = "SHOT"
            ElseIf DFKattackerresult > 4 Then
                DFKresult = "PASS1"
            Else
                DFKresult = "PASS2"
            End If
        ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
            If DFKattackerresult <= 5 Then
                DFKresult = "SHOT"
            Else
                DFKresult = "PASS1"
            End If
        Else
            ' Visitor zone 8, home zone 1 or any other zone value lands here: 1-5 gives SHOT and a
            ' 6 gives PK. Unlike idk, zone is left unchanged.
            If DFKattackerresult <= 5 Then
                DFKresult = "SHOT"
            Else
                DFKresult = "PK"
            End If
        End If

        ' PASS1 and PASS2 share one line of text; only the PK branch changes any players or flags.
        If DFKresult = "PASS1" Or DFKresult = "PASS2" Then
            pbp.Text = assistor1 & " sets up for the free kick..."
            pbp.Refresh()
        ElseIf DFKresult = "SHOT" Then
            pbp.Text = assistor1 & " stares at the wall, preparing to take this free kick..."
            pbp.Refresh()
        Else
            'PK READY
            pbp.Text = "That will be a penalty kick!"
            'Sets up for PK
            assistor1 = attacker
            clockrun = False
        End If

        ' This refresh also covers the penalty text, whose branch has no refresh of its own.
        pbp.Refresh()
        comingofffreekick = True
        ' Unlike idk, dk enables NEXTBUTTON and leaves FACrollaction unchanged.
        NEXTBUTTON.Enabled = True

        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
        Matchsummary.Refresh()
    End Sub

    Private Sub balltovis()
        ' The label shows vraw(0) in upper case and copies visitorname's colours, so possession
        ' appears in the visitors' colours.
        possession.Text = "POSSESSION: " & vraw(0).ToUpper
        possession.ForeColor = visitorname.ForeColor
        possession.BackColor = visitorname.BackColor
        ' vpossession decides which roster idk and dk draw the kicker and attacker from, and which
        ' side of the zone mirror applies.
        vpossession = True
        possession.Refresh()
    End Sub

End Class
