Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The CPU visitors decide whether assistor1 shoots from zone 6 or 7 (zone 8 always shoots, and
    ''' the caller sets V_SHOT for it). A shot sets V_SHOT, which the next NEXT press turns into
    ''' shootv_Click; no shot leaves play to go on. The shot tables in checkshot give worse odds
    ''' further out, so the shooter's rating (column 2 of his starters row) counts for less in zone
    ''' 6 than in zone 7. Example: a rating 3 shooter shoots 3 times in 10 from zone 6 and 6 times
    ''' in 10 from zone 7. The shoot button is never shown.
    ''' </summary>
    Friend Sub vcpushootcalc()
        ' A shooter found in no outfield row keeps rating 0.
        Dim shrating As Integer = 0
        For r As Integer = 1 To 10
            If assistor1 = Visitorstarters(1, r).Value Then
                shrating = Visitorstarters(2, r).Value
                Exit For
            End If
        Next
        If zone = 7 Then
            shrating += 3
        End If
        If Dice.Next(1, 11) <= shrating Then
            V_SHOT = True
        End If
    End Sub

    ''' <summary>
    ''' The home mirror of vcpushootcalc: zone 3 is the far zone and zone 2 the near one (zone 1
    ''' always shoots). A shot sets H_SHOT for shooth_Click on the next NEXT press.
    ''' </summary>
    Friend Sub hcpushootcalc()
        Dim shrating As Integer = 0
        For r As Integer = 1 To 10
            If assistor1 = homestarters(1, r).Value Then
                shrating = homestarters(2, r).Value
                Exit For
            End If
        Next
        If zone = 2 Then
            shrating += 3
        End If
        If Dice.Next(1, 11) <= shrating Then
            H_SHOT = True
        End If
    End Sub

    ''' <summary>
    ''' The CPU visitors choose one substitution the way a human does: a starter row and a bench
    ''' row are selected in the grids and VCPU_SUB is set, so the next NEXT press runs
    ''' vsubbutton_Click with that selection. An injured starter (name marked "-") is replaced
    ''' first by the best player of his position's list from vsubranking; otherwise the starter
    ''' with the largest rating gain from his list's best player is changed. DEF starters take
    ''' VDEF1, FWD starters VFWD1 and MID, M-D and M-F starters VMID1. Sent-off starters ("R" or
    ''' "YR" in column 3) and the keeper are never chosen, and bench row 5 is never used. With no
    ''' substitutions left, or no such pair, nothing is selected. Nothing is written to pbp.
    ''' </summary>
    Friend Sub vautosub()
        If vsubstitutes.Text = "Substitutions remaining: 0" Then
            Exit Sub
        End If
        vsubranking()
        Dim best As String
        Dim benchrow As Integer
        Dim gain As Integer
        Dim pickrow As Integer = -1
        Dim pickbench As Integer = -1
        Dim pickgain As Integer = 0
        Dim pickinjured As Boolean = False
        For r As Integer = 1 To 10
            If Visitorstarters(0, r).Value = "DEF" Then
                best = VDEF1
            ElseIf Visitorstarters(0, r).Value = "FWD" Then
                best = VFWD1
            Else
                best = VMID1
            End If
            ' The lists hold names, so the bench row is found by name. "-" is an empty list.
            benchrow = -1
            For b As Integer = 0 To 4
                If best <> "-" And Visitorbench(1, b).Value = best Then
                    benchrow = b
                    Exit For
                End If
            Next
            If benchrow >= 0 And Not pickinjured Then
                If Strings.Left(Visitorstarters(1, r).Value, 1) = "-" Then
                    pickrow = r
                    pickbench = benchrow
                    pickinjured = True
                ElseIf Visitorstarters(3, r).Value <> "R" And Visitorstarters(3, r).Value <> "YR" Then
                    ' Strictly greater, so on equal gains the first row found stays chosen.
                    gain = CInt(Visitorbench(2, benchrow).Value) - CInt(Visitorstarters(2, r).Value)
                    If gain > pickgain Then
                        pickrow = r
                        pickbench = benchrow
                        pickgain = gain
                    End If
                End If
            End If
        Next
        If pickrow >= 0 Then
            Visitorstarters.CurrentCell = Visitorstarters(1, pickrow)
            Visitorbench.CurrentCell = Visitorbench(1, pickbench)
            Visitorstarters.Rows(pickrow).Selected = True
            Visitorbench.Rows(pickbench).Selected = True
            Visitorstarters.Refresh()
            Visitorbench.Refresh()
            VCPU_SUB = True
        End If
    End Sub

    ''' <summary>
    ''' The home mirror of vautosub, with homestarters, homebench, the HDEF1/HMID1/HFWD1 lists from
    ''' hsubranking, hsubstitutes and HCPU_SUB for hsubbutton_Click.
    ''' </summary>
    Friend Sub hautosub()
        If hsubstitutes.Text = "Substitutions remaining: 0" Then
            Exit Sub
        End If
        hsubranking()
        Dim best As String
        Dim benchrow As Integer
        Dim gain As Integer
        Dim pickrow As Integer = -1
        Dim pickbench As Integer = -1
        Dim pickgain As Integer = 0
        Dim pickinjured As Boolean = False
        For r As Integer = 1 To 10
            If homestarters(0, r).Value = "DEF" Then
                best = HDEF1
            ElseIf homestarters(0, r).Value = "FWD" Then
                best = HFWD1
            Else
                best = HMID1
            End If
            benchrow = -1
            For b As Integer = 0 To 4
                If best <> "-" And homebench(1, b).Value = best Then
                    benchrow = b
                    Exit For
                End If
            Next
            If benchrow >= 0 And Not pickinjured Then
                If Strings.Left(homestarters(1, r).Value, 1) = "-" Then
                    pickrow = r
                    pickbench = benchrow
                    pickinjured = True
                ElseIf homestarters(3, r).Value <> "R" And homestarters(3, r).Value <> "YR" Then
                    gain = CInt(homebench(2, benchrow).Value) - CInt(homestarters(2, r).Value)
                    If gain > pickgain Then
                        pickrow = r
                        pickbench = benchrow
                        pickgain = gain
                    End If
                End If
            End If
        Next
        If pickrow >= 0 Then
            homestarters.CurrentCell = homestarters(1, pickrow)
            homebench.CurrentCell = homebench(1, pickbench)
            homestarters.Rows(pickrow).Selected = True
            homebench.Rows(pickbench).Selected = True
            homestarters.Refresh()
            homebench.Refresh()
            HCPU_SUB = True
        End If
    End Sub
End Class
