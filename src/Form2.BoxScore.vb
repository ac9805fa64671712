' Writes the current match to a text file that the user picks, as a box score, when Button5 is
' clicked. The one handler reads form-level state and streams it in a fixed order: heading, result
' line, scoring summary, team stats table, visitor player rows, home player rows, match summary.
' That state is the vraw and hraw string arrays, the per-side counters, the time, scoringsummary
' and Matchsummary controls, PKresultforbox, Intro.ComboBox3 and four grids of player rows. Before
' it reads the player rows, it writes a single space into blank column-3 grid cells, and those
' cells stay changed on the form afterwards. An exception ends the export with a message box, and
' the Finally block closes the writer so that text already buffered still reaches the file.
Imports System.IO

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole report in one pass with no helper methods, so the file layout is exactly
    ''' the order of the WriteLine calls below, and moving a block moves that section in the file.
    ''' Grid cells are read as grid(column, row), which is the DataGridView indexer order. Each
    ''' cell's Value is used late-bound as a String, so Substring, Remove and the "" comparisons are
    ''' resolved at run time.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' A new dialog is created on each click, so the suggested name and filter below are always
        ' rebuilt from the current scores.
        Dim dlg As New SaveFileDialog()
        ' The suggested file name joins the short labels at index 3 of each raw array with the two
        ' scores, visitor first. For example, vraw(3)="AAA", vscore=2, hraw(3)="BBB" and hscore=1
        ' give "AAA 2 BBB 1". The user can overwrite this name in the dialog.
        dlg.FileName = vraw(3) & " " & vscore.ToString & " " & hraw(3) & " " & hscore.ToString

        ' Only the .txt pattern is offered; the content written is plain text with tabs whatever
        ' extension the user types.
        dlg.Filter = "Text Files (*.txt)|*.txt"
        ' This title is reused as the caption of the error box in the Catch, so a failed write is
        ' reported under "Save".
        dlg.Title = "Save"
        ' Cancel, or closing the dialog, returns something other than OK, and the handler leaves
        ' before any file is created or overwritten.
        If dlg.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If
        ' Declared outside the Try so the Finally block can see it. It stays Nothing if the
        ' constructor below throws, which is why Finally tests it before closing.
        Dim SW As StreamWriter = Nothing
        Try
            ' Opens the chosen path for writing and replaces any existing file of that name. A bad
            ' path or a locked file throws here, the Catch reports it, and nothing is written.
            SW = New System.IO.StreamWriter(dlg.FileName)

            ' Index 0 of Intro.ComboBox3 selects the home-and-away heading "visitor @ home
            ' (hraw(5))". Any other index selects "visitor vs home (Neutral site)", which never
            ' reads hraw(5). In both forms, index 2 of each raw array acts as a flag: "1" appends
            ' that side's index-1 text after its name.
            If Intro.ComboBox3.SelectedIndex = 0 Then
                ' Four branches cover the flag pairs. For example, vraw(2)="1" with hraw(2)="0"
                ' reaches the third branch and prints vraw(0) vraw(1) @ hraw(0). And does not
                ' short-circuit here, but both operands are plain string comparisons, so
                ' evaluating both changes nothing.
                If vraw(2) = "1" And hraw(2) = "1" Then
                    SW.WriteLine(vraw(0) & " " & vraw(1) & " @ " & hraw(0) & " " & hraw(1) & "   (" & hraw(5) & ")")
                ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                    SW.WriteLine(vraw(0) & " @ " & hraw(0) & " " & hraw(1) & "   (" & hraw(5) & ")")
                ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                    SW.WriteLine(vraw(0) & " " & vraw(1) & " @ " & hraw(0) & "   (" & hraw(5) & ")")
                Else
                    ' Reached for "0"/"0" and for any pair the three tests above do not match.
                    ' With vraw(2)="1" and hraw(2) neither "0" nor "1", for example, neither
                    ' side's index-1 text is printed.
                    SW.WriteLine(vraw(0) & " @ " & hraw(0) & "   (" & hraw(5) & ")")
                End If
            Else
                ' The neutral-site branches mirror the four above, with "vs" in place of "@" and a
                ' fixed suffix instead of hraw(5). The same flag pairs choose the same branch
                ' positions.
                If vraw(2) = "1" And hraw(2) = "1" Then
                    SW.WriteLine(vraw(0) & " " & vraw(1) & " vs " & hraw(0) & " " & hraw(1) & "   (Neutral site)")
                ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                    SW.WriteLine(vraw(0) & " vs " & hraw(0) & " " & hraw(1) & "   (Neutral site)")
                ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                    SW.WriteLine(vraw(0) & " " & vraw(1) & " vs " & hraw(0) & "   (Neutral site)")
                Else
                    SW.WriteLine(vraw(0) & " vs " & hraw(0) & "   (Neutral site)")
                End If
            End If

            ' The dashed rule under the heading. WriteLine(" ") on the next line writes a line
            ' holding one space rather than an empty line, and every blank separator in this
            ' report is made that way.
            SW.WriteLine("---------------------------------------------------------------")
            SW.WriteLine(" ")
            ' The result line gives full names with scores, then the time control's text and
            ' PKresultforbox, each after a space. For example, names "Alpha" and "Beta" with
            ' scores 2 and 1 start the line as "Alpha 2, Beta 1 - ".
            SW.WriteLine(vraw(0) & " " & vscore.ToString & ", " & hraw(0) & " " & hscore.ToString & " - " & time.Text & " " & PKresultforbox)
            SW.WriteLine(" ")

            ' Section titles are indented four spaces and followed by the same 63-dash rule,
            ' giving each section the same two-line header.
            SW.WriteLine("    SCORING/CARD SUMMARY")
            SW.WriteLine("---------------------------------------------------------------")

            ' Write, not WriteLine, copies the summary text verbatim with its own line breaks. The
            ' WriteLine(" ") that follows ends its last line, or adds a space-only line if the
            ' text already ends with a newline.
            SW.Write(scoringsummary.Text)
            SW.WriteLine(" ")
            SW.WriteLine(" ")
            SW.WriteLine("    TEAM STATS")
            SW.WriteLine("---------------------------------------------------------------")
            SW.WriteLine(" ")
            ' This header row starts with 13 spaces, the same width as every row label below ("
            ' GOALS SCORED", "CORNERS TAKEN" and so on are all 13 characters). That keeps each
            ' row's first tab at the same column so the values sit under the two short labels.
            SW.WriteLine("             " & vbTab & vraw(3) & vbTab & hraw(3))
            ' Each value is the counter's ToString with one space on each side, visitor in the
            ' first column and home in the second, matching the header order. A value wider than a
            ' tab stop would push the home column right on that row only.
            SW.WriteLine(" GOALS SCORED" & vbTab & " " & vscore.ToString & " " & vbTab & " " & hscore.ToString & " ")
            SW.WriteLine("  SHOTS TAKEN" & vbTab & " " & vshots.ToString & " " & vbTab & " " & hshots.ToString & " ")
            SW.WriteLine(" SHOTS ON NET" & vbTab & " " & vsog.ToString & " " & vbTab & " " & hsog.ToString & " ")
            SW.WriteLine("   SAVES MADE" & vbTab & " " & vsaves.ToString & " " & vbTab & " " & hsaves.ToString & " ")
            SW.WriteLine("CORNERS TAKEN" & vbTab & " " & vcorners.ToString & " " & vbTab & " " & hcorners.ToString & " ")
            SW.WriteLine("   TEAM FOULS" & vbTab & " " & vfouls.ToString & " " & vbTab & " " & hfouls.ToString & " ")
            SW.WriteLine(" TEAM YELLOWS" & vbTab & " " & vyellows.ToString & " " & vbTab & " " & hyellows.ToString & " ")
            ' Last team stat row. Adding a stat means adding a row with a 13-character label so
            ' the tabs still line up.
            SW.WriteLine("    TEAM REDS" & vbTab & " " & vreds.ToString & " " & vbTab & " " & hreds.ToString & " ")

            SW.WriteLine(" ")
            ' The individual section prints, for each side, a name heading, the starter rows, a
            ' repeated GOALS/CARDS header, and the bench rows.
            SW.WriteLine("    INDIVIDUAL STATS")
            SW.WriteLine("---------------------------------------------------------------")
            SW.WriteLine(" ")
            ' This side heading always prints index 0 and index 1. Unlike the top heading, it does
            ' not consult the index-2 flag.
            SW.WriteLine(vraw(0) & " " & vraw(1))
            SW.WriteLine("-----------------------------")
            ' Player rows below are laid out as two spaces, goals, two spaces, tab, two spaces,
            ' cards, two spaces, tab, then the row's text. Goals come from column 4, cards from
            ' column 3 and the trailing text from column 1 of each grid row.
            SW.WriteLine("GOALS" & vbTab & "CARDS")

            ' Row 0 of the starters grid is printed on its own: only its column-1 text, under
            ' empty goal and card columns, tagged " (GK)". A leading "-" is dropped, so "-abc"
            ' prints "abc". Substring(0, 1) needs at least one character, so an empty cell throws
            ' here and the Catch ends the export.
            If Visitorstarters(1, 0).Value.substring(0, 1) = "-" Then
                SW.WriteLine("     " & vbTab & "     " & vbTab & Visitorstarters(1, 0).Value.Remove(0, 1).ToString & " (GK)")
            Else
                SW.WriteLine("     " & vbTab & "     " & vbTab & Visitorstarters(1, 0).Value.ToString & " (GK)")
            End If

            ' Below, insert a space between the touching tabs or else it doesn't align correctly
            If Visitorstarters(3, 1).Value = "" Then
                ' Besides alignment, this padding gives every column-3 cell read below a first
                ' character for the Substring(0, 1) test. The space is written into the grid cell
                ' itself, so it still shows on the form after saving, and a later export finds the
                ' cell already filled.
                Visitorstarters(3, 1).Value = " "
            End If
            If Visitorstarters(3, 2).Value = "" Then
                Visitorstarters(3, 2).Value = " "
            End If
            If Visitorstarters(3, 3).Value = "" Then
                Visitorstarters(3, 3).Value = " "
            End If
            If Visitorstarters(3, 4).Value = "" Then
                Visitorstarters(3, 4).Value = " "
            End If
            If Visitorstarters(3, 5).Value = "" Then
                Visitorstarters(3, 5).Value = " "
            End If
            If Visitorstarters(3, 6).Value = "" Then
                Visitorstarters(3, 6).Value = " "
            End If
            If Visitorstarters(3, 7).Value = "" Then
                Visitorstarters(3, 7).Value = " "
            End If
            If Visitorstarters(3, 8).Value = "" Then
                Visitorstarters(3, 8).Value = " "
            End If
            If Visitorstarters(3, 9).Value = "" Then
                Visitorstarters(3, 9).Value = " "
            End If
            If Visitorstarters(3, 10).Value = "" Then
                Visitorstarters(3, 10).Value = " "
            End If
            ' The same padding for home starter rows 1 to 10. Row 0 of either starters grid is not
            ' padded because its column 3 is never read.
            If homestarters(3, 1).Value = "" Then
                homestarters(3, 1).Value = " "
            End If
            If homestarters(3, 2).Value = "" Then
                homestarters(3, 2).Value = " "
            End If
            If homestarters(3, 3).Value = "" Then
                homestarters(3, 3).Value = " "
            End If
            If homestarters(3, 4).Value = "" Then
                homestarters(3, 4).Value = " "
            End If
            If homestarters(3, 5).Value = "" Then
                homestarters(3, 5).Value = " "
            End If
            If homestarters(3, 6).Value = "" Then
                homestarters(3, 6).Value = " "
            End If
            If homestarters(3, 7).Value = "" Then
                homestarters(3, 7).Value = " "
            End If
            If homestarters(3, 8).Value = "" Then
                homestarters(3, 8).Value = " "
            End If
            If homestarters(3, 9).Value = "" Then
                homestarters(3, 9).Value = " "
            End If
            If homestarters(3, 10).Value = "" Then
                homestarters(3, 10).Value = " "
            End If

            ' Bench grids are padded only for rows 0 to 4, the rows printed with goals and cards.
            ' Row 5 is printed further down with column 1 only, so its column 3 is left as it is.
            If Visitorbench(3, 1).Value = "" Then
                Visitorbench(3, 1).Value = " "
            End If
            If Visitorbench(3, 2).Value = "" Then
                Visitorbench(3, 2).Value = " "
            End If
            If Visitorbench(3, 3).Value = "" Then
                Visitorbench(3, 3).Value = " "
            End If
            If Visitorbench(3, 4).Value = "" Then
                Visitorbench(3, 4).Value = " "
            End If
            ' Row 0 is checked after rows 1 to 4, but each check touches only its own cell, so the
            ' order has no effect.
            If Visitorbench(3, 0).Value = "" Then
                Visitorbench(3, 0).Value = " "
            End If
            If homebench(3, 1).Value = "" Then
                homebench(3, 1).Value = " "
            End If
            If homebench(3, 2).Value = "" Then
                homebench(3, 2).Value = " "
            End If
            If homebench(3, 3).Value = "" Then
                homebench(3, 3).Value = " "
            End If
            If homebench(3, 4).Value = "" Then
                homebench(3, 4).Value = " "
            End If
            If homebench(3, 0).Value = "" Then
                homebench(3, 0).Value = " "
            End If

            ' Each starter row takes one of four WriteLine forms. The outer test strips a leading
            ' "-" from the cards cell, the inner test strips one from the column-1 text, and goals
            ' are printed as they are. For example, goals "1", cards "-2" and text "abc" take the
            ' second form and print "  1  ", tab, "  2  ", tab, "abc".
            If Visitorstarters(3, 1).Value.substring(0, 1) = "-" Then
                ' Column 1 of starter rows 1 to 10 is not padded above, so an empty cell here
                ' makes Substring throw and stops the export at this row.
                If Visitorstarters(1, 1).Value.substring(0, 1) = "-" Then
                    ' Remove(0, 1) drops exactly one character, so a cell holding "--x" prints as
                    ' "-x". A padded " " cards cell fails the "-" test and prints as a space
                    ' between the two tabs.
                    SW.WriteLine("  " & Visitorstarters(4, 1).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 1).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters(1, 1).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters(4, 1).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 1).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters(1, 1).Value.ToString)
                End If
            Else
                If Visitorstarters(1, 1).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters(4, 1).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 1).Value.ToString & "  " & vbTab & Visitorstarters(1, 1).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters(4, 1).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 1).Value.ToString & "  " & vbTab & Visitorstarters(1, 1).Value.ToString)
                End If
            End If
            ' Rows 2 to 10 repeat the row-1 pattern with only the row index changed. A change to
            ' the line format has to be copied into every row block, and into the home and bench
            ' blocks too, for the two teams to print alike.
            If Visitorstarters(3, 2).Value.substring(0, 1) = "-" Then
                If Visitorstarters(1, 2).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters(4, 2).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 2).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters(1, 2).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters(4, 2).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 2).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters(1, 2).Value.ToString)
                End If
            Else
                If Visitorstarters(1, 2).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters(4, 2).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 2).Value.ToString & "  " & vbTab & Visitorstarters(1, 2).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters(4, 2).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 2).Value.ToString & "  " & vbTab & Visitorstarters(1, 2).Value.ToString)
                End If
            End If
            If Visitorstarters(3, 3).Value.substring(0, 1) = "-" Then
                If Visitorstarters(1, 3).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters(4, 3).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 3).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters(1, 3).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters(4, 3).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 3).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters(1, 3).Value.ToString)
                End If
            Else
                If Visitorstarters(1, 3).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters(4, 3).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 3).Value.ToString & "  " & vbTab & Visitorstarters(1, 3).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters(4, 3).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 3).Value.ToString & "  " & vbTab & Visitorstarters(1, 3).Value.ToString)
                End If
            End If
            If Visitorstarters(3, 4).Value.substring(0, 1) = "-" Then
                If Visitorstarters(1, 4).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters(4, 4).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 4).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters(1, 4).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters(4, 4).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 4).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters(1, 4).Value.ToString)
                End If
            Else
                If Visitorstarters(1, 4).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters(4, 4).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 4).Value.ToString & "  " & vbTab & Visitorstarters(1, 4).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters(4, 4).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 4).Value.ToString & "  " & vbTab & Visitorstarters(1, 4).Value.ToString)
                End If
            End If

            ' From row 5 on, a blank source line separates the blocks, but the logic is the same:
            ' test column 3, then column 1, for a leading "-".
            If Visitorstarters(3, 5).Value.substring(0, 1) = "-" Then
                If Visitorstarters(1, 5).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters(4, 5).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 5).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters(1, 5).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters(4, 5).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 5).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters(1, 5).Value.ToString)
                End If
            Else
                If Visitorstarters(1, 5).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters(4, 5).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 5).Value.ToString & "  " & vbTab & Visitorstarters(1, 5).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters(4, 5).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 5).Value.ToString & "  " & vbTab & Visitorstarters(1, 5).Value.ToString)
                End If
            End If

            If Visitorstarters(3, 6).Value.substring(0, 1) = "-" Then
                If Visitorstarters(1, 6).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters(4, 6).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 6).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters(1, 6).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters(4, 6).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 6).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters(1, 6).Value.ToString)
                End If
            Else
                If Visitorstarters(1, 6).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters(4, 6).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 6).Value.ToString & "  " & vbTab & Visitorstarters(1, 6).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters(4, 6).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 6).Value.ToString & "  " & vbTab & Visitorstarters(1, 6).Value.ToString)
                End If
            End If

            If Visitorstarters(3, 7).Value.substring(0, 1) = "-" Then
                If Visitorstarters(1, 7).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters(4, 7).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 7).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters(1, 7).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters(4, 7).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 7).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters(1, 7).Value.ToString)
                End If
            Else
                If Visitorstarters(1, 7).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters(4, 7).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 7).Value.ToString & "  " & vbTab & Visitorstarters(1, 7).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters(4, 7).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 7).Value.ToString & "  " & vbTab & Visitorstarters(1, 7).Value.ToString)
                End If
            End If

            If Visitorstarters(3, 8).Value.substring(0, 1) = "-" Then
                If Visitorstarters(1, 8).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters(4, 8).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 8).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters(1, 8).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters(4, 8).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 8).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters(1, 8).Value.ToString)
                End If
            Else
                If Visitorstarters(1, 8).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters(4, 8).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 8).Value.ToString & "  " & vbTab & Visitorstarters(1, 8).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters(4, 8).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 8).Value.ToString & "  " & vbTab & Visitorstarters(1, 8).Value.ToString)
                End If
            End If

            If Visitorstarters(3, 9).Value.substring(0, 1) = "-" Then
                If Visitorstarters(1, 9).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters(4, 9).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 9).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters(1, 9).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters(4, 9).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 9).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters(1, 9).Value.ToString)
                End If
            Else
                If Visitorstarters(1, 9).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters(4, 9).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 9).Value.ToString & "  " & vbTab & Visitorstarters(1, 9).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters(4, 9).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 9).Value.ToString & "  " & vbTab & Visitorstarters(1, 9).Value.ToString)
                End If
            End If

            ' Row 10 is the last starter row read, so each starters grid needs at least 11 rows or
            ' the indexer throws and the Catch ends the export.
            If Visitorstarters(3, 10).Value.substring(0, 1) = "-" Then
                If Visitorstarters(1, 10).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters(4, 10).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 10).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters(1, 10).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters(4, 10).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 10).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters(1, 10).Value.ToString)
                End If
            Else
                If Visitorstarters(1, 10).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters(4, 10).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 10).Value.ToString & "  " & vbTab & Visitorstarters(1, 10).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters(4, 10).Value.ToString & "  " & vbTab & "  " & Visitorstarters(3, 10).Value.ToString & "  " & vbTab & Visitorstarters(1, 10).Value.ToString)
                End If
            End If

            ' The repeated header marks where the bench rows start; no other label separates them
            ' from the starters in the file.
            SW.WriteLine("GOALS" & vbTab & "CARDS")
            ' Bench rows 0 to 4 use the same four forms as the starters. Here, though, column 1 is
            ' tested with Strings.Left, which returns "" for an empty string instead of throwing,
            ' so an empty bench text cell prints as nothing. Column 3 is still read with Substring
            ' and relies on the padding above.
            If Visitorbench(3, 0).Value.substring(0, 1) = "-" Then
                If Strings.Left(Visitorbench(1, 0).Value, 1) = "-" Then
                    SW.WriteLine("  " & Visitorbench(4, 0).Value.ToString & "  " & vbTab & "  " & Visitorbench(3, 0).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorbench(1, 0).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorbench(4, 0).Value.ToString & "  " & vbTab & "  " & Visitorbench(3, 0).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorbench(1, 0).Value.ToString)
                End If
            Else
                If Strings.Left(Visitorbench(1, 0).Value, 1) = "-" Then
                    SW.WriteLine("  " & Visitorbench(4, 0).Value.ToString & "  " & vbTab & "  " & Visitorbench(3, 0).Value.ToString & "  " & vbTab & Visitorbench(1, 0).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorbench(4, 0).Value.ToString & "  " & vbTab & "  " & Visitorbench(3, 0).Value.ToString & "  " & vbTab & Visitorbench(1, 0).Value.ToString)
                End If
            End If

            ' Bench row 1 follows the same rule. The order of bench output is row 0 first, unlike
            ' the starters, whose row 0 is the separate " (GK)" line.
            If Visitorbench(3, 1).Value.substring(0, 1) = "-" Then
                If Strings.Left(Visitorbench(1, 1).Value, 1) = "-" Then
                    SW.WriteLine("  " & Visitorbench(4, 1).Value.ToString & "  " & vbTab & "  " & Visitorbench(3, 1).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorbench(1, 1).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorbench(4, 1).Value.ToString & "  " & vbTab & "  " & Visitorbench(3, 1).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorbench(1, 1).Value.ToString)
                End If
            Else
                If Strings.Left(Visitorbench(1, 1).Value, 1) = "-" Then
                    SW.WriteLine("  " & Visitorbench(4, 1).Value.ToString & "  " & vbTab & "  " & Visitorbench(3, 1).Value.ToString & "  " & vbTab & Visitorbench(1, 1).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorbench(4, 1).Value.ToString & "  " & vbTab & "  " & Visitorbench(3, 1).Value.ToString & "  " & vbTab & Visitorbench(1, 1).Value.ToString)
                End If
            End If

            If Visitorbench(3, 2).Value.substring(0, 1) = "-" Then
                If Strings.Left(Visitorbench(1, 2).Value, 1) = "-" Then
                    SW.WriteLine("  " & Visitorbench(4, 2).Value.ToString & "  " & vbTab & "  " & Visitorbench(3, 2).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorbench(1, 2).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorbench(4, 2).Value.ToString & "  " & vbTab & "  " & Visitorbench(3, 2).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorbench(1, 2).Value.ToString)
                End If
            Else
                If Strings.Left(Visitorbench(1, 2).Value, 1) = "-" Then
                    SW.WriteLine("  " & Visitorbench(4, 2).Value.ToString & "  " & vbTab & "  " & Visitorbench(3, 2).Value.ToString & "  " & vbTab & Visitorbench(1, 2).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorbench(4, 2).Value.ToString & "  " & vbTab & "  " & Visitorbench(3, 2).Value.ToString & "  " & vbTab & Visitorbench(1, 2).Value.ToString)
                End If
            End If

            If Visitorbench(3, 3).Value.substring(0, 1) = "-" Then
                If Strings.Left(Visitorbench(1, 3).Value, 1) = "-" Then
                    SW.WriteLine("  " & Visitorbench(4, 3).Value.ToString & "  " & vbTab & "  " & Visitorbench(3, 3).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorbench(1, 3).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorbench(4, 3).Value.ToString & "  " & vbTab & "  " & Visitorbench(3, 3).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorbench(1, 3).Value.ToString)
                End If
            Else
                If Strings.Left(Visitorbench(1, 3).Value, 1) = "-" Then
                    SW.WriteLine("  " & Visitorbench(4, 3).Value.ToString & "  " & vbTab & "  " & Visitorbench(3, 3).Value.ToString & "  " & vbTab & Visitorbench(1, 3).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorbench(4, 3).Value.ToString & "  " & vbTab & "  " & Visitorbench(3, 3).Value.ToString & "  " & vbTab & Visitorbench(1, 3).Value.ToString)
                End If
            End If

            ' Row 4 is the last bench row printed with goals and cards, so each bench grid needs
            ' at least six rows, counting row 5 below.
            If Visitorbench(3, 4).Value.substring(0, 1) = "-" Then
                If Strings.Left(Visitorbench(1, 4).Value, 1) = "-" Then
                    SW.WriteLine("  " & Visitorbench(4, 4).Value.ToString & "  " & vbTab & "  " & Visitorbench(3, 4).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorbench(1, 4).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorbench(4, 4).Value.ToString & "  " & vbTab & "  " & Visitorbench(3, 4).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorbench(1, 4).Value.ToString)
                End If
            Else
                If Strings.Left(Visitorbench(1, 4).Value, 1) = "-" Then
                    SW.WriteLine("  " & Visitorbench(4, 4).Value.ToString & "  " & vbTab & "  " & Visitorbench(3, 4).Value.ToString & "  " & vbTab & Visitorbench(1, 4).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorbench(4, 4).Value.ToString & "  " & vbTab & "  " & Visitorbench(3, 4).Value.ToString & "  " & vbTab & Visitorbench(1, 4).Value.ToString)
                End If
            End If

            ' Bench row 5 is printed like starters row 0, with column-1 text only and " (GK)".
            ' Because it uses Strings.Left, an empty cell here still writes a line with two empty
            ' columns and " (GK)" instead of throwing.
            If Strings.Left(Visitorbench(1, 5).Value, 1) = "-" Then
                SW.WriteLine("     " & vbTab & "     " & vbTab & Visitorbench(1, 5).Value.Remove(0, 1).ToString & " (GK)")
            Else
                SW.WriteLine("     " & vbTab & "     " & vbTab & Visitorbench(1, 5).Value.ToString & " (GK)")
            End If

            ' A space-only line separates the visitor block from the home block.
            SW.WriteLine(" ")

            ' The home block repeats the visitor block using homestarters and homebench, with the
            ' same row order, column roles and "-" stripping. Its heading again prints index 0 and
            ' index 1 without checking the flag.
            SW.WriteLine(hraw(0) & " " & hraw(1))
            SW.WriteLine("-----------------------------")
            SW.WriteLine("GOALS" & vbTab & "CARDS")
            ' The same rule as the visitor keeper line: home starters row 0 column 1 must hold at
            ' least one character or Substring throws.
            If homestarters(1, 0).Value.substring(0, 1) = "-" Then
                SW.WriteLine("     " & vbTab & "     " & vbTab & homestarters(1, 0).Value.Remove(0, 1).ToString & " (GK)")
            Else
                SW.WriteLine("     " & vbTab & "     " & vbTab & homestarters(1, 0).Value.ToString & " (GK)")
            End If

            ' Home starter rows 1 to 10 use the same four forms as the visitor rows. The column-3
            ' cells were padded before the visitor rows were written, so every padding step is
            ' done before any player row is read.
            If homestarters(3, 1).Value.substring(0, 1) = "-" Then
                If homestarters(1, 1).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters(4, 1).Value.ToString & "  " & vbTab & "  " & homestarters(3, 1).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters(1, 1).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters(4, 1).Value.ToString & "  " & vbTab & "  " & homestarters(3, 1).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters(1, 1).Value.ToString)
                End If
            Else
                If homestarters(1, 1).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters(4, 1).Value.ToString & "  " & vbTab & "  " & homestarters(3, 1).Value.ToString & "  " & vbTab & homestarters(1, 1).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters(4, 1).Value.ToString & "  " & vbTab & "  " & homestarters(3, 1).Value.ToString & "  " & vbTab & homestarters(1, 1).Value.ToString)
                End If
            End If

            ' Row 2 of the home starters: only the row index differs from the row above.
            If homestarters(3, 2).Value.substring(0, 1) = "-" Then
                If homestarters(1, 2).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters(4, 2).Value.ToString & "  " & vbTab & "  " & homestarters(3, 2).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters(1, 2).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters(4, 2).Value.ToString & "  " & vbTab & "  " & homestarters(3, 2).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters(1, 2).Value.ToString)
                End If
            Else
                If homestarters(1, 2).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters(4, 2).Value.ToString & "  " & vbTab & "  " & homestarters(3, 2).Value.ToString & "  " & vbTab & homestarters(1, 2).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters(4, 2).Value.ToString & "  " & vbTab & "  " & homestarters(3, 2).Value.ToString & "  " & vbTab & homestarters(1, 2).Value.ToString)
                End If
            End If

            If homestarters(3, 3).Value.substring(0, 1) = "-" Then
                If homestarters(1, 3).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters(4, 3).Value.ToString & "  " & vbTab & "  " & homestarters(3, 3).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters(1, 3).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters(4, 3).Value.ToString & "  " & vbTab & "  " & homestarters(3, 3).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters(1, 3).Value.ToString)
                End If
            Else
                If homestarters(1, 3).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters(4, 3).Value.ToString & "  " & vbTab & "  " & homestarters(3, 3).Value.ToString & "  " & vbTab & homestarters(1, 3).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters(4, 3).Value.ToString & "  " & vbTab & "  " & homestarters(3, 3).Value.ToString & "  " & vbTab & homestarters(1, 3).Value.ToString)
                End If
            End If

            If homestarters(3, 4).Value.substring(0, 1) = "-" Then
                If homestarters(1, 4).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters(4, 4).Value.ToString & "  " & vbTab & "  " & homestarters(3, 4).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters(1, 4).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters(4, 4).Value.ToString & "  " & vbTab & "  " & homestarters(3, 4).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters(1, 4).Value.ToString)
                End If
            Else
                If homestarters(1, 4).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters(4, 4).Value.ToString & "  " & vbTab & "  " & homestarters(3, 4).Value.ToString & "  " & vbTab & homestarters(1, 4).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters(4, 4).Value.ToString & "  " & vbTab & "  " & homestarters(3, 4).Value.ToString & "  " & vbTab & homestarters(1, 4).Value.ToString)
                End If
            End If

            ' Home row 5 onward keeps the same pattern. Column 1 here still goes through
            ' Substring, so it must not be empty.
            If homestarters(3, 5).Value.substring(0, 1) = "-" Then
                If homestarters(1, 5).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters(4, 5).Value.ToString & "  " & vbTab & "  " & homestarters(3, 5).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters(1, 5).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters(4, 5).Value.ToString & "  " & vbTab & "  " & homestarters(3, 5).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters(1, 5).Value.ToString)
                End If
            Else
                If homestarters(1, 5).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters(4, 5).Value.ToString & "  " & vbTab & "  " & homestarters(3, 5).Value.ToString & "  " & vbTab & homestarters(1, 5).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters(4, 5).Value.ToString & "  " & vbTab & "  " & homestarters(3, 5).Value.ToString & "  " & vbTab & homestarters(1, 5).Value.ToString)
                End If
            End If

            If homestarters(3, 6).Value.substring(0, 1) = "-" Then
                If homestarters(1, 6).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters(4, 6).Value.ToString & "  " & vbTab & "  " & homestarters(3, 6).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters(1, 6).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters(4, 6).Value.ToString & "  " & vbTab & "  " & homestarters(3, 6).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters(1, 6).Value.ToString)
                End If
            Else
                If homestarters(1, 6).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters(4, 6).Value.ToString & "  " & vbTab & "  " & homestarters(3, 6).Value.ToString & "  " & vbTab & homestarters(1, 6).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters(4, 6).Value.ToString & "  " & vbTab & "  " & homestarters(3, 6).Value.ToString & "  " & vbTab & homestarters(1, 6).Value.ToString)
                End If
            End If

            If homestarters(3, 7).Value.substring(0, 1) = "-" Then
                If homestarters(1, 7).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters(4, 7).Value.ToString & "  " & vbTab & "  " & homestarters(3, 7).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters(1, 7).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters(4, 7).Value.ToString & "  " & vbTab & "  " & homestarters(3, 7).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters(1, 7).Value.ToString)
                End If
            Else
                If homestarters(1, 7).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters(4, 7).Value.ToString & "  " & vbTab & "  " & homestarters(3, 7).Value.ToString & "  " & vbTab & homestarters(1, 7).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters(4, 7).Value.ToString & "  " & vbTab & "  " & homestarters(3, 7).Value.ToString & "  " & vbTab & homestarters(1, 7).Value.ToString)
                End If
            End If

            If homestarters(3, 8).Value.substring(0, 1) = "-" Then
                If homestarters(1, 8).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters(4, 8).Value.ToString & "  " & vbTab & "  " & homestarters(3, 8).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters(1, 8).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters(4, 8).Value.ToString & "  " & vbTab & "  " & homestarters(3, 8).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters(1, 8).Value.ToString)
                End If
            Else
                If homestarters(1, 8).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters(4, 8).Value.ToString & "  " & vbTab & "  " & homestarters(3, 8).Value.ToString & "  " & vbTab & homestarters(1, 8).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters(4, 8).Value.ToString & "  " & vbTab & "  " & homestarters(3, 8).Value.ToString & "  " & vbTab & homestarters(1, 8).Value.ToString)
                End If
            End If

            If homestarters(3, 9).Value.substring(0, 1) = "-" Then
                If homestarters(1, 9).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters(4, 9).Value.ToString & "  " & vbTab & "  " & homestarters(3, 9).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters(1, 9).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters(4, 9).Value.ToString & "  " & vbTab & "  " & homestarters(3, 9).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters(1, 9).Value.ToString)
                End If
            Else
                If homestarters(1, 9).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters(4, 9).Value.ToString & "  " & vbTab & "  " & homestarters(3, 9).Value.ToString & "  " & vbTab & homestarters(1, 9).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters(4, 9).Value.ToString & "  " & vbTab & "  " & homestarters(3, 9).Value.ToString & "  " & vbTab & homestarters(1, 9).Value.ToString)
                End If
            End If

            ' The last home starter row read; homestarters needs at least 11 rows.
            If homestarters(3, 10).Value.substring(0, 1) = "-" Then
                If homestarters(1, 10).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters(4, 10).Value.ToString & "  " & vbTab & "  " & homestarters(3, 10).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters(1, 10).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters(4, 10).Value.ToString & "  " & vbTab & "  " & homestarters(3, 10).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters(1, 10).Value.ToString)
                End If
            Else
                If homestarters(1, 10).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters(4, 10).Value.ToString & "  " & vbTab & "  " & homestarters(3, 10).Value.ToString & "  " & vbTab & homestarters(1, 10).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters(4, 10).Value.ToString & "  " & vbTab & "  " & homestarters(3, 10).Value.ToString & "  " & vbTab & homestarters(1, 10).Value.ToString)
                End If
            End If

            ' Second header of the home block, before its bench rows, mirroring the visitor
            ' layout.
            SW.WriteLine("GOALS" & vbTab & "CARDS")
            ' Home bench rows 0 to 4 take goals from column 4, cards from column 3 and text from
            ' column 1. Column 3 relies on the earlier padding, and column 1 uses Strings.Left, so
            ' an empty text cell is allowed.
            If homebench(3, 0).Value.substring(0, 1) = "-" Then
                If Strings.Left(homebench(1, 0).Value, 1) = "-" Then
                    SW.WriteLine("  " & homebench(4, 0).Value.ToString & "  " & vbTab & "  " & homebench(3, 0).Value.Remove(0, 1).ToString & "  " & vbTab & homebench(1, 0).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homebench(4, 0).Value.ToString & "  " & vbTab & "  " & homebench(3, 0).Value.Remove(0, 1).ToString & "  " & vbTab & homebench(1, 0).Value.ToString)
                End If
            Else
                If Strings.Left(homebench(1, 0).Value, 1) = "-" Then
                    SW.WriteLine("  " & homebench(4, 0).Value.ToString & "  " & vbTab & "  " & homebench(3, 0).Value.ToString & "  " & vbTab & homebench(1, 0).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homebench(4, 0).Value.ToString & "  " & vbTab & "  " & homebench(3, 0).Value.ToString & "  " & vbTab & homebench(1, 0).Value.ToString)
                End If
            End If

            ' Home bench row 1, the same four-way choice as row 0.
            If homebench(3, 1).Value.substring(0, 1) = "-" Then
                If Strings.Left(homebench(1, 1).Value, 1) = "-" Then
                    SW.WriteLine("  " & homebench(4, 1).Value.ToString & "  " & vbTab & "  " & homebench(3, 1).Value.Remove(0, 1).ToString & "  " & vbTab & homebench(1, 1).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homebench(4, 1).Value.ToString & "  " & vbTab & "  " & homebench(3, 1).Value.Remove(0, 1).ToString & "  " & vbTab & homebench(1, 1).Value.ToString)
                End If
            Else
                If Strings.Left(homebench(1, 1).Value, 1) = "-" Then
                    SW.WriteLine("  " & homebench(4, 1).Value.ToString & "  " & vbTab & "  " & homebench(3, 1).Value.ToString & "  " & vbTab & homebench(1, 1).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homebench(4, 1).Value.ToString & "  " & vbTab & "  " & homebench(3, 1).Value.ToString & "  " & vbTab & homebench(1, 1).Value.ToString)
                End If
            End If

            If homebench(3, 2).Value.substring(0, 1) = "-" Then
                If Strings.Left(homebench(1, 2).Value, 1) = "-" Then
                    SW.WriteLine("  " & homebench(4, 2).Value.ToString & "  " & vbTab & "  " & homebench(3, 2).Value.Remove(0, 1).ToString & "  " & vbTab & homebench(1, 2).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homebench(4, 2).Value.ToString & "  " & vbTab & "  " & homebench(3, 2).Value.Remove(0, 1).ToString & "  " & vbTab & homebench(1, 2).Value.ToString)
                End If
            Else
                If Strings.Left(homebench(1, 2).Value, 1) = "-" Then
                    SW.WriteLine("  " & homebench(4, 2).Value.ToString & "  " & vbTab & "  " & homebench(3, 2).Value.ToString & "  " & vbTab & homebench(1, 2).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homebench(4, 2).Value.ToString & "  " & vbTab & "  " & homebench(3, 2).Value.ToString & "  " & vbTab & homebench(1, 2).Value.ToString)
                End If
            End If

            If homebench(3, 3).Value.substring(0, 1) = "-" Then
                If Strings.Left(homebench(1, 3).Value, 1) = "-" Then
                    SW.WriteLine("  " & homebench(4, 3).Value.ToString & "  " & vbTab & "  " & homebench(3, 3).Value.Remove(0, 1).ToString & "  " & vbTab & homebench(1, 3).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homebench(4, 3).Value.ToString & "  " & vbTab & "  " & homebench(3, 3).Value.Remove(0, 1).ToString & "  " & vbTab & homebench(1, 3).Value.ToString)
                End If
            Else
                If Strings.Left(homebench(1, 3).Value, 1) = "-" Then
                    SW.WriteLine("  " & homebench(4, 3).Value.ToString & "  " & vbTab & "  " & homebench(3, 3).Value.ToString & "  " & vbTab & homebench(1, 3).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homebench(4, 3).Value.ToString & "  " & vbTab & "  " & homebench(3, 3).Value.ToString & "  " & vbTab & homebench(1, 3).Value.ToString)
                End If
            End If

            ' Home bench row 4 is the last row printed with goals and cards.
            If homebench(3, 4).Value.substring(0, 1) = "-" Then
                If Strings.Left(homebench(1, 4).Value, 1) = "-" Then
                    SW.WriteLine("  " & homebench(4, 4).Value.ToString & "  " & vbTab & "  " & homebench(3, 4).Value.Remove(0, 1).ToString & "  " & vbTab & homebench(1, 4).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homebench(4, 4).Value.ToString & "  " & vbTab & "  " & homebench(3, 4).Value.Remove(0, 1).ToString & "  " & vbTab & homebench(1, 4).Value.ToString)
                End If
            Else
                If Strings.Left(homebench(1, 4).Value, 1) = "-" Then
                    SW.WriteLine("  " & homebench(4, 4).Value.ToString & "  " & vbTab & "  " & homebench(3, 4).Value.ToString & "  " & vbTab & homebench(1, 4).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homebench(4, 4).Value.ToString & "  " & vbTab & "  " & homebench(3, 4).Value.ToString & "  " & vbTab & homebench(1, 4).Value.ToString)
                End If
            End If

            ' Home bench row 5 is the keeper-style line, column 1 only with " (GK)", and tolerates
            ' an empty cell like the visitor bench.
            If Strings.Left(homebench(1, 5).Value, 1) = "-" Then
                SW.WriteLine("     " & vbTab & "     " & vbTab & homebench(1, 5).Value.Remove(0, 1).ToString & " (GK)")
            Else
                SW.WriteLine("     " & vbTab & "     " & vbTab & homebench(1, 5).Value.ToString & " (GK)")
            End If

            ' A space-only line before the last section.
            SW.WriteLine(" ")

            ' The match summary is copied verbatim from the Matchsummary control with Write, then
            ' two space-only lines end the report.
            SW.WriteLine("    MATCH SUMMARY")
            SW.WriteLine("---------------------------------------------------------------")
            SW.Write(Matchsummary.Text)
            SW.WriteLine(" ")
            SW.WriteLine(" ")

            ' Closing on the success path flushes the buffered text to disk before the Finally
            ' block runs.
            SW.Close()
        Catch ex As Exception
            ' Shows only the exception's message. The report stops at the line that failed;
            ' everything written before it is flushed by the Finally block, so a partial file
            ' stays at the chosen path.
            MessageBox.Show(ex.Message, dlg.Title)
        Finally
            ' Runs on both paths. After the Close above, a second Close on the same StreamWriter
            ' has no further effect; after an exception, this is the call that flushes and
            ' releases the file.
            If SW IsNot Nothing Then SW.Close()
        End Try

    End Sub
End Class
