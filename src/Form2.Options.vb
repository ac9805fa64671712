' Runs the match options and auto roll. A cycling speed button sets Timer1's interval, and each
' tick calls NEXTBUTTON_Click only while auto roll is on and no shot, substitution or play-by-play
' prompt is waiting; otherwise the tick stops the timer. The per-side HUMAN/CPU toggles either
' hand a pending shot to the CPU or offer one to a human, and they re-enable NEXT and auto roll as
' they go. The tick and the toggles share state: speed, zone, the possession and penalty flags,
' and the visibility of the shoot and sub buttons.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Private Sub Button4_Click_1(sender As Object, e As EventArgs) Handles Button4.Click
        ' Each click moves the label one step along the cycle 100% → 75% → 25% → MAX → 400% → 200%
        ' → 150% → 100%. speed is the tick interval in milliseconds, so a larger value rolls
        ' slower: 100% gives 4000 ms and MAX gives 100 ms.
        If Button4.Text = "SPEED [100%]" Then
            speed = 5000
            Button4.Text = "SPEED [75%]"
        ElseIf Button4.Text = "SPEED [75%]" Then
            speed = 6000
            Button4.Text = "SPEED [25%]"
        ElseIf Button4.Text = "SPEED [25%]" Then
            speed = 100
            Button4.Text = "SPEED [MAX]"
        ElseIf Button4.Text = "SPEED [MAX]" Then
            speed = 1000
            Button4.Text = "SPEED [400%]"
        ElseIf Button4.Text = "SPEED [400%]" Then
            speed = 2000
            Button4.Text = "SPEED [200%]"
        ElseIf Button4.Text = "SPEED [200%]" Then
            speed = 2500
            Button4.Text = "SPEED [150%]"
        Else
            speed = 4000
            Button4.Text = "SPEED [100%]"
        End If
        Timer1.Interval = speed
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Auto roll advances only when every pending prompt is cleared, the match is not at FT,
        ' and the play-by-play line neither starts with "[" nor ends with the 12 characters "t a
        ' shooter.". Any other tick stops the timer.
        If (AutorollBox.Checked And shootv.Visible = False And shooth.Visible = False And vsubbutton.Visible = False And hsubbutton.Visible = False) And time.Text <> "FT" And pbp.Text.Substring(0, 1) <> "[" And pbp.Text.Substring(pbp.Text.Length - 12) <> "t a shooter." Then
            NEXTBUTTON_Click(Nothing, Nothing)
        Else
            ' Once the timer stops, NEXT is re-enabled for a pending substitution or for a pending
            ' shot outside the goal zone (zone 1 for H, zone 8 for V), so the user can continue by
            ' hand.
            Timer1.Enabled = False
            If shooth.Visible = True And zone <> 1 Then
                NEXTBUTTON.Enabled = True
            ElseIf shootv.Visible = True And zone <> 8 Then
                NEXTBUTTON.Enabled = True
            ElseIf vsubbutton.Visible = True Or hsubbutton.Visible Then
                NEXTBUTTON.Enabled = True
            End If
        End If
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' The panel opens at a fixed spot, and focus moves to Button7, the button that closes it.
        OPTION_PANEL.Location = New Point(222, 454)
        OPTION_PANEL.Visible = True
        Button7.Focus()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        OPTION_PANEL.Visible = False
        NEXTBUTTON.Focus()
    End Sub
    Private Sub AutorollBox_CheckedChanged(sender As Object, e As EventArgs) Handles AutorollBox.CheckedChanged
        NEXTBUTTON.Focus()
        ' Turning auto roll off hands stepping back to NEXT, except at full time.
        If AutorollBox.Checked = False And time.Text <> "FT" Then
            NEXTBUTTON.Enabled = True
        End If
    End Sub
    Private Sub V_CONTROL_Click(sender As Object, e As EventArgs) Handles V_CONTROL.Click
        If V_CONTROL.Text = "HUMAN" Then
            V_CONTROL.Text = "CPU"
            If shootv.Visible = True Then
                shootv.Visible = False
                vsubbutton.Visible = False
                ' In zone 8 no shot is computed here; V_SHOT is set for later code to read. In
                ' other zones vcpushootcalc decides the shot at once.
                If zone = 8 Then
                    V_SHOT = True
                Else
                    vcpushootcalc()
                End If
                ' The pending button had stopped auto roll and, in zone 8, NEXT; both start again.
                NEXTBUTTON.Enabled = True
                If AutorollBox.Checked = True Then Timer1.Enabled = True
            Else
                ' With no shot pending, the only thing dropped is a waiting substitution prompt.
                vsubbutton.Visible = False
            End If
        Else
            V_CONTROL.Text = "HUMAN"
            NEXTBUTTON.Enabled = True
            ' A shot is offered, as clockmotion offers it, only with the ball in live play, to the
            ' side that has it in zones 6–8, and never during penalty phases, HT, FT or PK.
            If FACrollaction And vpossession And (zone = 6 Or zone = 7 Or zone = 8) And pkpre0 = False And pKpre1 = False And PKpost = False And time.Text <> "HT" And time.Text <> "FT" And time.Text <> "PK" Then
                shootv.Visible = True
                ' In zone 8 NEXT stays disabled, so the offered shot must be answered before play
                ' moves on.
                If zone = 8 Then
                    NEXTBUTTON.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub H_CONTROL_Click(sender As Object, e As EventArgs) Handles H_CONTROL.Click
        ' Mirrors V_CONTROL_Click for the H side, whose shot zones are 1–3 with zone 1 as the goal
        ' zone, and which requires vpossession to be False.
        If H_CONTROL.Text = "HUMAN" Then
            H_CONTROL.Text = "CPU"
            If shooth.Visible = True Then
                shooth.Visible = False
                hsubbutton.Visible = False
                If zone = 1 Then
                    H_SHOT = True
                Else
                    hcpushootcalc()
                End If
                NEXTBUTTON.Enabled = True
                If AutorollBox.Checked = True Then Timer1.Enabled = True
            Else
                hsubbutton.Visible = False
            End If
        Else
            H_CONTROL.Text = "HUMAN"
            NEXTBUTTON.Enabled = True
            If FACrollaction And Not vpossession And (zone = 1 Or zone = 2 Or zone = 3) And pkpre0 = False And pKpre1 = False And PKpost = False And time.Text <> "HT" And time.Text <> "FT" And time.Text <> "PK" Then
                shooth.Visible = True
                If zone = 1 Then
                    NEXTBUTTON.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' Sets up a fully simulated match: both sides CPU, MAX speed, auto roll on and every
        ' prompt hidden before NEXTBUTTON_Click takes the first step. Hiding the prompts first
        ' lets the tick condition hold afterwards.
        V_CONTROL.Text = "CPU"
        H_CONTROL.Text = "CPU"
        speed = 100
        Timer1.Interval = speed
        Button4.Text = "SPEED [MAX]"
        Button1.Text = "SOUND [OFF]"
        AutorollBox.Checked = True
        shooth.Visible = False
        shootv.Visible = False
        vsubbutton.Visible = False
        hsubbutton.Visible = False
        NEXTBUTTON_Click(Nothing, Nothing)
        OPTION_PANEL.Visible = False
        NEXTBUTTON.Focus()
    End Sub
End Class
