' Turns pairs of letters A through G into defense ratings from 0 to 7, then shifts both ratings by
' a numeric difference between the two sides. defensecalc reads hdefensecheck, Intro.ComboBox3,
' and values at fixed positions of hraw and vraw. It writes its results to the fields hdefense,
' vdefense and homeroad. When the combo's second entry is selected, a second pass using other
' letter positions replaces both ratings before the shift and the final clamp to 0 through 7.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

#Region "defense"
    Sub defensecalc()
        ' Each pair maps by how many letters the second lies past the first, counting A as 0
        ' through G as 6. A gap of -6 or -5 gives 0, -4 gives 1, -3 or -2 gives 2, 1 or 2 gives 4,
        ' 3 or 4 gives 5, 5 gives 6 and 6 gives 7. A gap of -1 or 0, or any string not listed,
        ' reaches the Else and gives 3. For example "BF" is a gap of 4 and gives 5.
        If hdefensecheck = "FA" Or hdefensecheck = "GA" Or hdefensecheck = "GB" Then
            hdefense = 0
        ElseIf hdefensecheck = "AB" Or hdefensecheck = "AC" Or hdefensecheck = "BC" Or hdefensecheck = "BD" Or hdefensecheck = "CD" Or hdefensecheck = "CE" Or hdefensecheck = "DE" Or hdefensecheck = "DF" Or hdefensecheck = "EF" Or hdefensecheck = "EG" Or hdefensecheck = "FG" Then
            hdefense = 4
        ElseIf hdefensecheck = "EA" Or hdefensecheck = "FB" Or hdefensecheck = "GC" Then
            hdefense = 1
        ElseIf hdefensecheck = "AG" Then
            hdefense = 7
        ElseIf hdefensecheck = "AF" Or hdefensecheck = "BG" Then
            hdefense = 6
        ElseIf hdefensecheck = "AD" Or hdefensecheck = "AE" Or hdefensecheck = "BE" Or hdefensecheck = "BF" Or hdefensecheck = "CF" Or hdefensecheck = "CG" Or hdefensecheck = "DG" Then
            hdefense = 5
        ElseIf hdefensecheck = "CA" Or hdefensecheck = "DA" Or hdefensecheck = "DB" Or hdefensecheck = "EB" Or hdefensecheck = "EC" Or hdefensecheck = "FC" Or hdefensecheck = "FD" Or hdefensecheck = "GD" Or hdefensecheck = "GE" Then
            hdefense = 2
        Else
            hdefense = 3
        End If

        ' Same gap table, with vraw(18) as the first letter and hraw(15) as the second. And binds
        ' tighter than Or, so each And pair is tested as one case. For example "G" against "C" is
        ' a gap of -4 and gives 1.
        If vraw(18) = "F" And hraw(15) = "A" Or vraw(18) = "G" And hraw(15) = "A" Or vraw(18) = "G" And hraw(15) = "B" Then
            vdefense = 0
        ElseIf vraw(18) = "A" And hraw(15) = "B" Or vraw(18) = "A" And hraw(15) = "C" Or vraw(18) = "B" And hraw(15) = "C" Or vraw(18) = "B" And hraw(15) = "D" Or vraw(18) = "C" And hraw(15) = "D" Or vraw(18) = "C" And hraw(15) = "E" Or vraw(18) = "D" And hraw(15) = "E" Or vraw(18) = "D" And hraw(15) = "F" Or vraw(18) = "E" And hraw(15) = "F" Or vraw(18) = "E" And hraw(15) = "G" Or vraw(18) = "F" And hraw(15) = "G" Then
            vdefense = 4
        ElseIf vraw(18) = "E" And hraw(15) = "A" Or vraw(18) = "F" And hraw(15) = "B" Or vraw(18) = "G" And hraw(15) = "C" Then
            vdefense = 1
        ElseIf vraw(18) = "A" And hraw(15) = "G" Then
            vdefense = 7
        ElseIf vraw(18) = "A" And hraw(15) = "F" Or vraw(18) = "B" And hraw(15) = "G" Then
            vdefense = 6
        ElseIf vraw(18) = "A" And hraw(15) = "D" Or vraw(18) = "A" And hraw(15) = "E" Or vraw(18) = "B" And hraw(15) = "E" Or vraw(18) = "B" And hraw(15) = "F" Or vraw(18) = "C" And hraw(15) = "F" Or vraw(18) = "C" And hraw(15) = "G" Or vraw(18) = "D" And hraw(15) = "G" Then
            vdefense = 5
        ElseIf vraw(18) = "C" And hraw(15) = "A" Or vraw(18) = "D" And hraw(15) = "A" Or vraw(18) = "D" And hraw(15) = "B" Or vraw(18) = "E" And hraw(15) = "B" Or vraw(18) = "E" And hraw(15) = "C" Or vraw(18) = "F" And hraw(15) = "C" Or vraw(18) = "F" And hraw(15) = "D" Or vraw(18) = "G" And hraw(15) = "D" Or vraw(18) = "G" And hraw(15) = "E" Then
            vdefense = 2
        Else
            vdefense = 3
        End If


        ' With the second combo entry selected, both ratings are recomputed from positions 18 and
        ' 16, discarding the values from above. Otherwise the first pass stands.
        If Intro.ComboBox3.SelectedIndex = 1 Then
            If hraw(18) = "F" And vraw(16) = "A" Or hraw(18) = "G" And vraw(16) = "A" Or hraw(18) = "G" And vraw(16) = "B" Then
                hdefense = 0
            ElseIf hraw(18) = "A" And vraw(16) = "B" Or hraw(18) = "A" And vraw(16) = "C" Or hraw(18) = "B" And vraw(16) = "C" Or hraw(18) = "B" And vraw(16) = "D" Or hraw(18) = "C" And vraw(16) = "D" Or hraw(18) = "C" And vraw(16) = "E" Or hraw(18) = "D" And vraw(16) = "E" Or hraw(18) = "D" And vraw(16) = "F" Or hraw(18) = "E" And vraw(16) = "F" Or hraw(18) = "E" And vraw(16) = "G" Or hraw(18) = "F" And vraw(16) = "G" Then
                hdefense = 4
            ElseIf hraw(18) = "E" And vraw(16) = "A" Or hraw(18) = "F" And vraw(16) = "B" Or hraw(18) = "G" And vraw(16) = "C" Then
                hdefense = 1
            ElseIf hraw(18) = "A" And vraw(16) = "G" Then
                hdefense = 7
            ElseIf hraw(18) = "A" And vraw(16) = "F" Or hraw(18) = "B" And vraw(16) = "G" Then
                hdefense = 6
            ElseIf hraw(18) = "A" And vraw(16) = "D" Or hraw(18) = "A" And vraw(16) = "E" Or hraw(18) = "B" And vraw(16) = "E" Or hraw(18) = "B" And vraw(16) = "F" Or hraw(18) = "C" And vraw(16) = "F" Or hraw(18) = "C" And vraw(16) = "G" Or hraw(18) = "D" And vraw(16) = "G" Then
                hdefense = 5
            ElseIf hraw(18) = "C" And vraw(16) = "A" Or hraw(18) = "D" And vraw(16) = "A" Or hraw(18) = "D" And vraw(16) = "B" Or hraw(18) = "E" And vraw(16) = "B" Or hraw(18) = "E" And vraw(16) = "C" Or hraw(18) = "F" And vraw(16) = "C" Or hraw(18) = "F" And vraw(16) = "D" Or hraw(18) = "G" And vraw(16) = "D" Or hraw(18) = "G" And vraw(16) = "E" Then
                hdefense = 2
            Else
                hdefense = 3
            End If

            ' vraw(18) is matched against hraw(16) here, mirroring the hraw(18) and vraw(16) pair
            ' above.
            If vraw(18) = "F" And hraw(16) = "A" Or vraw(18) = "G" And hraw(16) = "A" Or vraw(18) = "G" And hraw(16) = "B" Then
                vdefense = 0
            ElseIf vraw(18) = "A" And hraw(16) = "B" Or vraw(18) = "A" And hraw(16) = "C" Or vraw(18) = "B" And hraw(16) = "C" Or vraw(18) = "B" And hraw(16) = "D" Or vraw(18) = "C" And hraw(16) = "D" Or vraw(18) = "C" And hraw(16) = "E" Or vraw(18) = "D" And hraw(16) = "E" Or vraw(18) = "D" And hraw(16) = "F" Or vraw(18) = "E" And hraw(16) = "F" Or vraw(18) = "E" And hraw(16) = "G" Or vraw(18) = "F" And hraw(16) = "G" Then
                vdefense = 4
            ElseIf vraw(18) = "E" And hraw(16) = "A" Or vraw(18) = "F" And hraw(16) = "B" Or vraw(18) = "G" And hraw(16) = "C" Then
                vdefense = 1
            ElseIf vraw(18) = "A" And hraw(16) = "G" Then
                vdefense = 7
            ElseIf vraw(18) = "A" And hraw(16) = "F" Or vraw(18) = "B" And hraw(16) = "G" Then
                vdefense = 6
            ElseIf vraw(18) = "A" And hraw(16) = "D" Or vraw(18) = "A" And hraw(16) = "E" Or vraw(18) = "B" And hraw(16) = "E" Or vraw(18) = "B" And hraw(16) = "F" Or vraw(18) = "C" And hraw(16) = "F" Or vraw(18) = "C" And hraw(16) = "G" Or vraw(18) = "D" And hraw(16) = "G" Then
                vdefense = 5
            ElseIf vraw(18) = "C" And hraw(16) = "A" Or vraw(18) = "D" And hraw(16) = "A" Or vraw(18) = "D" And hraw(16) = "B" Or vraw(18) = "E" And hraw(16) = "B" Or vraw(18) = "E" And hraw(16) = "C" Or vraw(18) = "F" And hraw(16) = "C" Or vraw(18) = "F" And hraw(16) = "D" Or vraw(18) = "G" And hraw(16) = "D" Or vraw(18) = "G" And hraw(16) = "E" Then
                vdefense = 2
            Else
                vdefense = 3
            End If
        End If

        ' The values at position 14 are converted to Integer, and z ends up as hraw(14) minus
        ' vraw(14).
        Dim w As Integer = vraw(14)
        Dim x As Integer = hraw(14)
        Dim y As Integer = (w - x)
        Dim z As Integer = y * -1

        homeroad = z
        ' A nonzero difference is pushed one step further from zero, so 2 becomes 3 and -1 becomes
        ' -2, while equal values leave 0.
        If homeroad > 0 Then
            homeroad += 1
        ElseIf homeroad < 0 Then
            homeroad += -1
        Else
        End If
        ' The shift moves the ratings in opposite directions. With hraw(14) = 3 and vraw(14) = 1,
        ' homeroad is 3, so a vdefense of 4 becomes 7 and an hdefense of 4 becomes 1.
        vdefense += homeroad
        hdefense -= homeroad

        ' The shift can push a rating past either end, so both are clamped back into 0 to 7.
        ' homeroad itself keeps its unclamped value.
        If vdefense > 7 Then
            vdefense = 7
        ElseIf vdefense < 0 Then
            vdefense = 0
        End If

        ' hdefense gets the same bounds. For example, 2 minus a homeroad of 3 gives -1, which is
        ' stored as 0.
        If hdefense > 7 Then
            hdefense = 7
        ElseIf hdefense < 0 Then
            hdefense = 0
        End If


    End Sub
#End Region
End Class
