' Drives the shot and substitution steps of a match simulation on a form. The two shot handlers
' pick a number from 1 to 10 and choose a commentary line by zone. They write it to pbp and the
' Matchsummary log, then hand control to either Timer1 (auto roll) or NEXTBUTTON. enablesubs
' decides which side may substitute: a human-controlled team gets a sub button with default rows
' preselected, while a CPU team gets its auto-sub flag set. The two sub-button handlers swap the
' five columns of the chosen starter and bench rows, count down the remaining substitutions held
' as label text, and log the change. The counters, grid contents and pbp text are the shared state
' that ties these steps together.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The home team takes a shot
    ''' </summary>
    ''' <remarks>Output is a pbp describing the moment.
    ''' Users can also have the option to use auto roll
    ''' to continue the match.
    ''' </remarks>
    Private Sub shooth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shooth.Click
        ' Hiding the shot button and disabling NEXTBUTTON stops a second shot or an early advance
        ' while the commentary is being built.
        shooth.Visible = False
        NEXTBUTTON.Enabled = False

        ' The Select blocks below cover only values 1 to 10; any other value would leave pbp.Text
        ' holding the previous message.
        Dim shooter As Integer = Dice.Next(1, 11)

        ' Zone 6 picks the long-range wording, zone 7 a plainer set, and every other zone the
        ' emphatic set; in all three assistor1 supplies the shooter's name.
        If zone = 6 Then
            Select Case shooter
                Case 1
                    pbp.Text = assistor1 + " winds up and FIRES a long shot!"
                Case 2
                    pbp.Text = assistor1 + " takes the long shot!"
                Case 3
                    pbp.Text = assistor1 + " FIRES from distance!"
                Case 4
                    pbp.Text = assistor1 + " takes the shot from long range!"
                Case 5
                    pbp.Text = assistor1 + " BLISTERS a shot from distance!"
                Case 6
                    pbp.Text = assistor1 + " shoots from long range!"
                Case 7
                    pbp.Text = assistor1 + " will take the long shot!"
                Case 8
                    pbp.Text = assistor1 + " takes the long shot!"
                Case 9
                    pbp.Text = assistor1 + " shoots from long range!"
                Case 10
                    pbp.Text = assistor1 + " shoots from far out!"
            End Select
        ElseIf zone = 7 Then
            Select Case shooter
                Case 1
                    pbp.Text = assistor1 + " winds up and FIRES!"
                Case 2
                    pbp.Text = assistor1 + " takes the shot!"
                Case 3
                    pbp.Text = assistor1 + " FIRES a shot!"
                Case 4
                    pbp.Text = assistor1 + " shoots!"
                Case 5
                    pbp.Text = assistor1 + " BLISTERS a shot!"
                Case 6
                    pbp.Text = assistor1 + " turns and shoots!"
                Case 7
                    pbp.Text = assistor1 + " takes the shot!"
                Case 8
                    pbp.Text = assistor1 + " looks and shoots!"
                Case 9
                    pbp.Text = assistor1 + " turns and fires!"
                Case 10
                    pbp.Text = assistor1 + " shoots!"
            End Select
        Else
            Select Case shooter
                Case 1
                    pbp.Text = assistor1 + " winds up and FIRES!"
                Case 2
                    pbp.Text = assistor1 + " SHOOTS!"
                Case 3
                    pbp.Text = assistor1 + " FIRES the shot!"
                Case 4
                    pbp.Text = assistor1 + " FIRES!"
                Case 5
                    pbp.Text = assistor1 + " turns and FIRES!"
                Case 6
                    pbp.Text = assistor1 + " turns and SHOOTS!"
                Case 7
                    pbp.Text = assistor1 + " SHOOTS in stride!"
                Case 8
                    pbp.Text = assistor1 + " looks and SHOOTS!"
                Case 9
                    pbp.Text = assistor1 + " rips a SHOT!"
                Case 10
                    pbp.Text = assistor1 + " shoots!"
            End Select
        End If
        ' Refresh repaints the label at once, so the line is visible before the flags and log are
        ' updated while the handler still holds the UI thread.
        pbp.Refresh()
        ' These two flags record that the pending action is a shot rather than a roll, for the
        ' code run by the next step to read.
        FACrollaction = False
        shotaction = True
        ' Each log entry starts on a new line with the clock text, a tab and a space, then the
        ' commentary; a clock reading "12:00" gives "12:00", tab, " X shoots!".
        Matchsummary.AppendText(Environment.NewLine & time.Text + Chr(9) + " " & pbp.Text)
        Matchsummary.Refresh()
        ' NEXTBUTTON is enabled and focused here, and the auto-roll check just below then settles
        ' its final state.
        NEXTBUTTON.Enabled = True
        NEXTBUTTON.Focus()
        ' With auto roll on, Timer1 advances the match and NEXTBUTTON stays disabled, so manual
        ' clicks and timer ticks cannot both drive the next step; with it off, the timer is
        ' stopped and the user advances by hand.
        If AutorollBox.Checked = True Then
            Timer1.Enabled = True
            NEXTBUTTON.Enabled = False
        Else
            Timer1.Enabled = False
            NEXTBUTTON.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' The visitor takes a shot
    ''' </summary>
    ''' <remarks>This functions similarly to the own function above.
    '''</remarks>
    Private Sub shootv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shootv.Click
        ' Mirrors shooth_Click for the visitor, with the same zone rules and the same assistor1
        ' name in every line.
        shootv.Visible = False
        NEXTBUTTON.Enabled = False

        Dim shooter As Integer = Dice.Next(1, 11)

        If zone = 6 Then
            Select Case shooter
                Case 1
                    pbp.Text = assistor1 + " winds up and FIRES a long shot!"
                Case 2
                    pbp.Text = assistor1 + " takes the long shot!"
                Case 3
                    pbp.Text = assistor1 + " FIRES from distance!"
                Case 4
                    pbp.Text = assistor1 + " takes the shot from long range!"
                Case 5
                    pbp.Text = assistor1 + " BLISTERS a shot from distance!"
                Case 6
                    pbp.Text = assistor1 + " shoots from long range!"
                Case 7
                    pbp.Text = assistor1 + " will take the long shot!"
                Case 8
                    pbp.Text = assistor1 + " takes the long shot!"
                Case 9
                    pbp.Text = assistor1 + " shoots from long range!"
                Case 10
                    pbp.Text = assistor1 + " shoots from far out!"
            End Select
        ElseIf zone = 7 Then
            Select Case shooter
                Case 1
                    pbp.Text = assistor1 + " winds up and FIRES!"
                Case 2
                    pbp.Text = assistor1 + " takes the shot!"
                Case 3
                    pbp.Text = assistor1 + " FIRES a shot!"
                Case 4
                    pbp.Text = assistor1 + " shoots!"
                Case 5
                    pbp.Text = assistor1 + " BLISTERS a shot!"
                Case 6
                    pbp.Text = assistor1 + " turns and shoots!"
                Case 7
                    pbp.Text = assistor1 + " takes the shot!"
                Case 8
                    pbp.Text = assistor1 + " looks and shoots!"
                Case 9
                    pbp.Text = assistor1 + " turns and fires!"
                Case 10
                    pbp.Text = assistor1 + " shoots!"
            End Select
        Else
            Select Case shooter
                Case 1
                    pbp.Text = assistor1 + " winds up and FIRES!"
                Case 2
                    pbp.Text = assistor1 + " SHOOTS!"
                Case 3
                    pbp.Text = assistor1 + " FIRES the shot!"
                Case 4
                    pbp.Text = assistor1 + " FIRES!"
                Case 5
                    pbp.Text = assistor1 + " turns and FIRES!"
                Case 6
                    pbp.Text = assistor1 + " turns and SHOOTS!"
                Case 7
                    pbp.Text = assistor1 + " SHOOTS in stride!"
                Case 8
                    pbp.Text = assistor1 + " looks and SHOOTS!"
                Case 9
                    pbp.Text = assistor1 + " rips a SHOT!"
                Case 10
                    pbp.Text = assistor1 + " shoots!"
            End Select
        End If
        ' Unlike the home handler, NEXTBUTTON is not enabled before the auto-roll check, so it
        ' stays disabled until that check decides.
        pbp.Refresh()
        FACrollaction = False
        shotaction = True
        Matchsummary.AppendText(Environment.NewLine & time.Text + Chr(9) + " " & pbp.Text)
        Matchsummary.Refresh()
        If AutorollBox.Checked = True Then
            Timer1.Enabled = True
            NEXTBUTTON.Enabled = False
        Else
            Timer1.Enabled = False
            NEXTBUTTON.Enabled = True
        End If


        ' Focus goes to NEXTBUTTON only after its enabled state is set; with auto roll on, the
        ' button is disabled at that point.
        NEXTBUTTON.Focus()
    End Sub

    ''' <summary>
    ''' This functions will enable the subbutton to take place
    ''' when a substitution is appropriate after a goal.
    ''' </summary>
    Public Sub enablesubs()

        ' vpossession picks which side is offered a substitution here; the other side is only
        ' offered one by the goal block further down.
        If vpossession = True Then
            vsubbutton.Visible = True
            ' The remaining count exists only as label text, so zero is detected by exact string
            ' match; "Unlimited Substitutions" or any other text never matches and keeps the
            ' button available.
            If vsubstitutes.Text = "Substitutions remaining: 0" Then
                vsubbutton.Visible = False
                Visitorbench.ClearSelection()
                Visitorstarters.ClearSelection()
            Else
                Visitorbench.ClearSelection()
                Visitorstarters.ClearSelection()
                ' A CPU-controlled side gets no button; only vautosubtime is raised.
                If V_CONTROL.Text = "CPU" Then
                    vsubbutton.Visible = False
                    vautosubtime = True
                    'make a sub
                Else
                    ' For a human side, starter row 10 and bench row 0 are preselected as the
                    ' default pair, so pressing the sub button at once swaps the last starter for
                    ' the first bench player. CurrentCell is set because vsubbutton_Click reads
                    ' CurrentRow, not the selected rows.
                    Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                    Visitorbench.CurrentCell = Visitorbench(1, 0)
                    Visitorstarters.Rows(10).Selected = True
                    Visitorbench.Rows(0).Selected = True
                End If
            End If

        Else
            ' The home branch repeats the visitor logic with the home grids, hsubstitutes,
            ' H_CONTROL and hautosubtime.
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

        'if goal has just been scored...then offer sub scenarios
        If pbp.Text.Substring(0, 4) = "GOAL" Then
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
                    hsubbutton.Visible = True
                    homestarters.CurrentCell = homestarters(1, 10)
                    homebench.CurrentCell = homebench(1, 0)
                    homestarters.Rows(10).Selected = True
                    homebench.Rows(0).Selected = True
                End If
            End If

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
                    vsubbutton.Visible = True
                    Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                    Visitorbench.CurrentCell = Visitorbench(1, 0)
                    Visitorstarters.Rows(10).Selected = True
                    Visitorbench.Rows(0).Selected = True
                End If
            End If

        End If
        ' All four grids are repainted so the cleared or preset selections show immediately.
        homebench.Refresh()
        homestarters.Refresh()
        Visitorbench.Refresh()
        Visitorstarters.Refresh()
    End Sub

    ''' <summary>
    ''' The home substitution activator button.
    ''' </summary>
    ''' <remarks>This is activated by the user to
    ''' make home substitutions. The bench player
    ''' is copied into the selected starter player's
    ''' space and then the starter is sent to the
    ''' bench.
    ''' </remarks>
    Private Sub hsubbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hsubbutton.Click
        Dim homeposition, homename, hPTS, hGP, hIM As String
        Dim homebenchname, homebenchposition, homebenchPTS, homebenchGP, homebenchIM As String

        ' The swap uses whichever rows hold the current cell in each grid, which enablesubs may
        ' have preset to starter row 10 and bench row 0.
        Dim selectedrow As Integer = homestarters.CurrentRow.Index
        Dim selectedbench As Integer = homebench.CurrentRow.Index
        Dim check As String = homebench(1, selectedbench).Value
        Dim validate As String = Strings.Left(check, 1)
        Dim rollcheck As String = homestarters(3, selectedrow).Value
        ' If the chosen bench name is empty, starts with a space, or starts with "-" (a player
        ' already taken off, see below), the click does nothing. No count is spent and the button
        ' stays visible.
        If validate = " " Or validate = "" Or validate = "-" Then

        ElseIf rollcheck = "R" Or rollcheck = "YR" Then
            ' Reaching here means column 3 of the chosen starter reads "R" or "YR"; such a starter
            ' cannot be replaced.
            Exit Sub
        ElseIf selectedrow = 0 And selectedbench <> 5 Then
            ' Starter row 0 may be swapped only with bench row 5, and bench row 5 only into
            ' starter row 0; any other pairing involving either row is refused.
            Exit Sub
        ElseIf selectedrow <> 0 And selectedbench = 5 Then
            Exit Sub
        Else
            ' The count drops one step per substitution by matching the label text from 6 down to
            ' 1. A label at 0, unlimited or any other text is left as it is, yet the swap still
            ' goes ahead.
            soundhorn()
            'decrement substitution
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

            hsubbutton.Visible = False
            ' All five columns of both rows are read into locals before anything is written, so
            ' the swap never overwrites a value it still needs.
            homeposition = homestarters(0, selectedrow).Value
            homename = homestarters(1, selectedrow).Value
            hGP = homestarters(2, selectedrow).Value
            hIM = homestarters(3, selectedrow).Value
            hPTS = homestarters(4, selectedrow).Value

            homebenchname = homebench(1, selectedbench).Value
            homebenchGP = homebench(2, selectedbench).Value
            homebenchposition = homebench(0, selectedbench).Value
            homebenchIM = homebench(3, selectedbench).Value
            homebenchPTS = homebench(4, selectedbench).Value

            homestarters(1, selectedrow).Value = homebenchname
            homestarters(2, selectedrow).Value = homebenchGP
            homestarters(0, selectedrow).Value = homebenchposition
            homestarters(3, selectedrow).Value = homebenchIM
            homestarters(4, selectedrow).Value = homebenchPTS
            'if the substituted player is already subbed in,
            'sub them back in and take the sub out...
            If homename.Substring(0, 1) = "-" Then
                homename = homename.Remove(0, 1)
                homebench(1, selectedbench).Value = homename
                homestarters(1, selectedrow).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold)
            Else
                homebench(1, selectedbench).Value = homename
            End If
            homebench(0, selectedbench).Value = homeposition
            homebench(2, selectedbench).Value = hGP
            homebench(3, selectedbench).Value = hIM
            homebench(4, selectedbench).Value = hPTS
            'mark starting subs with a "-" on the left side
            If hsubstitutes.Text = "Unlimited Substitutions" Then

            Else
                homebench(1, selectedbench).Value = "-" + homename
                homebench(1, selectedbench).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
            End If
            ' hraw(0) supplies the team label in the message. The log entry carries a "**SUB" tag
            ' so substitutions stand out from play lines.
            pbp.Text = "Substitution coming for " + hraw(0) + "... " + homebenchname + " is coming on for " + homename + "..."
            Matchsummary.AppendText(Environment.NewLine & time.Text + Chr(9) + " **SUB " & pbp.Text)
            Matchsummary.Refresh()
            pbp.Refresh()
            ' Clearing both selections leaves no preset pair behind, so the next substitution
            ' needs a fresh choice or another call to enablesubs.
            homebench.ClearSelection()
            homestarters.ClearSelection()
            homebench.Refresh()
            homestarters.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' The visitor substitution activator button.
    ''' </summary>
    ''' <remarks>This functions similar to the own functions
    ''' above.
    ''' </remarks>
    Private Sub vsubbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vsubbutton.Click
        ' Mirrors hsubbutton_Click for the visitor grids, vsubstitutes and vraw, with the same
        ' refusal rules and countdown.
        Dim Visitorposition, Visitorname, PTS, vGP, vIM As String
        Dim vbenchname, vbenchposition, vbenchPTS, vbenchGP, vbenchIM As String

        Dim selectedrow As Integer = Visitorstarters.CurrentRow.Index
        Dim selectedbench As Integer = Visitorbench.CurrentRow.Index
        Dim check As String = Visitorbench(1, selectedbench).Value
        Dim validate As String = Strings.Left(check, 1)
        Dim rollcheck As String = Visitorstarters(3, selectedrow).Value
        If validate = " " Or validate = "" Or validate = "-" Then

        ElseIf rollcheck = "R" Or rollcheck = "YR" Then
            Exit Sub
        ElseIf selectedrow = 0 And selectedbench <> 5 Then
            Exit Sub
        ElseIf selectedrow <> 0 And selectedbench = 5 Then
            Exit Sub
        Else
            soundhorn()
            'decrement substitution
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
            vsubbutton.Visible = False
            Visitorposition = Visitorstarters(0, selectedrow).Value
            Visitorname = Visitorstarters(1, selectedrow).Value
            vGP = Visitorstarters(2, selectedrow).Value
            vIM = Visitorstarters(3, selectedrow).Value
            PTS = Visitorstarters(4, selectedrow).Value

            vbenchname = Visitorbench(1, selectedbench).Value
            vbenchGP = Visitorbench(2, selectedbench).Value
            vbenchposition = Visitorbench(0, selectedbench).Value
            vbenchIM = Visitorbench(3, selectedbench).Value
            vbenchPTS = Visitorbench(4, selectedbench).Value

            ' Here the bench name is written before the starter row is overwritten, the reverse of
            ' the home handler. The result is the same because every value was already read into
            ' locals.
            If Visitorname.Substring(0, 1) = "-" Then
                Visitorname = Visitorname.Remove(0, 1)
                Visitorbench(1, selectedbench).Value = Visitorname
                Visitorstarters(1, selectedrow).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold)

            Else
                Visitorbench(1, selectedbench).Value = Visitorname
            End If
            Visitorstarters(1, selectedrow).Value = vbenchname
            Visitorstarters(2, selectedrow).Value = vbenchGP
            Visitorstarters(0, selectedrow).Value = vbenchposition
            Visitorstarters(3, selectedrow).Value = vbenchIM
            Visitorstarters(4, selectedrow).Value = vbenchPTS

            Visitorbench(0, selectedbench).Value = Visitorposition
            Visitorbench(2, selectedbench).Value = vGP
            Visitorbench(3, selectedbench).Value = vIM
            Visitorbench(4, selectedbench).Value = PTS


            ' The "-" mark and strikeout are skipped only when the label reads exactly "Unlimited
            ' Substitutions".
            If vsubstitutes.Text = "Unlimited Substitutions" Then

            Else
                Visitorbench(1, selectedbench).Value = "-" + Visitorname
                Visitorbench(1, selectedbench).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
            End If
            ' vraw(0) supplies the visitor team label, and the same "**SUB" tag marks the log
            ' entry.
            pbp.Text = "Substitution coming for " + vraw(0) + "... " + vbenchname + " is coming on for " + Visitorname + "..."

            pbp.Refresh()
            Matchsummary.AppendText(Environment.NewLine & time.Text + Chr(9) + " **SUB " & pbp.Text)
            Matchsummary.Refresh()
            Visitorbench.ClearSelection()
            Visitorstarters.ClearSelection()
            Visitorbench.Refresh()
            Visitorstarters.Refresh()
        End If
    End Sub
End Class
