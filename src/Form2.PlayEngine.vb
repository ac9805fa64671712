Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' FACAction leaves attacker and defender as shirt numbers "2" to "11". These become names: the
    ''' attacker from the starters of the side with the ball, the defender from the other side's,
    ''' number n being row n - 1, column 1. A player no longer on the field (a name starting with
    ''' "-") becomes " ", the "nobody" the pass and tackle branches test for.
    ''' </summary>
    Friend Sub nameattackerdefender()
        Dim attackside As DataGridView
        Dim defendside As DataGridView
        If vpossession Then
            attackside = Visitorstarters
            defendside = homestarters
        Else
            attackside = homestarters
            defendside = Visitorstarters
        End If
        Dim n As Integer
        If IsNumeric(attacker) Then
            n = attacker
            attacker = attackside.Item(1, n - 1).Value
        End If
        If IsNumeric(defender) Then
            n = defender
            defender = defendside.Item(1, n - 1).Value
        End If
        ' FACAction's row that sets only FACtype leaves the names of the play before, which may be
        ' empty or belong to the other side by now; a name not among the outfield starters of its
        ' side is nobody as well.
        Dim attackeron As Boolean = False
        Dim defenderon As Boolean = False
        Dim r As Integer = 1
        Do Until r = 11
            If attackside.Item(1, r).Value = attacker Then attackeron = True
            If defendside.Item(1, r).Value = defender Then defenderon = True
            r = r + 1
        Loop
        If attackeron = False Then
            attacker = " "
        ElseIf attacker.Substring(0, 1) = "-" Then
            attacker = " "
        End If
        If defenderon = False Then
            defender = " "
        ElseIf defender.Substring(0, 1) = "-" Then
            defender = " "
        End If
    End Sub

    ''' <summary>
    ''' Shows the picture for zone. Zone 4.5 is the centre spot; a half zone shows the zone below
    ''' it. Past the goal lines (below 1 or above 8, where a goal kick follows) it shows that end's
    ''' goal area: the visitors' below 1, the home side's above 8.
    ''' </summary>
    Friend Sub changezonegraphic()
        If zone = 4.5 Then
            Field.Image = My.Resources.zonem
        ElseIf zone < 1 Then
            Field.Image = My.Resources.zonevgoalie
        ElseIf zone < 2 Then
            Field.Image = My.Resources.zone1
        ElseIf zone < 3 Then
            Field.Image = My.Resources.zone2
        ElseIf zone < 4 Then
            Field.Image = My.Resources.zone3
        ElseIf zone < 5 Then
            Field.Image = My.Resources.zone4
        ElseIf zone < 6 Then
            Field.Image = My.Resources.zone5
        ElseIf zone < 7 Then
            Field.Image = My.Resources.zone6
        ElseIf zone < 8 Then
            Field.Image = My.Resources.zone7
        ElseIf zone = 8 Then
            Field.Image = My.Resources.zone8
        Else
            Field.Image = My.Resources.zonehgoalie
        End If
        Field.Refresh()
    End Sub

    ''' <summary>
    ''' Moves the clock one minute for a step that ran it. At the end of a period (45 and 90, or 30
    ''' and 60 with ComboBox1 index 1, then every 15 minutes of extra time) the minute stops,
    ''' Label2 shows the stoppage time from refstoppage, and the following steps count it out in
    ''' extratime; then END_PERIOD is set and the clock stopped. The END_PERIOD branch hides Label2
    ''' again, so Label2 showing means the stoppage is being played. Last, the side with the ball
    ''' in live play in its shooting zones is offered the shot.
    ''' </summary>
    Friend Sub clockmotion()
        If time.Text = "HT" Or time.Text = "FT" Or time.Text = "PK" Then
            Exit Sub
        End If
        If Label2.Visible = False Then
            timer += 1
            time.Text = timer & "'"
            time.Refresh()
            If (Intro.ComboBox1.SelectedIndex = 1 And (timer = 30 Or timer = 60 Or (timer > 60 And (timer - 60) Mod 15 = 0))) Or (Intro.ComboBox1.SelectedIndex <> 1 And (timer = 45 Or timer = 90 Or (timer > 90 And (timer - 90) Mod 15 = 0))) Then
                extratime = 0
                Label2.Text = "STOPPAGE TIME: " & refstoppage & "'"
                Label2.Visible = True
                Label2.Refresh()
            End If
        Else
            extratime += 1
            If extratime >= refstoppage Then
                extratime = 0
                END_PERIOD = True
                clockrun = False
            End If
        End If

        ' The shot is offered as V_CONTROL_Click and H_CONTROL_Click offer it, and only while the
        ' ball is in play (the next step a FAC roll), not when it is out for a throw-in or a kick.
        shootv.Visible = False
        shooth.Visible = False
        If FACrollaction And pkpre0 = False And pKpre1 = False And PKpost = False Then
            If vpossession And (zone = 6 Or zone = 7 Or zone = 8) Then
                If V_CONTROL.Text = "HUMAN" Then
                    shootv.Visible = True
                    If zone = 8 Then
                        NEXTBUTTON.Enabled = False
                    End If
                ElseIf zone = 8 Then
                    V_SHOT = True
                Else
                    vcpushootcalc()
                End If
            ElseIf vpossession = False And (zone = 1 Or zone = 2 Or zone = 3) Then
                If H_CONTROL.Text = "HUMAN" Then
                    shooth.Visible = True
                    If zone = 1 Then
                        NEXTBUTTON.Enabled = False
                    End If
                ElseIf zone = 1 Then
                    H_SHOT = True
                Else
                    hcpushootcalc()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Plays out the goal kick Goalkickpre set up, by goalkicktype (1 to 19) for the side in
    ''' possession: 1 a short pass, 2 to 3 a weak kick picked off and shot at once, 4 to 11 a deep
    ''' kick, 12 to 13 a deep kick won by the other side, 14 to 16 a long ball after the wait, 17
    ''' to 18 a long ball won by the other side's defence, 19 a short ball to a defender. Each
    ''' outcome sets zone and its picture, assistor1 on the player with the ball, and either
    ''' FACrollaction with the clock running or shotaction with the clock stopped.
    ''' </summary>
    Friend Sub goalkickpostaction()
        goalkickpost = False
        Dim keeper As String
        Dim receiver As String = "-"
        Dim chaser As String = "-"
        Dim back As String = "-"
        ' Rows 2 to 10 for the receiver and the other side's chaser, rows 1 to 4 for the defender
        ' of the short ball; each loop draws until it finds a player still on the field.
        If vpossession Then
            keeper = Visitorstarters.Item(1, 0).Value
            Do Until receiver.Substring(0, 1) <> "-"
                receiver = Visitorstarters.Item(1, Dice.Next(2, 11)).Value
            Loop
            Do Until back.Substring(0, 1) <> "-"
                back = Visitorstarters.Item(1, Dice.Next(1, 5)).Value
            Loop
            Do Until chaser.Substring(0, 1) <> "-"
                chaser = homestarters.Item(1, Dice.Next(2, 11)).Value
            Loop
        Else
            keeper = homestarters.Item(1, 0).Value
            Do Until receiver.Substring(0, 1) <> "-"
                receiver = homestarters.Item(1, Dice.Next(2, 11)).Value
            Loop
            Do Until back.Substring(0, 1) <> "-"
                back = homestarters.Item(1, Dice.Next(1, 5)).Value
            Loop
            Do Until chaser.Substring(0, 1) <> "-"
                chaser = Visitorstarters.Item(1, Dice.Next(2, 11)).Value
            Loop
        End If
        Dim message As Integer = Dice.Next(1, 5)
        Select Case goalkicktype
            Case 1
                Select Case message
                    Case 1 : pbp.Text = keeper & " plays the goal kick short to " & receiver & "..."
                    Case 2 : pbp.Text = keeper & " chips the goal kick out to " & receiver & "..."
                    Case 3 : pbp.Text = keeper & " finds " & receiver & " with a quick goal kick..."
                    Case 4 : pbp.Text = keeper & " taps the goal kick out to " & receiver & ", who brings it up..."
                End Select
                If vpossession Then
                    zone = 3
                Else : zone = 6
                End If
                clockrun = True
                FACrollaction = True
                assistor1 = receiver
            Case 2 To 3
                Select Case message
                    Case 1 : pbp.Text = keeper & " scuffs the goal kick... picked off by " & chaser & ", who turns and SHOOTS!"
                    Case 2 : pbp.Text = keeper & " plays it short, but " & chaser & " steps in front of " & receiver & " and FIRES!"
                    Case 3 : pbp.Text = keeper & " miskicks it! " & chaser & " pounces and SHOOTS!"
                    Case 4 : pbp.Text = keeper & " kicks a weak ball... " & chaser & " takes it away and lets fly!"
                End Select
                ' The other side has the ball at once and shoots from the edge of the kicking
                ' side's end.
                If vpossession Then
                    balltohom()
                    zone = 3
                Else
                    balltovis()
                    zone = 6
                End If
                clockrun = False
                shotaction = True
                assistor1 = chaser
            Case 4 To 11
                Select Case message
                    Case 1 : pbp.Text = keeper & " crushes the goal kick downfield... chested down by " & receiver & "..."
                    Case 2 : pbp.Text = keeper & " boots a deep goal kick... " & receiver & " gaining possession..."
                    Case 3 : pbp.Text = keeper & " sends the goal kick sailing upfield... " & receiver & " comes away with control..."
                    Case 4 : pbp.Text = keeper & " fires the goal kick long... " & chaser & " and " & receiver & " battle for it... Taken by " & receiver & "..."
                End Select
                ' 4 to 7 land short of the centre line, 8 to 11 past it.
                If goalkicktype < 8 Then
                    If vpossession Then
                        zone = 4
                    Else : zone = 5
                    End If
                Else
                    If vpossession Then
                        zone = 5
                    Else : zone = 4
                    End If
                End If
                clockrun = True
                FACrollaction = True
                assistor1 = receiver
            Case 12 To 13
                Select Case message
                    Case 1 : pbp.Text = keeper & " crushes the goal kick downfield, but it's headed away by " & chaser & "..."
                    Case 2 : pbp.Text = keeper & " boots a deep goal kick... " & chaser & " wins it in the air..."
                    Case 3 : pbp.Text = keeper & " sends the goal kick sailing up near midfield... " & chaser & " comes away with it..."
                    Case 4 : pbp.Text = keeper & " fires the goal kick long... " & chaser & " and " & receiver & " battle for it... Taken by " & chaser & "..."
                End Select
                If vpossession Then
                    balltohom()
                    zone = 4
                Else
                    balltovis()
                    zone = 5
                End If
                clockrun = True
                FACrollaction = True
                assistor1 = chaser
            Case 14 To 16
                Select Case message
                    Case 1 : pbp.Text = keeper & " finally sends it long... " & receiver & " brings it down past midfield..."
                    Case 2 : pbp.Text = keeper & " lofts a long ball over midfield, and " & receiver & " runs onto it..."
                    Case 3 : pbp.Text = keeper & " launches the goal kick... " & receiver & " collects it across the center line..."
                    Case 4 : pbp.Text = keeper & " picks out " & receiver & " with a long goal kick over midfield..."
                End Select
                If vpossession Then
                    zone = 5
                Else : zone = 4
                End If
                clockrun = True
                FACrollaction = True
                assistor1 = receiver
            Case 17 To 18
                Select Case message
                    Case 1 : pbp.Text = keeper & " sends it long for " & receiver & ", but " & chaser & " reads it and wins the ball..."
                    Case 2 : pbp.Text = keeper & " launches the goal kick... too long! " & chaser & " collects it for the defense..."
                    Case 3 : pbp.Text = keeper & " lofts a long ball toward " & receiver & ", who loses it to " & chaser & "..."
                    Case 4 : pbp.Text = keeper & " boots it long... " & chaser & " gets there first and takes it away..."
                End Select
                ' Won by the other side in its own end.
                If vpossession Then
                    balltohom()
                    zone = 6
                Else
                    balltovis()
                    zone = 3
                End If
                clockrun = True
                FACrollaction = True
                assistor1 = chaser
            Case 19
                Select Case message
                    Case 1 : pbp.Text = keeper & " rolls the goal kick to " & back & " at the edge of the box..."
                    Case 2 : pbp.Text = keeper & " plays it short to " & back & ", just right of the box..."
                    Case 3 : pbp.Text = keeper & " passes the goal kick to " & back & ", just left of the box..."
                    Case 4 : pbp.Text = keeper & " keeps it short, to " & back & "..."
                End Select
                If vpossession Then
                    zone = 2
                Else : zone = 7
                End If
                clockrun = True
                FACrollaction = True
                assistor1 = back
        End Select
        changezonegraphic()
        pbp.Refresh()
        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
        Matchsummary.Refresh()
    End Sub

    ''' <summary>
    ''' Adds the goal to goalscorer's row of the scoring side's starters (vpossession True means
    ''' the visitors scored), column 4, which the box score prints. A blank cell counts as 0; with
    ''' no matching name nothing changes.
    ''' </summary>
    Friend Sub goalscoreid()
        Dim r As Integer = 0
        Dim goals As Integer
        Do Until r = 11
            If vpossession Then
                If Visitorstarters.Item(1, r).Value = goalscorer Then
                    If Visitorstarters.Item(4, r).Value = "" Then
                        goals = 0
                    Else
                        goals = Visitorstarters.Item(4, r).Value
                    End If
                    Visitorstarters.Item(4, r).Value = (goals + 1).ToString
                    Exit Do
                End If
            Else
                If homestarters.Item(1, r).Value = goalscorer Then
                    If homestarters.Item(4, r).Value = "" Then
                        goals = 0
                    Else
                        goals = homestarters.Item(4, r).Value
                    End If
                    homestarters.Item(4, r).Value = (goals + 1).ToString
                    Exit Do
                End If
            End If
            r = r + 1
        Loop
    End Sub
End Class
