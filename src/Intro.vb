' Runs the pre-match setup screen. Two loaders read comma-separated .gps team files, fill a
' starters grid of 11 rows and a bench grid of 6 rows for each side in the team's colours, and
' then reveal that side's controls. The substitution buttons swap a starter with a bench player by
' exchanging all three cells of each row. Double-clicking a bench name toggles a leading "-"
' scratch marker, and a marked player cannot be swapped in. Once both teams are loaded, the start
' button copies the visiting lineup and any first-leg scores into shared fields and opens the
' match form. The raw field arrays hraw and vraw stay in memory after loading because the
' second-leg checkbox reads them again.
Imports System.IO
''' <summary>
''' Hands data to the forms it opens through shared fields declared outside this class: hraw, vraw,
''' craw, edittype, the vplayer fields, vteamname and the leg totals. Each of these is filled before
''' the target form is shown.
''' </summary>
Public Class Intro
    ''' <summary>
    ''' Sets up the starting state of the screen. Team-dependent controls are revealed later by the
    ''' loaders, not here.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Grows the client area when needed so that Label2 and a 2-pixel margin fit, and never
        ' shrinks it. For example, a height of 300 with Label2.Bottom at 320 becomes 322, while a
        ' height of 400 stays 400.
        Me.ClientSize = New Size(Me.ClientSize.Width, Math.Max(Me.ClientSize.Height, Label2.Bottom + 2))
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
        ' If ComboBox3 starts with no selection, setting index 0 raises its SelectedIndexChanged
        ' event. ComboBox3_SelectedIndexChanged then applies the index-0 bold styling before any
        ' team is loaded.
        ComboBox3.SelectedIndex = 0
        ' subs starts on its third entry, while the other lists start on their first.
        subs.SelectedIndex = 2
        vcontrol.SelectedIndex = 0
        hcontrol.SelectedIndex = 0
        ' The menu text mirrors the saved Presound setting. Menu_Sound_Click decides which way to
        ' toggle by reading this text, so the text and the setting must start in step.
        If My.Settings.Presound Then
            Menu_Sound.Text = "SOUND ON"
        Else
            Menu_Sound.Text = "SOUND OFF"
        End If
    End Sub

    ''' <summary>
    ''' Loads the home team. The file must hold at least 70 comma-separated fields (indexes 0 to 69)
    ''' with numeric colour fields, or the indexing and CInt calls below throw. Starter and bench
    ''' entries are triplets in position, name, rating order.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'open file browser and dialog box to select home team
        Dim contents As String = ""
        OpenFileDialog2.Title = "Please Select a Team"
        ' FileName is cleared first so that a cancelled dialog leaves an empty path. File.Exists
        ' rejects an empty path, so cancelling makes the handler do nothing.
        OpenFileDialog2.FileName = ""
        OpenFileDialog2.InitialDirectory = "C:\GoalProSoccer\"
        OpenFileDialog2.Filter = "Goal Pro Team Files (.gps) | *.gps"
        OpenFileDialog2.ShowDialog()
        Dim path As String = OpenFileDialog2.FileName
        If File.Exists(path) Then
            Dim ext As String
            ext = IO.Path.GetExtension(path)
            ' A file with any other extension falls through to Exit Sub, and the screen stays as
            ' it was.
            If ext = ".gps" Then
                'add text lines to string
                Dim objReader As New System.IO.StreamReader(path)
                If File.Exists(path) Then
                    ' Lines are appended with no separator, so line breaks in the file carry no
                    ' meaning and only commas delimit fields. A field broken across two lines is
                    ' rejoined, and two fields on separate lines with no comma between them merge
                    ' into one.
                    Do While objReader.Peek() <> -1
                        contents = contents & objReader.ReadLine()
                    Loop
                    ' Label4 receives the joined raw text of the whole file.
                    Label4.Text = contents
                    objReader.Close()
                Else
                    MsgBox("File Does Not Exist")
                End If
                Dim tcnt As Integer = 0
                'separate string into variables off commas
                hraw = contents.Split(",")
                For tcnt = 0 To UBound(hraw)
                Next

                ' Field 2 acts as a flag. "0" shows field 0 alone as the name, and any other value
                ' appends field 1 after a space. For example, fields "Alpha", "Rovers", "1"
                ' display as "Alpha Rovers", while "Alpha", "Rovers", "0" display as "Alpha".
                If hraw(2) = "0" Then
                    homename.Text = hraw(0)
                Else
                    homename.Text = hraw(0) & " " & hraw(1)
                End If
                ' Team colours come from two RGB triplets: fields 9-11 give the text colour and
                ' fields 6-8 the background. Each component must lie in 0-255 for Color.FromArgb.
                ' Every grid cell below reuses these two label colours.
                homename.ForeColor = Color.FromArgb(CInt(hraw(9)), CInt(hraw(10)), CInt(hraw(11)))
                homename.BackColor = Color.FromArgb(CInt(hraw(6)), CInt(hraw(7)), CInt(hraw(8)))
                homename.Refresh()
                ' Shows field 13 followed by field 12 in brackets. For example, field 12 "X" and
                ' field 13 "Y" display as "Y - (X)".
                homelocale.Text = hraw(13) & " - (" & hraw(12) & ")"
                homelocale.Refresh()

                ' Fixed 15-pixel rows are set on the row template before any rows are added. Only
                ' rows created after this point take the template height, and user resizing is
                ' turned off so the height stays fixed.
                homestarters.AllowUserToResizeRows = False
                homestarters.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
                homestarters.RowTemplate.Height = 15
                homebench.AllowUserToResizeRows = False
                homebench.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
                homebench.RowTemplate.Height = 15

                ' Clearing both grids first makes a repeated load replace the lineup instead of
                ' appending a second one below it.
                homestarters.Rows.Clear()
                homebench.Rows.Clear()

                ' Each starter row takes three consecutive fields as position, name and rating,
                ' starting at field 19. Row k uses fields 19+3k to 21+3k, so row 0 takes 19-21 and
                ' row 10 takes 49-51. The swap and start buttons read cells 0, 1 and 2 in this
                ' same order.
                Dim row() As String = {hraw(19), hraw(20), hraw(21)}
                homestarters.Rows.Add(row)
                row = {hraw(22), hraw(23), hraw(24)}
                homestarters.Rows.Add(row)
                row = {hraw(25), hraw(26), hraw(27)}
                homestarters.Rows.Add(row)
                row = {hraw(28), hraw(29), hraw(30)}
                homestarters.Rows.Add(row)
                row = {hraw(31), hraw(32), hraw(33)}
                homestarters.Rows.Add(row)
                row = {hraw(34), hraw(35), hraw(36)}
                homestarters.Rows.Add(row)
                row = {hraw(37), hraw(38), hraw(39)}
                homestarters.Rows.Add(row)
                row = {hraw(40), hraw(41), hraw(42)}
                homestarters.Rows.Add(row)
                row = {hraw(43), hraw(44), hraw(45)}
                homestarters.Rows.Add(row)
                row = {hraw(46), hraw(47), hraw(48)}
                homestarters.Rows.Add(row)
                row = {hraw(49), hraw(50), hraw(51)}
                homestarters.Rows.Add(row)

                ' Every starter cell gets the team's background and text colours as a per-cell
                ' style, so the grid's default style does not show through.
                homestarters.Rows(0).Cells(0).Style.BackColor = homename.BackColor
                homestarters.Rows(0).Cells(0).Style.ForeColor = homename.ForeColor
                homestarters.Rows(0).Cells(1).Style.BackColor = homename.BackColor
                homestarters.Rows(0).Cells(1).Style.ForeColor = homename.ForeColor
                homestarters.Rows(0).Cells(2).Style.BackColor = homename.BackColor
                homestarters.Rows(0).Cells(2).Style.ForeColor = homename.ForeColor

                homestarters.Rows(1).Cells(0).Style.BackColor = homename.BackColor
                homestarters.Rows(1).Cells(0).Style.ForeColor = homename.ForeColor
                homestarters.Rows(1).Cells(1).Style.BackColor = homename.BackColor
                homestarters.Rows(1).Cells(1).Style.ForeColor = homename.ForeColor
                homestarters.Rows(1).Cells(2).Style.BackColor = homename.BackColor
                homestarters.Rows(1).Cells(2).Style.ForeColor = homename.ForeColor

                homestarters.Rows(2).Cells(0).Style.BackColor = homename.BackColor
                homestarters.Rows(2).Cells(0).Style.ForeColor = homename.ForeColor
                homestarters.Rows(2).Cells(1).Style.BackColor = homename.BackColor
                homestarters.Rows(2).Cells(1).Style.ForeColor = homename.ForeColor
                homestarters.Rows(2).Cells(2).Style.BackColor = homename.BackColor
                homestarters.Rows(2).Cells(2).Style.ForeColor = homename.ForeColor

                homestarters.Rows(3).Cells(0).Style.BackColor = homename.BackColor
                homestarters.Rows(3).Cells(0).Style.ForeColor = homename.ForeColor
                homestarters.Rows(3).Cells(1).Style.BackColor = homename.BackColor
                homestarters.Rows(3).Cells(1).Style.ForeColor = homename.ForeColor
                homestarters.Rows(3).Cells(2).Style.BackColor = homename.BackColor
                homestarters.Rows(3).Cells(2).Style.ForeColor = homename.ForeColor

                homestarters.Rows(4).Cells(0).Style.BackColor = homename.BackColor
                homestarters.Rows(4).Cells(0).Style.ForeColor = homename.ForeColor
                homestarters.Rows(4).Cells(1).Style.BackColor = homename.BackColor
                homestarters.Rows(4).Cells(1).Style.ForeColor = homename.ForeColor
                homestarters.Rows(4).Cells(2).Style.BackColor = homename.BackColor
                homestarters.Rows(4).Cells(2).Style.ForeColor = homename.ForeColor

                homestarters.Rows(5).Cells(0).Style.BackColor = homename.BackColor
                homestarters.Rows(5).Cells(0).Style.ForeColor = homename.ForeColor
                homestarters.Rows(5).Cells(1).Style.BackColor = homename.BackColor
                homestarters.Rows(5).Cells(1).Style.ForeColor = homename.ForeColor
                homestarters.Rows(5).Cells(2).Style.BackColor = homename.BackColor
                homestarters.Rows(5).Cells(2).Style.ForeColor = homename.ForeColor

                homestarters.Rows(6).Cells(0).Style.BackColor = homename.BackColor
                homestarters.Rows(6).Cells(0).Style.ForeColor = homename.ForeColor
                homestarters.Rows(6).Cells(1).Style.BackColor = homename.BackColor
                homestarters.Rows(6).Cells(1).Style.ForeColor = homename.ForeColor
                homestarters.Rows(6).Cells(2).Style.BackColor = homename.BackColor
                homestarters.Rows(6).Cells(2).Style.ForeColor = homename.ForeColor

                homestarters.Rows(7).Cells(0).Style.BackColor = homename.BackColor
                homestarters.Rows(7).Cells(0).Style.ForeColor = homename.ForeColor
                homestarters.Rows(7).Cells(1).Style.BackColor = homename.BackColor
                homestarters.Rows(7).Cells(1).Style.ForeColor = homename.ForeColor
                homestarters.Rows(7).Cells(2).Style.BackColor = homename.BackColor
                homestarters.Rows(7).Cells(2).Style.ForeColor = homename.ForeColor

                homestarters.Rows(8).Cells(0).Style.BackColor = homename.BackColor
                homestarters.Rows(8).Cells(0).Style.ForeColor = homename.ForeColor
                homestarters.Rows(8).Cells(1).Style.BackColor = homename.BackColor
                homestarters.Rows(8).Cells(1).Style.ForeColor = homename.ForeColor
                homestarters.Rows(8).Cells(2).Style.BackColor = homename.BackColor
                homestarters.Rows(8).Cells(2).Style.ForeColor = homename.ForeColor

                homestarters.Rows(9).Cells(0).Style.BackColor = homename.BackColor
                homestarters.Rows(9).Cells(0).Style.ForeColor = homename.ForeColor
                homestarters.Rows(9).Cells(1).Style.BackColor = homename.BackColor
                homestarters.Rows(9).Cells(1).Style.ForeColor = homename.ForeColor
                homestarters.Rows(9).Cells(2).Style.BackColor = homename.BackColor
                homestarters.Rows(9).Cells(2).Style.ForeColor = homename.ForeColor

                homestarters.Rows(10).Cells(0).Style.BackColor = homename.BackColor
                homestarters.Rows(10).Cells(0).Style.ForeColor = homename.ForeColor
                homestarters.Rows(10).Cells(1).Style.BackColor = homename.BackColor
                homestarters.Rows(10).Cells(1).Style.ForeColor = homename.ForeColor
                homestarters.Rows(10).Cells(2).Style.BackColor = homename.BackColor
                homestarters.Rows(10).Cells(2).Style.ForeColor = homename.ForeColor

                ' The six bench rows continue the same triplet layout from field 52. Bench row j
                ' uses fields 52+3j to 54+3j, ending at fields 67-69 for row 5, which is the last
                ' field the file must supply.
                row = {hraw(52), hraw(53), hraw(54)}
                homebench.Rows.Add(row)
                row = {hraw(55), hraw(56), hraw(57)}
                homebench.Rows.Add(row)
                row = {hraw(58), hraw(59), hraw(60)}
                homebench.Rows.Add(row)
                row = {hraw(61), hraw(62), hraw(63)}
                homebench.Rows.Add(row)
                row = {hraw(64), hraw(65), hraw(66)}
                homebench.Rows.Add(row)
                row = {hraw(67), hraw(68), hraw(69)}
                homebench.Rows.Add(row)

                ' Bench cells take the same team colours as the starters, so both grids look alike
                ' until a row is selected.
                homebench.Rows(0).Cells(0).Style.BackColor = homename.BackColor
                homebench.Rows(0).Cells(0).Style.ForeColor = homename.ForeColor
                homebench.Rows(0).Cells(1).Style.BackColor = homename.BackColor
                homebench.Rows(0).Cells(1).Style.ForeColor = homename.ForeColor
                homebench.Rows(0).Cells(2).Style.BackColor = homename.BackColor
                homebench.Rows(0).Cells(2).Style.ForeColor = homename.ForeColor

                homebench.Rows(1).Cells(0).Style.BackColor = homename.BackColor
                homebench.Rows(1).Cells(0).Style.ForeColor = homename.ForeColor
                homebench.Rows(1).Cells(1).Style.BackColor = homename.BackColor
                homebench.Rows(1).Cells(1).Style.ForeColor = homename.ForeColor
                homebench.Rows(1).Cells(2).Style.BackColor = homename.BackColor
                homebench.Rows(1).Cells(2).Style.ForeColor = homename.ForeColor

                homebench.Rows(2).Cells(0).Style.BackColor = homename.BackColor
                homebench.Rows(2).Cells(0).Style.ForeColor = homename.ForeColor
                homebench.Rows(2).Cells(1).Style.BackColor = homename.BackColor
                homebench.Rows(2).Cells(1).Style.ForeColor = homename.ForeColor
                homebench.Rows(2).Cells(2).Style.BackColor = homename.BackColor
                homebench.Rows(2).Cells(2).Style.ForeColor = homename.ForeColor

                homebench.Rows(3).Cells(0).Style.BackColor = homename.BackColor
                homebench.Rows(3).Cells(0).Style.ForeColor = homename.ForeColor
                homebench.Rows(3).Cells(1).Style.BackColor = homename.BackColor
                homebench.Rows(3).Cells(1).Style.ForeColor = homename.ForeColor
                homebench.Rows(3).Cells(2).Style.BackColor = homename.BackColor
                homebench.Rows(3).Cells(2).Style.ForeColor = homename.ForeColor

                homebench.Rows(4).Cells(0).Style.BackColor = homename.BackColor
                homebench.Rows(4).Cells(0).Style.ForeColor = homename.ForeColor
                homebench.Rows(4).Cells(1).Style.BackColor = homename.BackColor
                homebench.Rows(4).Cells(1).Style.ForeColor = homename.ForeColor
                homebench.Rows(4).Cells(2).Style.BackColor = homename.BackColor
                homebench.Rows(4).Cells(2).Style.ForeColor = homename.ForeColor

                homebench.Rows(5).Cells(0).Style.BackColor = homename.BackColor
                homebench.Rows(5).Cells(0).Style.ForeColor = homename.ForeColor
                homebench.Rows(5).Cells(1).Style.BackColor = homename.BackColor
                homebench.Rows(5).Cells(1).Style.ForeColor = homename.ForeColor
                homebench.Rows(5).Cells(2).Style.BackColor = homename.BackColor
                homebench.Rows(5).Cells(2).Style.ForeColor = homename.ForeColor

                ' The grid indexer here is (column, row), so each group of six lines covers
                ' columns 0-2 of one row. Selection colours are the team colours swapped, so a
                ' selected cell shows the text colour as its background and stands out from
                ' unselected cells.
                homestarters(0, 0).Style.SelectionBackColor = homename.ForeColor
                homestarters(0, 0).Style.SelectionForeColor = homename.BackColor
                homestarters(1, 0).Style.SelectionBackColor = homename.ForeColor
                homestarters(1, 0).Style.SelectionForeColor = homename.BackColor
                homestarters(2, 0).Style.SelectionBackColor = homename.ForeColor
                homestarters(2, 0).Style.SelectionForeColor = homename.BackColor
                homestarters(0, 1).Style.SelectionBackColor = homename.ForeColor
                homestarters(0, 1).Style.SelectionForeColor = homename.BackColor
                homestarters(1, 1).Style.SelectionBackColor = homename.ForeColor
                homestarters(1, 1).Style.SelectionForeColor = homename.BackColor
                homestarters(2, 1).Style.SelectionBackColor = homename.ForeColor
                homestarters(2, 1).Style.SelectionForeColor = homename.BackColor
                homestarters(0, 2).Style.SelectionBackColor = homename.ForeColor
                homestarters(0, 2).Style.SelectionForeColor = homename.BackColor
                homestarters(1, 2).Style.SelectionBackColor = homename.ForeColor
                homestarters(1, 2).Style.SelectionForeColor = homename.BackColor
                homestarters(2, 2).Style.SelectionBackColor = homename.ForeColor
                homestarters(2, 2).Style.SelectionForeColor = homename.BackColor
                homestarters(0, 3).Style.SelectionBackColor = homename.ForeColor
                homestarters(0, 3).Style.SelectionForeColor = homename.BackColor
                homestarters(1, 3).Style.SelectionBackColor = homename.ForeColor
                homestarters(1, 3).Style.SelectionForeColor = homename.BackColor
                homestarters(2, 3).Style.SelectionBackColor = homename.ForeColor
                homestarters(2, 3).Style.SelectionForeColor = homename.BackColor
                homestarters(0, 4).Style.SelectionBackColor = homename.ForeColor
                homestarters(0, 4).Style.SelectionForeColor = homename.BackColor
                homestarters(1, 4).Style.SelectionBackColor = homename.ForeColor
                homestarters(1, 4).Style.SelectionForeColor = homename.BackColor
                homestarters(2, 4).Style.SelectionBackColor = homename.ForeColor
                homestarters(2, 4).Style.SelectionForeColor = homename.BackColor
                homestarters(0, 5).Style.SelectionBackColor = homename.ForeColor
                homestarters(0, 5).Style.SelectionForeColor = homename.BackColor
                homestarters(1, 5).Style.SelectionBackColor = homename.ForeColor
                homestarters(1, 5).Style.SelectionForeColor = homename.BackColor
                homestarters(2, 5).Style.SelectionBackColor = homename.ForeColor
                homestarters(2, 5).Style.SelectionForeColor = homename.BackColor

                ' Bench selection colours are swapped the same way for all three columns of rows
                ' 0-5.
                homebench(0, 0).Style.SelectionBackColor = homename.ForeColor
                homebench(0, 0).Style.SelectionForeColor = homename.BackColor
                homebench(1, 0).Style.SelectionBackColor = homename.ForeColor
                homebench(1, 0).Style.SelectionForeColor = homename.BackColor
                homebench(2, 0).Style.SelectionBackColor = homename.ForeColor
                homebench(2, 0).Style.SelectionForeColor = homename.BackColor
                homebench(0, 1).Style.SelectionBackColor = homename.ForeColor
                homebench(0, 1).Style.SelectionForeColor = homename.BackColor
                homebench(1, 1).Style.SelectionBackColor = homename.ForeColor
                homebench(1, 1).Style.SelectionForeColor = homename.BackColor
                homebench(2, 1).Style.SelectionBackColor = homename.ForeColor
                homebench(2, 1).Style.SelectionForeColor = homename.BackColor
                homebench(0, 2).Style.SelectionBackColor = homename.ForeColor
                homebench(0, 2).Style.SelectionForeColor = homename.BackColor
                homebench(1, 2).Style.SelectionBackColor = homename.ForeColor
                homebench(1, 2).Style.SelectionForeColor = homename.BackColor
                homebench(2, 2).Style.SelectionBackColor = homename.ForeColor
                homebench(2, 2).Style.SelectionForeColor = homename.BackColor
                homebench(0, 3).Style.SelectionBackColor = homename.ForeColor
                homebench(0, 3).Style.SelectionForeColor = homename.BackColor
                homebench(1, 3).Style.SelectionBackColor = homename.ForeColor
                homebench(1, 3).Style.SelectionForeColor = homename.BackColor
                homebench(2, 3).Style.SelectionBackColor = homename.ForeColor
                homebench(2, 3).Style.SelectionForeColor = homename.BackColor
                homebench(0, 4).Style.SelectionBackColor = homename.ForeColor
                homebench(0, 4).Style.SelectionForeColor = homename.BackColor
                homebench(1, 4).Style.SelectionBackColor = homename.ForeColor
                homebench(1, 4).Style.SelectionForeColor = homename.BackColor
                homebench(2, 4).Style.SelectionBackColor = homename.ForeColor
                homebench(2, 4).Style.SelectionForeColor = homename.BackColor
                homebench(0, 5).Style.SelectionBackColor = homename.ForeColor
                homebench(0, 5).Style.SelectionForeColor = homename.BackColor
                homebench(1, 5).Style.SelectionBackColor = homename.ForeColor
                homebench(1, 5).Style.SelectionForeColor = homename.BackColor
                homebench(2, 5).Style.SelectionBackColor = homename.ForeColor
                homebench(2, 5).Style.SelectionForeColor = homename.BackColor

                ' Starter rows 6-10 get their selection colours here, after the bench. Together
                ' with the starter block above, all eleven starter rows are covered.
                homestarters(0, 6).Style.SelectionBackColor = homename.ForeColor
                homestarters(0, 6).Style.SelectionForeColor = homename.BackColor
                homestarters(1, 6).Style.SelectionBackColor = homename.ForeColor
                homestarters(1, 6).Style.SelectionForeColor = homename.BackColor
                homestarters(2, 6).Style.SelectionBackColor = homename.ForeColor
                homestarters(2, 6).Style.SelectionForeColor = homename.BackColor
                homestarters(0, 7).Style.SelectionBackColor = homename.ForeColor
                homestarters(0, 7).Style.SelectionForeColor = homename.BackColor
                homestarters(1, 7).Style.SelectionBackColor = homename.ForeColor
                homestarters(1, 7).Style.SelectionForeColor = homename.BackColor
                homestarters(2, 7).Style.SelectionBackColor = homename.ForeColor
                homestarters(2, 7).Style.SelectionForeColor = homename.BackColor
                homestarters(0, 8).Style.SelectionBackColor = homename.ForeColor
                homestarters(0, 8).Style.SelectionForeColor = homename.BackColor
                homestarters(1, 8).Style.SelectionBackColor = homename.ForeColor
                homestarters(1, 8).Style.SelectionForeColor = homename.BackColor
                homestarters(2, 8).Style.SelectionBackColor = homename.ForeColor
                homestarters(2, 8).Style.SelectionForeColor = homename.BackColor
                homestarters(0, 9).Style.SelectionBackColor = homename.ForeColor
                homestarters(0, 9).Style.SelectionForeColor = homename.BackColor
                homestarters(1, 9).Style.SelectionBackColor = homename.ForeColor
                homestarters(1, 9).Style.SelectionForeColor = homename.BackColor
                homestarters(2, 9).Style.SelectionBackColor = homename.ForeColor
                homestarters(2, 9).Style.SelectionForeColor = homename.BackColor
                homestarters(0, 10).Style.SelectionBackColor = homename.ForeColor
                homestarters(0, 10).Style.SelectionForeColor = homename.BackColor
                homestarters(1, 10).Style.SelectionBackColor = homename.ForeColor
                homestarters(1, 10).Style.SelectionForeColor = homename.BackColor
                homestarters(2, 10).Style.SelectionBackColor = homename.ForeColor
                homestarters(2, 10).Style.SelectionForeColor = homename.BackColor

                ' Clears the default bench selection before the current cell is moved to the last
                ' bench row further down.
                homebench.ClearSelection()

                ' Reveals the home-side labels, rating boxes, control list and the home
                ' substitution button. In this form's code these stay hidden until a home file has
                ' loaded.
                Label1.Visible = True
                Label3.Visible = True
                Label6.Visible = True
                Label7.Visible = True
                Label8.Visible = True
                ' Fields 15 to 18 fill the four home boxes in order: 15 goes to home_ho, 16 to
                ' home_ro, 17 to home_hd and 18 to home_rd. ComboBox3 later decides which pair of
                ' these is shown in bold.
                home_ho.Text = hraw(15)
                home_ro.Text = hraw(16)
                home_hd.Text = hraw(17)
                home_rd.Text = hraw(18)
                home_ho.Visible = True
                home_ro.Visible = True
                home_hd.Visible = True
                hcontrol.Visible = True
                home_rd.Visible = True
                Button4.Visible = True
                homename.Visible = True
                homelocale.Visible = True
                homebench.Visible = True
                homestarters.Visible = True
                Label2.Visible = True
                ' Puts the cursor on column 0 of bench row 5. This is the only bench row that
                ' Button4_Click lets pair with starter row 0, and setting it gives the bench grid
                ' a CurrentRow for the swap button to read.
                homebench.CurrentCell = homebench(0, 5)

                ' Field 3 is shown in homleg. Both first-leg score boxes are reset to "0" whenever
                ' either team loads.
                homleg.Text = hraw(3)
                vislegonescore.Text = "0"
                homlegonescore.Text = "0"

                ' In this form's code, Button4 is made visible only by this loader and Button5
                ' only by the visitor loader. This test therefore passes once both teams are
                ' loaded, in either order, and it unlocks the start button and the second-leg
                ' option.
                If Button4.Visible And Button5.Visible Then
                    Button3.Enabled = True
                    secondleg.Visible = True

                    vislegonescore.Text = "0"
                    homlegonescore.Text = "0"

                End If
            Else
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swaps the selected home starter with the selected bench player. Both grids need a current
    ''' row; the home loader sets the bench one.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim hstplayer, bnchrate, bnchplayer As String
        Dim hstpos, bnchpos As String
        Dim hstrate As String
        Dim hstloc As Integer = homestarters.CurrentRow.Index
        Dim bnchloc As Integer = homebench.CurrentRow.Index

        ' The first character of the bench name decides whether the player can come on. A leading
        ' space, an empty name, or the "-" scratch marker added by homebench_CellDoubleClick all
        ' stop the swap.
        Dim initial As String = Mid(homebench.Rows(bnchloc).Cells(1).Value, 1, 1)

        ' get player names and positions from cursor locations in both

        If initial = " " Or initial = "" Or initial = "-" Then
            Exit Sub

        End If
        ' Starter row 0 and bench row 5 pair only with each other. For example, starter 0 with
        ' bench 2 exits, and starter 3 with bench 5 exits. Starter 0 with bench 5 swaps, and so
        ' does starter 3 with bench 2.
        If hstloc = 0 And bnchloc <> 5 Then
            Exit Sub
        ElseIf hstloc <> 0 And bnchloc = 5 Then
            Exit Sub
        Else


            ' All six values are read into locals before any cell is written, so neither side is
            ' overwritten before it is copied. Position, name and rating always move together as
            ' one unit.
            hstpos = homestarters.Rows(hstloc).Cells(0).Value
            hstplayer = homestarters.Rows(hstloc).Cells(1).Value
            hstrate = homestarters.Rows(hstloc).Cells(2).Value
            bnchplayer = homebench.Rows(bnchloc).Cells(1).Value
            bnchrate = homebench.Rows(bnchloc).Cells(2).Value
            bnchpos = homebench.Rows(bnchloc).Cells(0).Value
            'swap starter and reserve 

            homestarters.Rows(hstloc).Cells(1).Value = bnchplayer
            homestarters.Rows(hstloc).Cells(2).Value = bnchrate
            homestarters.Rows(hstloc).Cells(0).Value = bnchpos
            ' The outgoing starter lands on the bench in the incoming player's row. Swapping the
            ' same two rows again restores the original lineup.
            homebench.Rows(bnchloc).Cells(0).Value = hstpos
            homebench.Rows(bnchloc).Cells(1).Value = hstplayer
            homebench.Rows(bnchloc).Cells(2).Value = hstrate
        End If
    End Sub


    ''' <summary>
    ''' Acts on CurrentRow. The clicks that make up the double-click have already moved the current
    ''' row to the clicked one, so double-clicking any column toggles the name in column 1.
    ''' </summary>
    Private Sub homebench_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles homebench.CellDoubleClick
        'this routine allows the appropriate bench player to be scratched by double clicking the cell they are in
        Dim bnchloc As Integer = homebench.CurrentRow.Index
        Dim Fullname, initial As String
        Fullname = homebench.Rows(bnchloc).Cells(1).Value
        ' Mid takes the first character, or an empty string when the name is empty.
        initial = Mid(Fullname, 1, 1)
        ' Blank and empty names are left untouched. A name starting with "-" is restored, and any
        ' other name is scratched, so a second double-click returns a name to its original text.
        If initial = " " Or initial = "" Or initial = "-" Then
            If initial = "-" Then
                ' Removing the first character undoes the prefix. For example, "-Player" becomes
                ' "Player".
                Fullname = Fullname.Remove(0, 1)
                homebench.Rows(bnchloc).Cells(1).Value = Fullname
                ' The restored name is drawn bold at 8.25 points rather than reverting to the
                ' grid's default font.
                homebench.Rows(bnchloc).Cells(1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Bold)
            End If
        Else
            ' The swap button checks the "-" prefix, not the strikeout font, so the marker must
            ' stay in the cell value. The font only makes the scratch visible.
            homebench.Rows(bnchloc).Cells(1).Value = "-" & Fullname
            homebench.Rows(bnchloc).Cells(1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
        End If
    End Sub

    ''' <summary>
    ''' Loads the visiting team using the same file layout and steps as Button1_Click. The raw text
    ''' goes to Label5, the fields to vraw, and the results to the visitor grids and controls.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim contents As String = ""
        OpenFileDialog1.Title = "Please Select a Team"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.InitialDirectory = "C:\GoalProSoccer\"
        OpenFileDialog1.Filter = "Goal Pro Team Files (.gps) | *.gps"
        OpenFileDialog1.ShowDialog()
        Dim path As String = OpenFileDialog1.FileName
        If File.Exists(path) Then
            Dim ext As String
            ext = IO.Path.GetExtension(path)
            If ext = ".gps" Then
                'add text lines to string
                Dim objReader1 As New System.IO.StreamReader(path)
                If File.Exists(path) Then
                    Do While objReader1.Peek() <> -1
                        contents = contents & objReader1.ReadLine()
                    Loop
                    Label5.Text = contents
                    objReader1.Close()
                Else
                    MsgBox("File Does Not Exist")
                End If
                Dim tcnt As Integer = 0
                ' Here the grids are cleared before the fields are split, unlike the home loader.
                ' The effect is the same: any earlier visiting lineup is replaced.
                visitorstarters.Rows.Clear()
                visitorbench.Rows.Clear()
                'separate string into variables off commas
                vraw = contents.Split(",")
                For tcnt = 0 To UBound(vraw)
                Next

                ' The same field-2 flag decides whether field 1 is appended to the visiting name.
                If vraw(2) = "0" Then
                    visitorname.Text = vraw(0)
                Else
                    visitorname.Text = vraw(0) & " " & vraw(1)

                End If
                ' Fields 9-11 give the text colour and fields 6-8 the background, each component
                ' in 0-255.
                visitorname.ForeColor = Color.FromArgb(CInt(vraw(9)), CInt(vraw(10)), CInt(vraw(11)))
                visitorname.BackColor = Color.FromArgb(CInt(vraw(6)), CInt(vraw(7)), CInt(vraw(8)))
                visitorname.Refresh()
                visitorlocale.Text = vraw(13) & " - (" & vraw(12) & ")"
                visitorlocale.Refresh()

                ' Row height is fixed on the template here, before the rows below are added, so
                ' they take the 15-pixel height.
                visitorstarters.AllowUserToResizeRows = False
                visitorstarters.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
                visitorstarters.RowTemplate.Height = 15
                visitorbench.AllowUserToResizeRows = False
                visitorbench.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
                visitorbench.RowTemplate.Height = 15

                ' Visiting starter row k uses fields 19+3k to 21+3k as position, name and rating,
                ' the same layout the home loader uses.
                Dim row() As String = {vraw(19), vraw(20), vraw(21)}
                visitorstarters.Rows.Add(row)
                row = {vraw(22), vraw(23), vraw(24)}
                visitorstarters.Rows.Add(row)
                row = {vraw(25), vraw(26), vraw(27)}
                visitorstarters.Rows.Add(row)
                row = {vraw(28), vraw(29), vraw(30)}
                visitorstarters.Rows.Add(row)
                row = {vraw(31), vraw(32), vraw(33)}
                visitorstarters.Rows.Add(row)
                row = {vraw(34), vraw(35), vraw(36)}
                visitorstarters.Rows.Add(row)
                row = {vraw(37), vraw(38), vraw(39)}
                visitorstarters.Rows.Add(row)
                row = {vraw(40), vraw(41), vraw(42)}
                visitorstarters.Rows.Add(row)
                row = {vraw(43), vraw(44), vraw(45)}
                visitorstarters.Rows.Add(row)
                row = {vraw(46), vraw(47), vraw(48)}
                visitorstarters.Rows.Add(row)
                row = {vraw(49), vraw(50), vraw(51)}
                visitorstarters.Rows.Add(row)

                ' Every visiting starter cell takes the visitor label's colours as its own style.
                visitorstarters.Rows(0).Cells(0).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(0).Cells(0).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(0).Cells(1).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(0).Cells(1).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(0).Cells(2).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(0).Cells(2).Style.ForeColor = visitorname.ForeColor

                visitorstarters.Rows(1).Cells(0).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(1).Cells(0).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(1).Cells(1).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(1).Cells(1).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(1).Cells(2).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(1).Cells(2).Style.ForeColor = visitorname.ForeColor

                visitorstarters.Rows(2).Cells(0).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(2).Cells(0).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(2).Cells(1).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(2).Cells(1).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(2).Cells(2).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(2).Cells(2).Style.ForeColor = visitorname.ForeColor

                visitorstarters.Rows(3).Cells(0).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(3).Cells(0).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(3).Cells(1).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(3).Cells(1).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(3).Cells(2).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(3).Cells(2).Style.ForeColor = visitorname.ForeColor

                visitorstarters.Rows(4).Cells(0).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(4).Cells(0).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(4).Cells(1).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(4).Cells(1).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(4).Cells(2).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(4).Cells(2).Style.ForeColor = visitorname.ForeColor

                visitorstarters.Rows(5).Cells(0).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(5).Cells(0).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(5).Cells(1).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(5).Cells(1).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(5).Cells(2).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(5).Cells(2).Style.ForeColor = visitorname.ForeColor

                visitorstarters.Rows(6).Cells(0).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(6).Cells(0).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(6).Cells(1).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(6).Cells(1).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(6).Cells(2).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(6).Cells(2).Style.ForeColor = visitorname.ForeColor

                visitorstarters.Rows(7).Cells(0).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(7).Cells(0).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(7).Cells(1).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(7).Cells(1).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(7).Cells(2).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(7).Cells(2).Style.ForeColor = visitorname.ForeColor

                visitorstarters.Rows(8).Cells(0).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(8).Cells(0).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(8).Cells(1).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(8).Cells(1).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(8).Cells(2).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(8).Cells(2).Style.ForeColor = visitorname.ForeColor

                visitorstarters.Rows(9).Cells(0).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(9).Cells(0).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(9).Cells(1).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(9).Cells(1).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(9).Cells(2).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(9).Cells(2).Style.ForeColor = visitorname.ForeColor

                visitorstarters.Rows(10).Cells(0).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(10).Cells(0).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(10).Cells(1).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(10).Cells(1).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Rows(10).Cells(2).Style.BackColor = visitorname.BackColor
                visitorstarters.Rows(10).Cells(2).Style.ForeColor = visitorname.ForeColor

                ' Visiting bench row j uses fields 52+3j to 54+3j, so the file again needs fields
                ' up to 69.
                row = {vraw(52), vraw(53), vraw(54)}
                visitorbench.Rows.Add(row)
                row = {vraw(55), vraw(56), vraw(57)}
                visitorbench.Rows.Add(row)
                row = {vraw(58), vraw(59), vraw(60)}
                visitorbench.Rows.Add(row)
                row = {vraw(61), vraw(62), vraw(63)}
                visitorbench.Rows.Add(row)
                row = {vraw(64), vraw(65), vraw(66)}
                visitorbench.Rows.Add(row)
                row = {vraw(67), vraw(68), vraw(69)}
                visitorbench.Rows.Add(row)

                ' Visiting bench cells get the same team colours as the visiting starters.
                visitorbench.Rows(0).Cells(0).Style.BackColor = visitorname.BackColor
                visitorbench.Rows(0).Cells(0).Style.ForeColor = visitorname.ForeColor
                visitorbench.Rows(0).Cells(1).Style.BackColor = visitorname.BackColor
                visitorbench.Rows(0).Cells(1).Style.ForeColor = visitorname.ForeColor
                visitorbench.Rows(0).Cells(2).Style.BackColor = visitorname.BackColor
                visitorbench.Rows(0).Cells(2).Style.ForeColor = visitorname.ForeColor

                visitorbench.Rows(1).Cells(0).Style.BackColor = visitorname.BackColor
                visitorbench.Rows(1).Cells(0).Style.ForeColor = visitorname.ForeColor
                visitorbench.Rows(1).Cells(1).Style.BackColor = visitorname.BackColor
                visitorbench.Rows(1).Cells(1).Style.ForeColor = visitorname.ForeColor
                visitorbench.Rows(1).Cells(2).Style.BackColor = visitorname.BackColor
                visitorbench.Rows(1).Cells(2).Style.ForeColor = visitorname.ForeColor

                visitorbench.Rows(2).Cells(0).Style.BackColor = visitorname.BackColor
                visitorbench.Rows(2).Cells(0).Style.ForeColor = visitorname.ForeColor
                visitorbench.Rows(2).Cells(1).Style.BackColor = visitorname.BackColor
                visitorbench.Rows(2).Cells(1).Style.ForeColor = visitorname.ForeColor
                visitorbench.Rows(2).Cells(2).Style.BackColor = visitorname.BackColor
                visitorbench.Rows(2).Cells(2).Style.ForeColor = visitorname.ForeColor

                visitorbench.Rows(3).Cells(0).Style.BackColor = visitorname.BackColor
                visitorbench.Rows(3).Cells(0).Style.ForeColor = visitorname.ForeColor
                visitorbench.Rows(3).Cells(1).Style.BackColor = visitorname.BackColor
                visitorbench.Rows(3).Cells(1).Style.ForeColor = visitorname.ForeColor
                visitorbench.Rows(3).Cells(2).Style.BackColor = visitorname.BackColor
                visitorbench.Rows(3).Cells(2).Style.ForeColor = visitorname.ForeColor

                visitorbench.Rows(4).Cells(0).Style.BackColor = visitorname.BackColor
                visitorbench.Rows(4).Cells(0).Style.ForeColor = visitorname.ForeColor
                visitorbench.Rows(4).Cells(1).Style.BackColor = visitorname.BackColor
                visitorbench.Rows(4).Cells(1).Style.ForeColor = visitorname.ForeColor
                visitorbench.Rows(4).Cells(2).Style.BackColor = visitorname.BackColor
                visitorbench.Rows(4).Cells(2).Style.ForeColor = visitorname.ForeColor

                visitorbench.Rows(5).Cells(0).Style.BackColor = visitorname.BackColor
                visitorbench.Rows(5).Cells(0).Style.ForeColor = visitorname.ForeColor
                visitorbench.Rows(5).Cells(1).Style.BackColor = visitorname.BackColor
                visitorbench.Rows(5).Cells(1).Style.ForeColor = visitorname.ForeColor
                visitorbench.Rows(5).Cells(2).Style.BackColor = visitorname.BackColor
                visitorbench.Rows(5).Cells(2).Style.ForeColor = visitorname.ForeColor

                ' Indexer order is (column, row). Selection colours invert the team colours so the
                ' selected cell stands out.
                visitorstarters(0, 0).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(0, 0).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(1, 0).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(1, 0).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(2, 0).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(2, 0).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(0, 1).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(0, 1).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(1, 1).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(1, 1).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(2, 1).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(2, 1).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(0, 2).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(0, 2).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(1, 2).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(1, 2).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(2, 2).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(2, 2).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(0, 3).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(0, 3).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(1, 3).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(1, 3).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(2, 3).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(2, 3).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(0, 4).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(0, 4).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(1, 4).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(1, 4).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(2, 4).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(2, 4).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(0, 5).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(0, 5).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(1, 5).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(1, 5).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(2, 5).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(2, 5).Style.SelectionForeColor = visitorname.BackColor

                ' Bench selection colours are inverted for all three columns of rows 0-5.
                visitorbench(0, 0).Style.SelectionBackColor = visitorname.ForeColor
                visitorbench(0, 0).Style.SelectionForeColor = visitorname.BackColor
                visitorbench(1, 0).Style.SelectionBackColor = visitorname.ForeColor
                visitorbench(1, 0).Style.SelectionForeColor = visitorname.BackColor
                visitorbench(2, 0).Style.SelectionBackColor = visitorname.ForeColor
                visitorbench(2, 0).Style.SelectionForeColor = visitorname.BackColor
                visitorbench(0, 1).Style.SelectionBackColor = visitorname.ForeColor
                visitorbench(0, 1).Style.SelectionForeColor = visitorname.BackColor
                visitorbench(1, 1).Style.SelectionBackColor = visitorname.ForeColor
                visitorbench(1, 1).Style.SelectionForeColor = visitorname.BackColor
                visitorbench(2, 1).Style.SelectionBackColor = visitorname.ForeColor
                visitorbench(2, 1).Style.SelectionForeColor = visitorname.BackColor
                visitorbench(0, 2).Style.SelectionBackColor = visitorname.ForeColor
                visitorbench(0, 2).Style.SelectionForeColor = visitorname.BackColor
                visitorbench(1, 2).Style.SelectionBackColor = visitorname.ForeColor
                visitorbench(1, 2).Style.SelectionForeColor = visitorname.BackColor
                visitorbench(2, 2).Style.SelectionBackColor = visitorname.ForeColor
                visitorbench(2, 2).Style.SelectionForeColor = visitorname.BackColor
                visitorbench(0, 3).Style.SelectionBackColor = visitorname.ForeColor
                visitorbench(0, 3).Style.SelectionForeColor = visitorname.BackColor
                visitorbench(1, 3).Style.SelectionBackColor = visitorname.ForeColor
                visitorbench(1, 3).Style.SelectionForeColor = visitorname.BackColor
                visitorbench(2, 3).Style.SelectionBackColor = visitorname.ForeColor
                visitorbench(2, 3).Style.SelectionForeColor = visitorname.BackColor
                visitorbench(0, 4).Style.SelectionBackColor = visitorname.ForeColor
                visitorbench(0, 4).Style.SelectionForeColor = visitorname.BackColor
                visitorbench(1, 4).Style.SelectionBackColor = visitorname.ForeColor
                visitorbench(1, 4).Style.SelectionForeColor = visitorname.BackColor
                visitorbench(2, 4).Style.SelectionBackColor = visitorname.ForeColor
                visitorbench(2, 4).Style.SelectionForeColor = visitorname.BackColor
                visitorbench(0, 5).Style.SelectionBackColor = visitorname.ForeColor
                visitorbench(0, 5).Style.SelectionForeColor = visitorname.BackColor
                visitorbench(1, 5).Style.SelectionBackColor = visitorname.ForeColor
                visitorbench(1, 5).Style.SelectionForeColor = visitorname.BackColor
                visitorbench(2, 5).Style.SelectionBackColor = visitorname.ForeColor
                visitorbench(2, 5).Style.SelectionForeColor = visitorname.BackColor

                ' Covers visiting starter rows 6-10, completing all eleven rows together with the
                ' block above.
                visitorstarters(0, 6).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(0, 6).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(1, 6).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(1, 6).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(2, 6).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(2, 6).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(0, 7).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(0, 7).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(1, 7).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(1, 7).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(2, 7).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(2, 7).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(0, 8).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(0, 8).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(1, 8).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(1, 8).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(2, 8).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(2, 8).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(0, 9).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(0, 9).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(1, 9).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(1, 9).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(2, 9).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(2, 9).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(0, 10).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(0, 10).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(1, 10).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(1, 10).Style.SelectionForeColor = visitorname.BackColor
                visitorstarters(2, 10).Style.SelectionBackColor = visitorname.ForeColor
                visitorstarters(2, 10).Style.SelectionForeColor = visitorname.BackColor

                ' Clears the default selection before the current cell is set to bench row 5
                ' below.
                visitorbench.ClearSelection()

                ' Reveals the visitor controls and Button5. Label1 and Label2 are shared with the
                ' home side, and either loader makes them visible.
                Label1.Visible = True
                Label13.Visible = True
                Label14.Visible = True
                Label15.Visible = True
                Label16.Visible = True
                Button5.Visible = True
                visitorname.Visible = True
                visitorlocale.Visible = True
                visitorbench.Visible = True
                visitorstarters.Visible = True

                ' Fields 15 to 18 fill road_ho, road_ro, road_hd and road_rd in that order.
                road_ho.Text = vraw(15)
                road_ro.Text = vraw(16)
                road_hd.Text = vraw(17)
                road_rd.Text = vraw(18)
                road_ho.Visible = True
                road_ro.Visible = True
                road_hd.Visible = True
                vcontrol.Visible = True
                road_rd.Visible = True
                Label2.Visible = True

                ' Field 3 is shown in visleg, and both first-leg scores are reset.
                visleg.Text = vraw(3)
                vislegonescore.Text = "0"
                homlegonescore.Text = "0"

                ' Column 0 of bench row 5 becomes current. This gives Button5_Click a CurrentRow
                ' and lands on the only row it pairs with starter row 0.
                visitorbench.CurrentCell = visitorbench(0, 5)

                ' Passes once both loaders have run, in either order, and unlocks the start button
                ' and the second-leg checkbox.
                If Button4.Visible And Button5.Visible Then
                    Button3.Enabled = True
                    secondleg.Visible = True

                    vislegonescore.Text = "0"
                    homlegonescore.Text = "0"

                End If
            Else
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Swaps the selected visiting starter and bench player under the same rules as Button4_Click.
    ''' Both grids need a current row.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click


        Dim vstplayer, vnchrate, vnchplayer As String
        Dim vstpos, vnchpos As String
        Dim vstrate As String
        Dim vstloc As Integer = visitorstarters.CurrentRow.Index
        Dim vnchloc As Integer = visitorbench.CurrentRow.Index

        ' A blank, empty or "-"-marked bench name blocks the substitution.
        Dim initial As String = Mid(visitorbench.Rows(vnchloc).Cells(1).Value, 1, 1)

        ' get player names and positions from cursor locations in both

        If initial = " " Or initial = "" Or initial = "-" Then
            Exit Sub

        End If
        ' Starter row 0 pairs only with bench row 5, and bench row 5 only with starter row 0. Any
        ' other combination of rows is allowed.
        If vstloc = 0 And vnchloc <> 5 Then
            Exit Sub
        ElseIf vstloc <> 0 And vnchloc = 5 Then
            Exit Sub
        Else


            ' All three values from each side are copied to locals first, so the swap loses
            ' nothing when the cells are overwritten.
            vstpos = visitorstarters.Rows(vstloc).Cells(0).Value
            vstplayer = visitorstarters.Rows(vstloc).Cells(1).Value
            vstrate = visitorstarters.Rows(vstloc).Cells(2).Value
            vnchplayer = visitorbench.Rows(vnchloc).Cells(1).Value
            vnchrate = visitorbench.Rows(vnchloc).Cells(2).Value
            vnchpos = visitorbench.Rows(vnchloc).Cells(0).Value
            'swap starter and reserve 

            visitorstarters.Rows(vstloc).Cells(1).Value = vnchplayer
            visitorstarters.Rows(vstloc).Cells(2).Value = vnchrate
            visitorstarters.Rows(vstloc).Cells(0).Value = vnchpos
            visitorbench.Rows(vnchloc).Cells(0).Value = vstpos
            visitorbench.Rows(vnchloc).Cells(1).Value = vstplayer
            visitorbench.Rows(vnchloc).Cells(2).Value = vstrate
        End If

    End Sub

    ''' <summary>
    ''' Toggles the "-" scratch marker on the current visiting bench row, the same way
    ''' homebench_CellDoubleClick does for the home side.
    ''' </summary>
    Private Sub visitorbench_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles visitorbench.CellDoubleClick
        'this routine allows the appropriate bench player to be scratched by double clicking the cell they are in
        Dim bnchloc As Integer = visitorbench.CurrentRow.Index
        Dim Fullname, initial As String
        Fullname = visitorbench.Rows(bnchloc).Cells(1).Value
        initial = Mid(Fullname, 1, 1)
        ' Blank and empty names are ignored. A "-" name is restored in bold, and any other name is
        ' prefixed with "-" and struck out.
        If initial = " " Or initial = "" Or initial = "-" Then
            If initial = "-" Then
                Fullname = Fullname.Remove(0, 1)
                visitorbench.Rows(bnchloc).Cells(1).Value = Fullname
                visitorbench.Rows(bnchloc).Cells(1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Bold)
            End If
        Else
            visitorbench.Rows(bnchloc).Cells(1).Value = "-" & Fullname
            visitorbench.Rows(bnchloc).Cells(1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
        End If
    End Sub

    ''' <summary>
    ''' End stops the whole application at once and closes every form without running their closing
    ''' handlers.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        End
    End Sub

    ''' <summary>
    ''' Starts the match. The loaders enable Button3 only when both teams are on screen.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim game As New Form2

        ' First-leg scores are copied only when the second-leg option is ticked. Otherwise the
        ' shared totals keep whatever they held before.
        If secondleg.Checked Then
            vislegonetotal = vislegonescore.Text
            homlegonetotal = homlegonescore.Text
        End If
        ' Copies the visiting starters into shared fields in current grid order, so substitutions
        ' made with Button5 carry into the match. Rows 0 and 10 pass only name and rating, while
        ' rows 1-9 also pass position. The home lineup is not copied here.
        vplayername1 = visitorstarters.Rows(0).Cells(1).Value
        vplayerrating1 = visitorstarters.Rows(0).Cells(2).Value
        vplayerposition2 = visitorstarters.Rows(1).Cells(0).Value
        vplayername2 = visitorstarters.Rows(1).Cells(1).Value
        vplayerrating2 = visitorstarters.Rows(1).Cells(2).Value
        vplayerposition3 = visitorstarters.Rows(2).Cells(0).Value
        vplayername3 = visitorstarters.Rows(2).Cells(1).Value
        vplayerrating3 = visitorstarters.Rows(2).Cells(2).Value
        vplayerposition4 = visitorstarters.Rows(3).Cells(0).Value
        vplayername4 = visitorstarters.Rows(3).Cells(1).Value
        vplayerrating4 = visitorstarters.Rows(3).Cells(2).Value
        vplayerposition5 = visitorstarters.Rows(4).Cells(0).Value
        vplayername5 = visitorstarters.Rows(4).Cells(1).Value
        vplayerrating5 = visitorstarters.Rows(4).Cells(2).Value
        vplayerposition6 = visitorstarters.Rows(5).Cells(0).Value
        vplayername6 = visitorstarters.Rows(5).Cells(1).Value
        vplayerrating6 = visitorstarters.Rows(5).Cells(2).Value
        vplayerposition7 = visitorstarters.Rows(6).Cells(0).Value
        vplayername7 = visitorstarters.Rows(6).Cells(1).Value
        vplayerrating7 = visitorstarters.Rows(6).Cells(2).Value
        vplayerposition8 = visitorstarters.Rows(7).Cells(0).Value
        vplayername8 = visitorstarters.Rows(7).Cells(1).Value
        vplayerrating8 = visitorstarters.Rows(7).Cells(2).Value
        vplayerposition9 = visitorstarters.Rows(8).Cells(0).Value
        vplayername9 = visitorstarters.Rows(8).Cells(1).Value
        vplayerrating9 = visitorstarters.Rows(8).Cells(2).Value
        vplayerposition10 = visitorstarters.Rows(9).Cells(0).Value
        vplayername10 = visitorstarters.Rows(9).Cells(1).Value
        vplayerrating10 = visitorstarters.Rows(9).Cells(2).Value
        vplayername11 = visitorstarters.Rows(10).Cells(1).Value
        vplayerrating11 = visitorstarters.Rows(10).Cells(2).Value

        ' visitorname.Text already includes the appended second name part when field 2 was not
        ' "0".
        vteamname = visitorname.Text

        ' Every shared field is filled before Show because the new form's Load handler runs during
        ' Show and may read them. The setup form is hidden, not closed, so it stays in memory.
        game.Show()
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Opens the team creator and hides this form, which stays loaded.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim creatorform As New Choosecreator
        creatorform.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Reads a team file the same way as the loaders but leaves this screen's grids unchanged. The
    ''' fields are stored for the edit form instead.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim contents As String = ""
        OpenFileDialog2.Title = "Please Select a Team"
        OpenFileDialog2.FileName = ""
        OpenFileDialog2.InitialDirectory = "C:\GoalProSoccer\"
        OpenFileDialog2.Filter = "Goal Pro Team Files (.gps) | *.gps"
        OpenFileDialog2.ShowDialog()
        Dim path As String = OpenFileDialog2.FileName
        If File.Exists(path) Then
            Dim ext As String
            ext = IO.Path.GetExtension(path)
            If ext = ".gps" Then
                Dim objReader As New System.IO.StreamReader(path)
                If File.Exists(path) Then
                    Do While objReader.Peek() <> -1
                        contents = contents & objReader.ReadLine()
                    Loop
                    ' Label4 is overwritten with this file's raw text, the same label the home
                    ' loader uses.
                    Label4.Text = contents
                    objReader.Close()
                Else
                    MsgBox("File Does Not Exist")
                End If
                Dim tcnt As Integer = 0
                'separate string into variables off commas
                craw = contents.Split(",")
                For tcnt = 0 To UBound(craw)
                Next
                ' The "EDIT" marker is stored in a shared field for the next form to read.
                edittype = "EDIT"
                Dim cardform As New Createfromcard
                cardform.Show()
                Me.Hide()
            Else
                Exit Sub
            End If
        End If
    End Sub

    Private Sub homestarters_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles homestarters.CellContentClick

    End Sub

    ''' <summary>
    ''' Index 0 bolds Label3, Label6, home_ho and home_hd and sets Label7, Label8, home_ro and
    ''' home_rd to regular. Any other index reverses this emphasis. Each call builds new 8.25-point
    ''' Font objects.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        If ComboBox3.SelectedIndex = 0 Then
            Label3.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Bold)
            Label6.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Bold)
            home_ho.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Bold)
            home_hd.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Bold)
            Label8.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Regular)
            Label7.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Regular)
            home_ro.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Regular)
            home_rd.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Regular)
        Else
            Label3.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Regular)
            Label6.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Regular)
            home_ho.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Regular)
            home_hd.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Regular)
            Label8.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Bold)
            Label7.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Bold)
            home_ro.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Bold)
            home_rd.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Bold)

        End If
    End Sub

    ''' <summary>
    ''' Reloads field 3 of each team into the leg labels, so both hraw and vraw must already be
    ''' filled. The loaders show this checkbox only after both teams have loaded.
    ''' </summary>
    Private Sub secondleg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles secondleg.CheckedChanged
        'this routine controls visibility of all second leg related labels and boxes.
        If secondleg.Checked Then
            firstlegscore.Visible = True
            visleg.Text = vraw(3)
            homleg.Text = hraw(3)
            visleg.Visible = True
            homleg.Visible = True
            vislegonescore.Visible = True
            homlegonescore.Visible = True

            ' Both scores are reset whether the box is ticked or unticked. A new second leg
            ' therefore starts from 0-0, and Button3 copies scores only while the box is ticked.
            vislegonescore.Text = "0"
            homlegonescore.Text = "0"

            ' Ticking forces ComboBox2 to its fifth entry and locks it. Unticking unlocks the list
            ' but leaves that entry selected.
            ComboBox2.SelectedIndex = 4
            ComboBox2.Enabled = False
        Else
            firstlegscore.Visible = False
            visleg.Visible = False
            homleg.Visible = False
            vislegonescore.Visible = False
            homlegonescore.Visible = False

            vislegonescore.Text = "0"
            homlegonescore.Text = "0"

            ComboBox2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Accepts only backspace (code 8) and the digits 0-9 (codes 48-57) in the visiting first-leg
    ''' score box. For example, "7" is code 55 and is kept, while "a" is code 97 and is discarded by
    ''' setting Handled.
    ''' </summary>
    Private Sub vislegonescore_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles vislegonescore.KeyPress
        If Not (Asc(e.KeyChar) = 8) Then
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rule to the home score box: backspace and digits pass, and any other key
    ''' press is cancelled.
    ''' </summary>
    Private Sub homlegonescore_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles homlegonescore.KeyPress
        'no invalid characters allowed in score box
        If Not (Asc(e.KeyChar) = 8) Then
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the Form6 default instance and hides this form, which stays loaded.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Form6.Show()
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Toggles based on the current menu text, which Form1_Load set from the saved value. The
    ''' setting is saved at once, so the choice survives a restart.
    ''' </summary>
    Private Sub Menu_Sound_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu_Sound.Click
        If Menu_Sound.Text = "SOUND ON" Then
            Menu_Sound.Text = "SOUND OFF"
            My.Settings.Presound = False
        Else
            Menu_Sound.Text = "SOUND ON"
            My.Settings.Presound = True
        End If
        My.Settings.Save()
    End Sub
End Class
