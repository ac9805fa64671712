' Sets up the next shot of a PK round. It shows the PK field image. If every name in a starters
' grid carries a "-" prefix, it clears those prefixes in that grid. It then picks which side
' shoots and marks a row in that side's grid. The shooting side depends on whether pkround is odd
' or even, and the order flips when vballinsecondhalf is True; balltovis or balltohom is called
' for the chosen side. When that side's control box reads "CPU", the row is chosen automatically;
' otherwise row 10 is preselected and the play-by-play label asks the user to pick. pkwalkup is
' set True at the end of every path.
Partial Public Class Form2
    ''' <summary>
    ''' Each grid is indexed as (column, row). Column 1 holds the name text and column 3 holds a
    ''' value compared against "R", "YR" and "-". Rows 0 to 10 must exist in both grids. Every name
    ''' cell is read with Substring(0, 1), so each must hold a string of at least one character; an
    ''' empty string or Nothing makes that call throw.
    ''' </summary>
    Public Sub PKPREACTION()
        ' The image is swapped before any grid work. The Refresh on the next line repaints it at
        ' once instead of waiting for the message loop, so the PK view is on screen while the rest
        ' of the method runs.
        Field.Image = My.Resources.zonehpk
        Field.Refresh()
        ' VB's And does not short-circuit, so all eleven Substring calls run even after one
        ' comparison fails; every visitor name cell must therefore be non-empty for this test to
        ' finish. The reset below runs only when every name begins with "-". If even one name
        ' lacks the prefix, the grid is left as it is.
        If Visitorstarters(1, 0).Value.substring(0, 1) = "-" And Visitorstarters(1, 1).Value.substring(0, 1) = "-" And Visitorstarters(1, 2).Value.substring(0, 1) = "-" And Visitorstarters(1, 3).Value.substring(0, 1) = "-" And Visitorstarters(1, 4).Value.substring(0, 1) = "-" And Visitorstarters(1, 5).Value.substring(0, 1) = "-" And Visitorstarters(1, 6).Value.substring(0, 1) = "-" And Visitorstarters(1, 7).Value.substring(0, 1) = "-" And Visitorstarters(1, 8).Value.substring(0, 1) = "-" And Visitorstarters(1, 9).Value.substring(0, 1) = "-" And Visitorstarters(1, 10).Value.substring(0, 1) = "-" Then
            Dim b As Integer = 0
            ' b takes the values 0 through 10 and the loop stops when it reaches 11.
            Do Until b = 11
                ' A row is reset only if its column 3 value is neither "R" nor "YR" and does not
                ' start with "-". Rows that fail this test keep their "-" prefix and their font,
                ' so the shooter search further down still passes over them.
                If Visitorstarters(3, b).Value <> "R" And Not Visitorstarters(3, b).Value.StartsWith("-") And Visitorstarters(3, b).Value <> "YR" Then
                    ' Remove(0, 1) drops exactly the first character, which the test above has
                    ' shown to be "-". For a cell holding "-" followed by a name, only the name
                    ' remains. A cell holding just "-" becomes empty, and the next Substring(0, 1)
                    ' on it throws.
                    Dim lname As String = Visitorstarters(1, b).Value.remove(0, 1) 'create a string variable of the last name in each loop
                    Visitorstarters(1, b).Value = lname 'place the string in a specific row
                    ' Each reset row gets a new bold 6.75-point font object. Rows skipped by the
                    ' test keep whatever font they already had.
                    Visitorstarters(1, b).Style.Font = (New System.Drawing.Font(New System.Drawing.FontFamily("Microsoft sans serif"), 6.75, System.Drawing.FontStyle.Bold))
                    ' Refreshing inside the loop repaints the grid after each changed row rather
                    ' than once after the loop ends.
                    Visitorstarters.Refresh()
                Else
                End If
                b = b + 1
            Loop
        End If
        ' This is the same all-eleven test for the home grid. It runs independently of the visitor
        ' block, so one call can reset both grids, either one, or neither.
        If homestarters(1, 0).Value.substring(0, 1) = "-" And homestarters(1, 1).Value.substring(0, 1) = "-" And homestarters(1, 2).Value.substring(0, 1) = "-" And homestarters(1, 3).Value.substring(0, 1) = "-" And homestarters(1, 4).Value.substring(0, 1) = "-" And homestarters(1, 5).Value.substring(0, 1) = "-" And homestarters(1, 6).Value.substring(0, 1) = "-" And homestarters(1, 7).Value.substring(0, 1) = "-" And homestarters(1, 8).Value.substring(0, 1) = "-" And homestarters(1, 9).Value.substring(0, 1) = "-" And homestarters(1, 10).Value.substring(0, 1) = "-" Then
            Dim b As Integer = 0
            Do Until b = 11
                ' Unlike the visitor test, this compares column 3 with "-" exactly instead of
                ' using StartsWith. A home value that begins with "-" but has more characters
                ' passes here, and that row is reset.
                If homestarters(3, b).Value <> "R" And homestarters(3, b).Value <> "-" And homestarters(3, b).Value <> "YR" Then
                    Dim lname As String = homestarters(1, b).Value.remove(0, 1) 'create a string variable of the last name in each loop
                    homestarters(1, b).Value = lname 'place the string in a specific row
                    homestarters(1, b).Style.Font = (New System.Drawing.Font(New System.Drawing.FontFamily("Microsoft sans serif"), 6.75, System.Drawing.FontStyle.Bold))
                    homestarters.Refresh()
                Else
                End If
                b = b + 1
            Loop
        End If
        ' vballinsecondhalf decides which side opens each round. With False, the visitors shoot in
        ' odd rounds and the home side in even ones; with True, the order is swapped. Example:
        ' pkround = 3 with vballinsecondhalf False gives 3 Mod 2 = 1, so the visitors shoot;
        ' pkround = 4 gives 0, so the home side shoots.
        If vballinsecondhalf = False Then
            ' The side taking the odd round opens the round. That is why only the even-round
            ' messages add "To the bottom of the round we go."
            If pkround Mod 2 <> 0 Then
                'It's an odd PK Round
                balltovis()
                ' Only the exact text "CPU" gives automatic selection. Any other text falls to the
                ' Else branch, where the user picks the shooter.
                If V_CONTROL.Text = "CPU" Then
                    ' The selection is cleared first so that rows highlighted earlier do not stay
                    ' selected alongside the row chosen below. The user-controlled branch skips
                    ' this step.
                    Visitorstarters.ClearSelection()
                    ' The message joins vraw(0), vpks, hraw(0) and hpks with spaces and a comma,
                    ' then names vraw(0) again as the side to shoot. It is refreshed right away so
                    ' it shows before the grid selection changes.
                    pbp.Text = vraw(0) & " " & vpks & ", " & hraw(0) & " " & hpks & "... " & vraw(0) & " to shoot..."
                    pbp.Refresh()
                    ' The search walks from row 10 down to row 1 and stops at the first name that
                    ' starts with neither "-" nor a space. That cell becomes current and its row
                    ' is selected. Example: if rows 10 and 9 begin with "-" and row 8 begins with
                    ' a letter, row 8 is chosen.
                    If Visitorstarters(1, 10).Value.substring(0, 1) <> "-" And Visitorstarters(1, 10).Value.substring(0, 1) <> " " Then
                        Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                        Visitorstarters.Rows(10).Selected = True
                    Else
                        If Visitorstarters(1, 9).Value.substring(0, 1) <> "-" And Visitorstarters(1, 9).Value.substring(0, 1) <> " " Then
                            Visitorstarters.CurrentCell = Visitorstarters(1, 9)
                            Visitorstarters.Rows(9).Selected = True
                        Else
                            If Visitorstarters(1, 8).Value.substring(0, 1) <> "-" And Visitorstarters(1, 8).Value.substring(0, 1) <> " " Then
                                Visitorstarters.CurrentCell = Visitorstarters(1, 8)
                                Visitorstarters.Rows(8).Selected = True
                            Else
                                If Visitorstarters(1, 7).Value.substring(0, 1) <> "-" And Visitorstarters(1, 7).Value.substring(0, 1) <> " " Then
                                    Visitorstarters.CurrentCell = Visitorstarters(1, 7)
                                    Visitorstarters.Rows(7).Selected = True
                                Else
                                    If Visitorstarters(1, 6).Value.substring(0, 1) <> "-" And Visitorstarters(1, 6).Value.substring(0, 1) <> " " Then
                                        Visitorstarters.CurrentCell = Visitorstarters(1, 6)
                                        Visitorstarters.Rows(6).Selected = True
                                    Else
                                        If Visitorstarters(1, 5).Value.substring(0, 1) <> "-" And Visitorstarters(1, 5).Value.substring(0, 1) <> " " Then
                                            Visitorstarters.CurrentCell = Visitorstarters(1, 5)
                                            Visitorstarters.Rows(5).Selected = True
                                        Else
                                            If Visitorstarters(1, 4).Value.substring(0, 1) <> "-" And Visitorstarters(1, 4).Value.substring(0, 1) <> " " Then
                                                Visitorstarters.CurrentCell = Visitorstarters(1, 4)
                                                Visitorstarters.Rows(4).Selected = True
                                            Else
                                                If Visitorstarters(1, 3).Value.substring(0, 1) <> "-" And Visitorstarters(1, 3).Value.substring(0, 1) <> " " Then
                                                    Visitorstarters.CurrentCell = Visitorstarters(1, 3)
                                                    Visitorstarters.Rows(3).Selected = True
                                                Else
                                                    If Visitorstarters(1, 2).Value.substring(0, 1) <> "-" And Visitorstarters(1, 2).Value.substring(0, 1) <> " " Then
                                                        Visitorstarters.CurrentCell = Visitorstarters(1, 2)
                                                        Visitorstarters.Rows(2).Selected = True
                                                    Else
                                                        If Visitorstarters(1, 1).Value.substring(0, 1) <> "-" And Visitorstarters(1, 1).Value.substring(0, 1) <> " " Then
                                                            Visitorstarters.CurrentCell = Visitorstarters(1, 1)
                                                            Visitorstarters.Rows(1).Selected = True
                                                        Else
                                                            ' Row 0 is the fallback and is chosen without
                                                            ' looking at its name, so it is selected even when
                                                            ' it also begins with "-" or a space.
                                                            Visitorstarters.CurrentCell = Visitorstarters(1, 0)
                                                            Visitorstarters.Rows(0).Selected = True
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    ' For a user-controlled visitor side, only the text is set, with no Refresh.
                    ' Row 10 is preselected whatever its name holds, and choosing the actual
                    ' shooter is left to the user.
                    pbp.Text = vraw(0) & " " & vpks & ", " & hraw(0) & " " & hpks & "... " & vraw(0) & " -- please select a shooter."
                    Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                    Visitorstarters.Rows(10).Selected = True
                End If
            Else
                'Even PK Round
                balltohom()
                ' This mirrors the visitor branch for the home side, driven by H_CONTROL and the
                ' homestarters grid.
                If H_CONTROL.Text = "CPU" Then
                    homestarters.ClearSelection()
                    ' Even rounds use the same score prefix but add "To the bottom of the round we
                    ' go." before naming hraw(0) as the side to shoot.
                    pbp.Text = vraw(0) & " " & vpks & ", " & hraw(0) & " " & hpks & "... To the bottom of the round we go. " & hraw(0) & " to shoot..."
                    pbp.Refresh()
                    ' This is the same downward search as for the visitors. The highest-numbered
                    ' home row whose name starts with neither "-" nor a space becomes the current
                    ' cell, so rows marked with "-" are passed over.
                    If homestarters(1, 10).Value.substring(0, 1) <> "-" And homestarters(1, 10).Value.substring(0, 1) <> " " Then
                        homestarters.CurrentCell = homestarters(1, 10)
                        homestarters.Rows(10).Selected = True
                    Else
                        If homestarters(1, 9).Value.substring(0, 1) <> "-" And homestarters(1, 9).Value.substring(0, 1) <> " " Then
                            homestarters.CurrentCell = homestarters(1, 9)
                            homestarters.Rows(9).Selected = True
                        Else
                            If homestarters(1, 8).Value.substring(0, 1) <> "-" And homestarters(1, 8).Value.substring(0, 1) <> " " Then
                                homestarters.CurrentCell = homestarters(1, 8)
                                homestarters.Rows(8).Selected = True
                            Else
                                If homestarters(1, 7).Value.substring(0, 1) <> "-" And homestarters(1, 7).Value.substring(0, 1) <> " " Then
                                    homestarters.CurrentCell = homestarters(1, 7)
                                    homestarters.Rows(7).Selected = True
                                Else
                                    If homestarters(1, 6).Value.substring(0, 1) <> "-" And homestarters(1, 6).Value.substring(0, 1) <> " " Then
                                        homestarters.CurrentCell = homestarters(1, 6)
                                        homestarters.Rows(6).Selected = True
                                    Else
                                        If homestarters(1, 5).Value.substring(0, 1) <> "-" And homestarters(1, 5).Value.substring(0, 1) <> " " Then
                                            homestarters.CurrentCell = homestarters(1, 5)
                                            homestarters.Rows(5).Selected = True
                                        Else
                                            If homestarters(1, 4).Value.substring(0, 1) <> "-" And homestarters(1, 4).Value.substring(0, 1) <> " " Then
                                                homestarters.CurrentCell = homestarters(1, 4)
                                                homestarters.Rows(4).Selected = True
                                            Else
                                                If homestarters(1, 3).Value.substring(0, 1) <> "-" And homestarters(1, 3).Value.substring(0, 1) <> " " Then
                                                    homestarters.CurrentCell = homestarters(1, 3)
                                                    homestarters.Rows(3).Selected = True
                                                Else
                                                    If homestarters(1, 2).Value.substring(0, 1) <> "-" And homestarters(1, 2).Value.substring(0, 1) <> " " Then
                                                        homestarters.CurrentCell = homestarters(1, 2)
                                                        homestarters.Rows(2).Selected = True
                                                    Else
                                                        If homestarters(1, 1).Value.substring(0, 1) <> "-" And homestarters(1, 1).Value.substring(0, 1) <> " " Then
                                                            homestarters.CurrentCell = homestarters(1, 1)
                                                            homestarters.Rows(1).Selected = True
                                                        Else
                                                            ' This is the home fallback; like the visitor one,
                                                            ' row 0 is taken without checking its name.
                                                            homestarters.CurrentCell = homestarters(1, 0)
                                                            homestarters.Rows(0).Selected = True
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    ' For a user-controlled home side in an even round, only the text is set, with
                    ' no Refresh, and row 10 is preselected as the default.
                    pbp.Text = vraw(0) & " " & vpks & ", " & hraw(0) & " " & hpks & "... To the bottom of the round we go. " & hraw(0) & " -- please select a shooter."
                    homestarters.CurrentCell = homestarters(1, 10)
                    homestarters.Rows(10).Selected = True
                End If
            End If
        Else
            ' In this half the parity is reversed: odd rounds go to the home side and even rounds
            ' to the visitors. Example: pkround = 3 with vballinsecondhalf True sends the ball to
            ' the home side through balltohom.
            If pkround Mod 2 <> 0 Then
                'It's an odd PK Round
                balltohom()
                If H_CONTROL.Text = "CPU" Then
                    homestarters.ClearSelection()
                    ' This odd-round message has no "bottom of the round" phrase, because here the
                    ' home side opens the round.
                    pbp.Text = vraw(0) & " " & vpks & ", " & hraw(0) & " " & hpks & "... " & hraw(0) & " to shoot..."
                    pbp.Refresh()
                    ' This is the same search from row 10 downward over homestarters as in the
                    ' first half's even-round branch. The first row whose name starts with neither
                    ' "-" nor a space is selected.
                    If homestarters(1, 10).Value.substring(0, 1) <> "-" And homestarters(1, 10).Value.substring(0, 1) <> " " Then
                        homestarters.CurrentCell = homestarters(1, 10)
                        homestarters.Rows(10).Selected = True
                    Else
                        If homestarters(1, 9).Value.substring(0, 1) <> "-" And homestarters(1, 9).Value.substring(0, 1) <> " " Then
                            homestarters.CurrentCell = homestarters(1, 9)
                            homestarters.Rows(9).Selected = True
                        Else
                            If homestarters(1, 8).Value.substring(0, 1) <> "-" And homestarters(1, 8).Value.substring(0, 1) <> " " Then
                                homestarters.CurrentCell = homestarters(1, 8)
                                homestarters.Rows(8).Selected = True
                            Else
                                If homestarters(1, 7).Value.substring(0, 1) <> "-" And homestarters(1, 7).Value.substring(0, 1) <> " " Then
                                    homestarters.CurrentCell = homestarters(1, 7)
                                    homestarters.Rows(7).Selected = True
                                Else
                                    If homestarters(1, 6).Value.substring(0, 1) <> "-" And homestarters(1, 6).Value.substring(0, 1) <> " " Then
                                        homestarters.CurrentCell = homestarters(1, 6)
                                        homestarters.Rows(6).Selected = True
                                    Else
                                        If homestarters(1, 5).Value.substring(0, 1) <> "-" And homestarters(1, 5).Value.substring(0, 1) <> " " Then
                                            homestarters.CurrentCell = homestarters(1, 5)
                                            homestarters.Rows(5).Selected = True
                                        Else
                                            If homestarters(1, 4).Value.substring(0, 1) <> "-" And homestarters(1, 4).Value.substring(0, 1) <> " " Then
                                                homestarters.CurrentCell = homestarters(1, 4)
                                                homestarters.Rows(4).Selected = True
                                            Else
                                                If homestarters(1, 3).Value.substring(0, 1) <> "-" And homestarters(1, 3).Value.substring(0, 1) <> " " Then
                                                    homestarters.CurrentCell = homestarters(1, 3)
                                                    homestarters.Rows(3).Selected = True
                                                Else
                                                    If homestarters(1, 2).Value.substring(0, 1) <> "-" And homestarters(1, 2).Value.substring(0, 1) <> " " Then
                                                        homestarters.CurrentCell = homestarters(1, 2)
                                                        homestarters.Rows(2).Selected = True
                                                    Else
                                                        If homestarters(1, 1).Value.substring(0, 1) <> "-" And homestarters(1, 1).Value.substring(0, 1) <> " " Then
                                                            homestarters.CurrentCell = homestarters(1, 1)
                                                            homestarters.Rows(1).Selected = True
                                                        Else
                                                            ' This is the row 0 fallback, taken without checking
                                                            ' its name.
                                                            homestarters.CurrentCell = homestarters(1, 0)
                                                            homestarters.Rows(0).Selected = True
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    ' For a user-controlled home side opening the round, the prompt asks for a
                    ' shooter and row 10 is preselected without checking its name.
                    pbp.Text = vraw(0) & " " & vpks & ", " & hraw(0) & " " & hpks & "... " & hraw(0) & " -- please select a shooter."
                    homestarters.CurrentCell = homestarters(1, 10)
                    homestarters.Rows(10).Selected = True
                End If
            Else
                'Even PK Round
                balltovis()
                If V_CONTROL.Text = "CPU" Then
                    Visitorstarters.ClearSelection()
                    ' Here the visitors shoot second in the round, so the message uses the "To the
                    ' bottom of the round we go." wording and names vraw(0).
                    pbp.Text = vraw(0) & " " & vpks & ", " & hraw(0) & " " & hpks & "... To the bottom of the round we go. " & vraw(0) & " to shoot..."
                    pbp.Refresh()
                    ' This visitor search runs from row 10 downward and is identical to the one
                    ' used in the first half's odd rounds.
                    If Visitorstarters(1, 10).Value.substring(0, 1) <> "-" And Visitorstarters(1, 10).Value.substring(0, 1) <> " " Then
                        Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                        Visitorstarters.Rows(10).Selected = True
                    Else
                        If Visitorstarters(1, 9).Value.substring(0, 1) <> "-" And Visitorstarters(1, 9).Value.substring(0, 1) <> " " Then
                            Visitorstarters.CurrentCell = Visitorstarters(1, 9)
                            Visitorstarters.Rows(9).Selected = True
                        Else
                            If Visitorstarters(1, 8).Value.substring(0, 1) <> "-" And Visitorstarters(1, 8).Value.substring(0, 1) <> " " Then
                                Visitorstarters.CurrentCell = Visitorstarters(1, 8)
                                Visitorstarters.Rows(8).Selected = True
                            Else
                                If Visitorstarters(1, 7).Value.substring(0, 1) <> "-" And Visitorstarters(1, 7).Value.substring(0, 1) <> " " Then
                                    Visitorstarters.CurrentCell = Visitorstarters(1, 7)
                                    Visitorstarters.Rows(7).Selected = True
                                Else
                                    If Visitorstarters(1, 6).Value.substring(0, 1) <> "-" And Visitorstarters(1, 6).Value.substring(0, 1) <> " " Then
                                        Visitorstarters.CurrentCell = Visitorstarters(1, 6)
                                        Visitorstarters.Rows(6).Selected = True
                                    Else
                                        If Visitorstarters(1, 5).Value.substring(0, 1) <> "-" And Visitorstarters(1, 5).Value.substring(0, 1) <> " " Then
                                            Visitorstarters.CurrentCell = Visitorstarters(1, 5)
                                            Visitorstarters.Rows(5).Selected = True
                                        Else
                                            If Visitorstarters(1, 4).Value.substring(0, 1) <> "-" And Visitorstarters(1, 4).Value.substring(0, 1) <> " " Then
                                                Visitorstarters.CurrentCell = Visitorstarters(1, 4)
                                                Visitorstarters.Rows(4).Selected = True
                                            Else
                                                If Visitorstarters(1, 3).Value.substring(0, 1) <> "-" And Visitorstarters(1, 3).Value.substring(0, 1) <> " " Then
                                                    Visitorstarters.CurrentCell = Visitorstarters(1, 3)
                                                    Visitorstarters.Rows(3).Selected = True
                                                Else
                                                    If Visitorstarters(1, 2).Value.substring(0, 1) <> "-" And Visitorstarters(1, 2).Value.substring(0, 1) <> " " Then
                                                        Visitorstarters.CurrentCell = Visitorstarters(1, 2)
                                                        Visitorstarters.Rows(2).Selected = True
                                                    Else
                                                        If Visitorstarters(1, 1).Value.substring(0, 1) <> "-" And Visitorstarters(1, 1).Value.substring(0, 1) <> " " Then
                                                            Visitorstarters.CurrentCell = Visitorstarters(1, 1)
                                                            Visitorstarters.Rows(1).Selected = True
                                                        Else
                                                            ' This is the visitor fallback; row 0 is selected
                                                            ' even if its name begins with "-" or a space.
                                                            Visitorstarters.CurrentCell = Visitorstarters(1, 0)
                                                            Visitorstarters.Rows(0).Selected = True
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    ' For user-controlled visitors in an even round of this half, row 10 is
                    ' preselected and the text prompts the user to choose.
                    pbp.Text = vraw(0) & " " & vpks & ", " & hraw(0) & " " & hpks & "... To the bottom of the round we go. " & vraw(0) & " -- please select a shooter."
                    Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                    Visitorstarters.Rows(10).Selected = True
                End If
            End If
        End If
        ' pkwalkup is set True on every path once the shooting side and its row are marked. This
        ' includes the user-controlled branches, where the final choice of shooter is still
        ' pending.
        pkwalkup = True

    End Sub

End Class
