Imports System.Drawing

''' <summary>
''' Tests the team editor, opened from the menu for card or stats teams or from an existing file, by
''' saving to temporary files and reloading them as the home team.
''' </summary>
Public Class TeamEditorTests
    ''' <summary>
    ''' Opens the team editor as the program does: from the menu's team creator (Choosecreator's
    ''' Button1 for cards, Button2 for stats), or from the menu's edit button with a team file.
    ''' </summary>
    Private Function OpenEditor(ByVal choice As String, Optional ByVal teamfile As String = "") As GoalProSoccer.Createfromcard
        Dim menu = GoalProSoccer.My.MyProject.Forms.Intro
        menu.Show()
        If choice = "EDIT" Then
            Ui.ChooseFile(teamfile, menu.Button7)
        Else
            menu.Button8.PerformClick()
            ' Last picks the chooser just opened, in case an earlier one is still listed.
            Dim chooser = Application.OpenForms.OfType(Of GoalProSoccer.Choosecreator)().Last()
            ' Any choice other than "CARD" opens the stats editor, so "STAT" is only a label.
            If choice = "CARD" Then chooser.Button1.PerformClick() Else chooser.Button2.PerformClick()
        End If
        ' Relies on the click having opened the editor before PerformClick returns.
        Return Application.OpenForms.OfType(Of GoalProSoccer.Createfromcard)().Last()
    End Function

    ''' <summary>
    ''' Fills the names, locale and all 17 player boxes with valid text, so that each test changes
    ''' only the field it examines.
    ''' </summary>
    Private Sub FillTeam(ByVal f As GoalProSoccer.Createfromcard)
        f.Teamname1.Text = "Test"
        f.Teamname2.Text = "Town"
        f.teamabb.Text = "TST"
        f.stadium.Text = "Test Park"
        f.country.Text = "Testland"
        f.league.Text = "Test League"
        Dim players = {f.player0, f.player1, f.player2, f.player3, f.player4, f.player5, f.player6, f.player7, f.player8,
                       f.player9, f.player10, f.player11, f.player12, f.player13, f.player14, f.player15, f.player16}
        ' Player i goes into box i, so the asserts can tell where each box lands: Player 10 on
        ' starters row 10, Player 15 on bench row 5.
        For i = 0 To 16
            players(i).Text = "Player " & i
        Next
    End Sub

    Private Function NewTeamFile() As String
        ' A GUID in "N" form gives 32 hex digits without dashes, so each test gets a file of its
        ' own and deletes it at the end.
        Return Path.Combine(Path.GetTempPath(), "teameditor-" & Guid.NewGuid().ToString("N") & ".gps")
    End Function

    ''' <summary>
    ''' Loads a team file in the menu as the home team, through Intro's own loader.
    ''' </summary>
    Private Function LoadInMenu(ByVal teamfile As String) As GoalProSoccer.Intro
        Dim menu = GoalProSoccer.My.MyProject.Forms.Intro
        menu.Show()
        Ui.ChooseFile(teamfile, menu.Button1)
        Return menu
    End Function

    ''' <summary>
    ''' Types text into a box key by key through its KeyPress event, as the keyboard would.
    ''' </summary>
    Private Sub TypeInto(ByVal box As TextBox, ByVal text As String)
        ' OnKeyPress is protected on Control, so it is reached through reflection. Invoking it
        ' raises KeyPress, and the editor's handlers can then mark a key Handled.
        Dim press = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each c As Char In text
            Dim e As New KeyPressEventArgs(c)
            press.Invoke(box, {e})
            ' A key left unhandled is applied as the box would apply it: appended, or for Chr(8)
            ' (backspace), the last character is dropped.
            If Not e.Handled Then
                If c = Chr(8) Then
                    box.Text = box.Text.Substring(0, box.Text.Length - 1)
                Else
                    box.Text &= c
                End If
            End If
        Next
    End Sub

    <Fact>
    Sub CardTeamSavesAndLoadsInMenu()
        Ui.Run(Sub()
                   Dim teamfile = NewTeamFile()
                   Dim f = OpenEditor("CARD")
                   ' Card mode shows the player rating lists and hides the stats-only goalkeeper
                   ' rating and goal boxes. Stats mode is checked for the reverse below.
                   Assert.True(f.player0rat.Visible)
                   Assert.False(f.gk0rat.Visible)
                   Assert.False(f.player1g.Visible)
                   FillTeam(f)
                   ' The rating "4" reappears on starters row 10, HOFF "B" as home_ho, and league
                   ' level "2" as hraw(14).
                   f.player10rat.SelectedItem = "4"
                   f.HOFF.SelectedItem = "B"
                   f.leaguelevel.SelectedItem = "2"
                   Ui.ChooseFile(teamfile, f.Button3)
                   Assert.True(File.Exists(teamfile))
                   ' Button4 closes the editor, as the edit test confirms through OpenForms.
                   f.Button4.PerformClick()

                   Dim menu = LoadInMenu(teamfile)
                   Assert.Equal("Test Town", menu.homename.Text)
                   Assert.Equal("Testland - (Test League)", menu.homelocale.Text)
                   Assert.Equal("B", menu.home_ho.Text)
                   ' The test never sets this option, so "D" is the value saved by default.
                   Assert.Equal("D", menu.home_rd.Text)
                   Assert.Equal("2", hraw(14))
                   ' Grid cells read position, name and rating. Player 0's 8 comes from a rating
                   ' the test never chose.
                   Assert.Equal({"GK", "Player 0", "8"}, menu.homestarters.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray())
                   Assert.Equal({"FWD", "Player 10", "4"}, menu.homestarters.Rows(10).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray())
                   ' The unset outfield rating loads as 0 and the reserve keeper as 8. The keeper,
                   ' Player 15, is listed after Player 16 on the bench.
                   Assert.Equal({"FWD", "Player 16", "0"}, menu.homebench.Rows(4).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray())
                   Assert.Equal({"GK", "Player 15", "8"}, menu.homebench.Rows(5).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray())
                   File.Delete(teamfile)
               End Sub)
    End Sub

    <Fact>
    Sub StatTeamSavesComputedRatings()
        Ui.Run(Sub()
                   Dim teamfile = NewTeamFile()
                   Dim f = OpenEditor("STAT")
                   Assert.False(f.player0rat.Visible)
                   Assert.True(f.gk0rat.Visible)
                   Assert.True(f.player1g.Visible)
                   Assert.True(f.HSG.Visible)
                   FillTeam(f)
                   ' 20 goals in 10 games rate 4, 12 in 15 rate 3, 5 in 4 (under 10 goals) rate 2.
                   f.player8g.Text = "20" : f.player8gp.Text = "10"
                   f.player9g.Text = "12" : f.player9gp.Text = "15"
                   f.player10g.Text = "5" : f.player10gp.Text = "4"
                   ' 3 goals in "00" games rate 0, as in "0" games.
                   f.player7g.Text = "3" : f.player7gp.Text = "00"
                   ' "Elite" loads as 10 on starters row 0. The unset bench keeper again gives 8.
                   f.gk0rat.SelectedItem = "Elite"
                   f.HSG.SelectedIndex = 0
                   f.HAG.SelectedIndex = 0
                   ' A non-numeric goal count blocks the save with one message and writes nothing.
                   ' Clearing the box then lets the save succeed, so an empty count is accepted.
                   f.player6g.Text = "Two"
                   ' Messages joins each box's text with vbLf, so this expects exactly one
                   ' message.
                   Assert.Equal("Please use only numbers for goals and games." & vbLf, Ui.Messages(Sub() Ui.ChooseFile(teamfile, f.Button3)))
                   f.player6g.Text = ""
                   Ui.ChooseFile(teamfile, f.Button3)
                   Assert.True(File.Exists(teamfile))
                   f.Button4.PerformClick()

                   Dim menu = LoadInMenu(teamfile)
                   Assert.Equal("10", menu.homestarters.Rows(0).Cells(2).Value)
                   ' Player 1 got no goals, so it rates 0.
                   Assert.Equal("0", menu.homestarters.Rows(1).Cells(2).Value)
                   Assert.Equal("4", menu.homestarters.Rows(8).Cells(2).Value)
                   Assert.Equal("3", menu.homestarters.Rows(9).Cells(2).Value)
                   Assert.Equal("2", menu.homestarters.Rows(10).Cells(2).Value)
                   Assert.Equal("0", menu.homestarters.Rows(7).Cells(2).Value)
                   Assert.Equal("8", menu.homebench.Rows(5).Cells(2).Value)
                   ' With HSG and HAG at index 0, the menu shows A, D and G in home_ho, home_ro
                   ' and home_hd.
                   Assert.Equal("A", menu.home_ho.Text)
                   Assert.Equal("D", menu.home_ro.Text)
                   Assert.Equal("G", menu.home_hd.Text)
                   ' The league level was never chosen here, yet it saves as "1".
                   Assert.Equal("1", hraw(14))
                   File.Delete(teamfile)
               End Sub)
    End Sub

    <Fact>
    Sub EditedTeamOpensFilledAndSavesBack()
        Ui.Run(Sub()
                   Dim original = Ui.DataFile("home.gps")
                   Dim teamfile = NewTeamFile()
                   ' "EDIT" loads home.gps through the menu's Button7 before the editor opens.
                   Dim f = OpenEditor("EDIT", original)
                   Assert.Equal("Harbour United", f.homename.Text)
                   Assert.Equal(Color.FromArgb(255, 255, 0).ToArgb(), f.homename.ForeColor.ToArgb())
                   Assert.Equal(Color.FromArgb(0, 0, 128).ToArgb(), f.homename.BackColor.ToArgb())
                   Assert.True(f.player0rat.Visible)
                   Assert.False(f.Label7.Visible)
                   f.player1.Text = "New Back"
                   Ui.ChooseFile(teamfile, f.Button3)
                   Assert.True(File.Exists(teamfile))
                   f.Button4.PerformClick()
                   Assert.DoesNotContain(f, Application.OpenForms.Cast(Of Form))

                   ' Every field comes back as it was read, except the one changed.
                   Dim expected = File.ReadAllLines(original)
                   ' Index 5 holds the renamed player1's record: position, name, rating and a
                   ' trailing empty field.
                   expected(5) = "DEF,New Back,2,"
                   ' The whole file is compared line by line, so any field the editor reformats,
                   ' reorders or drops fails the test.
                   Assert.Equal(expected, File.ReadAllLines(teamfile))
                   Dim menu = LoadInMenu(teamfile)
                   Assert.True(menu.Visible)
                   Assert.Equal("New Back", menu.homestarters.Rows(1).Cells(1).Value)
                   File.Delete(teamfile)
               End Sub)
    End Sub

    <Fact>
    Sub TeamWithoutNameOrPlayerIsRefused()
        Ui.Run(Sub()
                   Dim teamfile = NewTeamFile()
                   Dim f = OpenEditor("CARD")
                   FillTeam(f)
                   ' An empty first part and a blank second part count as no name, so a name of
                   ' only spaces is refused.
                   f.Teamname1.Text = ""
                   f.Teamname2.Text = " "
                   Assert.Equal("Please name this team." & vbLf, Ui.Messages(Sub() Ui.ChooseFile(teamfile, f.Button3)))
                   f.Teamname2.Text = "Town"
                   ' A player name of only a space is refused too.
                   f.player7.Text = " "
                   Assert.Equal("Please make sure all player spots are filled." & vbLf, Ui.Messages(Sub() Ui.ChooseFile(teamfile, f.Button3)))
                   f.player7.Text = "Player 7"
                   f.nameforeR.Text = "Red"
                   Assert.Equal("Please use only numbers for the team name's colours." & vbLf, Ui.Messages(Sub() Ui.ChooseFile(teamfile, f.Button3)))
                   ' None of the three refused saves created the file.
                   Assert.False(File.Exists(teamfile))
                   f.Button4.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Sub KeyFiltersKeepOutWhatTheFileCannotHold()
        Ui.Run(Sub()
                   Dim f = OpenEditor("STAT")
                   f.nameforeR.Text = ""
                   ' Traced key by key: 1 is kept, a is refused, 2 is kept, backspace removes the
                   ' 2, - is refused and 5 is kept, giving "15".
                   TypeInto(f.nameforeR, "1a2" & Chr(8) & "-5")
                   Assert.Equal("15", f.nameforeR.Text)
                   f.player3gp.Text = ""
                   ' The point is refused, so a games count stays a whole number.
                   TypeInto(f.player3gp, "3.5")
                   Assert.Equal("35", f.player3gp.Text)
                   ' Commas are refused in team, player and stadium names, since the saved records
                   ' are comma-separated.
                   TypeInto(f.Teamname1, "Bay, City")
                   Assert.Equal("Bay City", f.Teamname1.Text)
                   TypeInto(f.player16, "Smith, Jr.")
                   Assert.Equal("Smith Jr.", f.player16.Text)
                   TypeInto(f.stadium, "Park, North")
                   Assert.Equal("Park North", f.stadium.Text)
                   f.Button4.PerformClick()
               End Sub)
    End Sub
End Class
