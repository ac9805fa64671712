' Edits a team and saves it as a comma-separated .gps file of 21 lines. edittype must be set
' before the form loads, and it picks the mode. CARD and EDIT take every rating straight from
' drop-down lists, and EDIT first fills each control from the fields in craw. STAT hides those
' lists and works out each field player's rating from goals and games, and each team rating from
' per-game lists. Key filters keep commas out of text boxes and keep everything except digits out
' of number boxes. Button3_Click checks the form, fills in or caps values, builds the ratings and
' writes the file.
Imports System.IO

Partial Public Class Createfromcard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the form up for edittype: CARD and EDIT show the rating lists, STAT the goals and
    ''' games boxes and the goalkeeper and goals-per-game lists. Every list gets a starting choice,
    ''' and EDIT then fills every control from craw.
    ''' </summary>
    Private Sub Createfromcard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Math.Max only ever grows the client area, never shrinks it. The bottom edge ends up at
        ' least 2 pixels below player15rat, the lowest rating list, and a taller designer height
        ' is kept as it is.
        Me.ClientSize = New Size(Me.ClientSize.Width, Math.Max(Me.ClientSize.Height, player15rat.Bottom + 2))
        ' Lists left without a choice would be written as empty fields, which the menu and the
        ' match cannot read. Starters run from defence down to the forwards, as Label26 asks.
        player1pos.SelectedIndex = 0
        player2pos.SelectedIndex = 0
        player3pos.SelectedIndex = 0
        player4pos.SelectedIndex = 0
        player5pos.SelectedIndex = 2
        player6pos.SelectedIndex = 2
        player7pos.SelectedIndex = 2
        player8pos.SelectedIndex = 2
        player9pos.SelectedIndex = 4
        player10pos.SelectedIndex = 4
        ' player11pos to player16pos repeat the index pattern used for player1 to player4.
        ' player15 has no position list, because it is written with a fixed GK, as player0 is.
        player11pos.SelectedIndex = 0
        player12pos.SelectedIndex = 0
        player13pos.SelectedIndex = 2
        player14pos.SelectedIndex = 2
        player16pos.SelectedIndex = 4

        ' Goalkeepers start at "8" (Average), field players at "0" and the team at "D", the
        ' middle of each list.
        player0rat.SelectedIndex = 2
        player1rat.SelectedIndex = 0
        player2rat.SelectedIndex = 0
        player3rat.SelectedIndex = 0
        player4rat.SelectedIndex = 0
        player5rat.SelectedIndex = 0
        player6rat.SelectedIndex = 0
        player7rat.SelectedIndex = 0
        player8rat.SelectedIndex = 0
        player9rat.SelectedIndex = 0
        player10rat.SelectedIndex = 0
        player11rat.SelectedIndex = 0
        player12rat.SelectedIndex = 0
        player13rat.SelectedIndex = 0
        player14rat.SelectedIndex = 0
        player16rat.SelectedIndex = 0
        player15rat.SelectedIndex = 2
        ' The four team-rating lists and the four per-game lists all start at index 3. In STAT
        ' mode, Button3_Click turns index 3 of HSG, RSG, HAG and RAG into the letter "D".
        HOFF.SelectedIndex = 3
        ROFF.SelectedIndex = 3
        HDEF.SelectedIndex = 3
        RDEF.SelectedIndex = 3
        ' gk0rat and gk1rat start at index 2, which Button3_Click turns into "8" in STAT mode.
        gk0rat.SelectedIndex = 2
        gk1rat.SelectedIndex = 2
        HSG.SelectedIndex = 3
        RSG.SelectedIndex = 3
        HAG.SelectedIndex = 3
        RAG.SelectedIndex = 3
        ' This also fills levelinfo through leaguelevel_SelectedIndexChanged.
        leaguelevel.SelectedIndex = 0

        ' In this form, edittype is read here and again in Button3_Click, so it has to stay
        ' unchanged while the form is open. Any value other than STAT keeps the rating lists, and
        ' only EDIT loads craw.
        If edittype = "STAT" Then
            ' The STAT controls sit where the designer put the CARD ones, so the CARD ones are
            ' hidden and the STAT ones shown in their place.
            player0rat.Visible = False
            player1rat.Visible = False
            player2rat.Visible = False
            player3rat.Visible = False
            player4rat.Visible = False
            player5rat.Visible = False
            player6rat.Visible = False
            player7rat.Visible = False
            player8rat.Visible = False
            player9rat.Visible = False
            player10rat.Visible = False
            player11rat.Visible = False
            player12rat.Visible = False
            player13rat.Visible = False
            player14rat.Visible = False
            player16rat.Visible = False
            player15rat.Visible = False
            ' These upper and lower labels and the four team captions go with the rating lists, so
            ' they are hidden together with them.
            upperrat.Visible = False
            lowerrat.Visible = False
            HOFF.Visible = False
            ROFF.Visible = False
            HDEF.Visible = False
            RDEF.Visible = False
            homeoffense.Visible = False
            roadoffense.Visible = False
            homedefense.Visible = False
            roaddefense.Visible = False
            Label23.Visible = False

            ' Each field player except player15 gets a games box (gp) and a goals box (g). The two
            ' goalkeepers, player0 and player15, get gk0rat and gk1rat instead, and those hold no
            ' stats.
            player1gp.Visible = True
            player1g.Visible = True
            player2gp.Visible = True
            player2g.Visible = True
            player3gp.Visible = True
            player3g.Visible = True
            player4gp.Visible = True
            player4g.Visible = True
            player5gp.Visible = True
            player5g.Visible = True
            player6gp.Visible = True
            player6g.Visible = True
            player7gp.Visible = True
            player7g.Visible = True
            player8gp.Visible = True
            player8g.Visible = True
            player9gp.Visible = True
            player9g.Visible = True
            player10gp.Visible = True
            player10g.Visible = True
            player11gp.Visible = True
            player11g.Visible = True
            player12gp.Visible = True
            player12g.Visible = True
            player13gp.Visible = True
            player13g.Visible = True
            player14gp.Visible = True
            player14g.Visible = True
            player16gp.Visible = True
            player16g.Visible = True
            ' When the file is written, gk0rat rates player0 and gk1rat rates player15.
            gk0rat.Visible = True
            gk1rat.Visible = True
            uppergpg.Visible = True
            lowergpg.Visible = True
            ' HSG and RSG become the offence letters and HAG and RAG the defence letters, mapped
            ' in opposite directions in Button3_Click.
            HSG.Visible = True
            RSG.Visible = True
            HAG.Visible = True
            RAG.Visible = True
            homegoalgame.Visible = True
            roadgoalsgame.Visible = True
            homeallowedgame.Visible = True
            roadallowedgame.Visible = True
            Label7.Visible = True
        Else
            ' CARD and EDIT keep the designer's rating lists. Label7 is the STAT note and lies
            ' over Label23, the rating note.
            Label7.Visible = False
            Label23.Visible = True
        End If

        If edittype = "EDIT" Then
            ' craw holds the fields of the .gps file in the order Button3_Click writes them:
            ' names 0-2, abbreviation 3, stadium 5, background 6-8, text colour 9-11, league 12,
            ' country 13, level 14, ratings 15-18, then position, name and rating of each player
            ' from field 19, with player16 before player15.
            Teamname1.Text = craw(0)
            Teamname2.Text = craw(1)
            ' Field 2, the name flag, and field 4, the fixed CITY text, have no box of their own.
            ' Field 2 is read only for the preview below.
            teamabb.Text = craw(3)
            stadium.Text = craw(5)
            ' The colour boxes get the raw field text here. Nothing is checked at this point, but
            ' Button3_Click checks and caps the boxes before any save.
            namebackR.Text = craw(6)
            namebackG.Text = craw(7)
            namebackB.Text = craw(8)
            nameforeR.Text = craw(9)
            nameforeG.Text = craw(10)
            nameforeB.Text = craw(11)
            league.Text = craw(12)
            country.Text = craw(13)
            ' SelectedItem finds the entry with the same text. A value that is not in the list
            ' leaves the starting choice in place.
            leaguelevel.SelectedItem = craw(14)
            ' Fields 15 to 18 are home offence, road offence, home defence and road defence. This
            ' is the order the third and fourth file lines hold them in.
            HOFF.SelectedItem = craw(15)
            ROFF.SelectedItem = craw(16)
            HDEF.SelectedItem = craw(17)
            RDEF.SelectedItem = craw(18)

            ' Field 19 is the fixed GK written in front of player0's name, so it is skipped. Field
            ' 67, in front of player15, is skipped the same way.
            player0.Text = craw(20)
            player0rat.SelectedItem = craw(21)
            ' From player1 on, each player takes three fields: position, name and rating. Player
            ' n, for n from 1 to 14, starts at field 19 + 3n. For example, player5 starts at 19 +
            ' 15 = 34, and player14 at 61.
            player1pos.SelectedItem = craw(22)
            player1.Text = craw(23)
            player1rat.SelectedItem = craw(24)
            player2pos.SelectedItem = craw(25)
            player2.Text = craw(26)
            player2rat.SelectedItem = craw(27)
            player3pos.SelectedItem = craw(28)
            player3.Text = craw(29)
            player3rat.SelectedItem = craw(30)
            player4pos.SelectedItem = craw(31)
            player4.Text = craw(32)
            player4rat.SelectedItem = craw(33)
            player5pos.SelectedItem = craw(34)
            player5.Text = craw(35)
            player5rat.SelectedItem = craw(36)
            player6pos.SelectedItem = craw(37)
            player6.Text = craw(38)
            player6rat.SelectedItem = craw(39)
            player7pos.SelectedItem = craw(40)
            player7.Text = craw(41)
            player7rat.SelectedItem = craw(42)
            player8pos.SelectedItem = craw(43)
            player8.Text = craw(44)
            player8rat.SelectedItem = craw(45)
            player9pos.SelectedItem = craw(46)
            player9.Text = craw(47)
            player9rat.SelectedItem = craw(48)
            player10pos.SelectedItem = craw(49)
            player10.Text = craw(50)
            player10rat.SelectedItem = craw(51)
            player11pos.SelectedItem = craw(52)
            player11.Text = craw(53)
            player11rat.SelectedItem = craw(54)
            player12pos.SelectedItem = craw(55)
            player12.Text = craw(56)
            player12rat.SelectedItem = craw(57)
            player13pos.SelectedItem = craw(58)
            player13.Text = craw(59)
            player13rat.SelectedItem = craw(60)
            player14pos.SelectedItem = craw(61)
            player14.Text = craw(62)
            player14rat.SelectedItem = craw(63)
            ' player16 takes the fifteenth three-field slot, fields 64 to 66, matching the order
            ' in which Button3_Click writes the lines.
            player16pos.SelectedItem = craw(64)
            player16.Text = craw(65)
            player16rat.SelectedItem = craw(66)
            ' player15 has no position list, so field 67, the fixed GK, is not read.
            player15.Text = craw(68)
            player15rat.SelectedItem = craw(69)

            ' The preview shows the name as the menu does: field 1 joins only when field 2 is
            ' not "0".
            If craw(2) = "0" Then
                ' A file saved with only one team name carries flag "0", so only field 0 is shown.
                ' Field 1 is then empty or is the blank other box.
                homename.Text = craw(0)
            Else
                homename.Text = craw(0) & " " & craw(1)
            End If
            ' CInt has to parse each colour field, and FromArgb needs values from 0 to 255. A
            ' field outside that range raises an exception out of Load. Files written by
            ' Button3_Click hold capped values; for example, "300" was saved as "255".
            homename.ForeColor = Color.FromArgb(CInt(craw(9)), CInt(craw(10)), CInt(craw(11)))
            homename.BackColor = Color.FromArgb(CInt(craw(6)), CInt(craw(7)), CInt(craw(8)))
        End If
    End Sub

    ''' <summary>
    ''' Picks the text colour of the team name and puts it in the preview and the R, G, B boxes.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancel leaves the colour as it was.
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Color.R, Color.G and Color.B are bytes, so the boxes always get text from 0 to 255
            ' and need no capping here.
            homename.ForeColor = ColorDialog1.Color
            ' The active fields are form-level copies kept next to the boxes. Button3_Click writes
            ' the colours from the boxes, not from these fields.
            nameforeactiver = ColorDialog1.Color.R
            nameforeactiveg = ColorDialog1.Color.G
            nameforeactiveb = ColorDialog1.Color.B
            nameforeR.Text = nameforeactiver.ToString
            nameforeG.Text = nameforeactiveg.ToString
            nameforeB.Text = nameforeactiveb.ToString
        End If
    End Sub

    ''' <summary>
    ''' Picks the background colour of the team name and puts it in the preview and the R, G, B
    ''' boxes.
    ''' </summary>
    Private Sub namebackchange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles namebackchange.Click
        ' Works like Button2_Click but for the background. It has its own dialog, so each dialog
        ' keeps its own last colour between clicks.
        If ColorDialog2.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            homename.BackColor = ColorDialog2.Color
            namebackactiver = ColorDialog2.Color.R
            namebackactiveg = ColorDialog2.Color.G
            namebackactiveb = ColorDialog2.Color.B
            namebackR.Text = namebackactiver.ToString
            namebackG.Text = namebackactiveg.ToString
            namebackB.Text = namebackactiveb.ToString
        End If
    End Sub

    ''' <summary>
    ''' Lets only digits and backspace into the colour boxes and the goals and games boxes, which
    ''' Button3_Click converts with CInt.
    ''' </summary>
    Private Sub nameforeR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nameforeR.KeyPress, nameforeG.KeyPress, nameforeB.KeyPress, namebackR.KeyPress, namebackG.KeyPress, namebackB.KeyPress, player1gp.KeyPress, player1g.KeyPress, player2gp.KeyPress, player2g.KeyPress, player3gp.KeyPress, player3g.KeyPress, player4gp.KeyPress, player4g.KeyPress, player5gp.KeyPress, player5g.KeyPress, player6gp.KeyPress, player6g.KeyPress, player7gp.KeyPress, player7g.KeyPress, player8gp.KeyPress, player8g.KeyPress, player9gp.KeyPress, player9g.KeyPress, player10gp.KeyPress, player10g.KeyPress, player11gp.KeyPress, player11g.KeyPress, player12gp.KeyPress, player12g.KeyPress, player13gp.KeyPress, player13g.KeyPress, player14gp.KeyPress, player14g.KeyPress, player16gp.KeyPress, player16g.KeyPress
        ' Code 8 is backspace, and codes 48 to 57 are the characters 0 to 9. Any other character,
        ' such as a minus sign, a point or a space, becomes Chr(0) and is marked handled, so the
        ' box never receives it. Pasted text does not go through KeyPress, so Button3_Click tests
        ' the values again with IsNumeric.
        If Not (Asc(e.KeyChar) = 8) Then
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the comma (code 44) out of the names, the stadium, the country and the league, which
    ''' are written into the comma-separated team file, where a comma would shift every later field.
    ''' </summary>
    Private Sub Teamname1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Teamname1.KeyPress, Teamname2.KeyPress, teamabb.KeyPress, player0.KeyPress, player1.KeyPress, player2.KeyPress, player3.KeyPress, player4.KeyPress, player5.KeyPress, player6.KeyPress, player7.KeyPress, player8.KeyPress, player9.KeyPress, player10.KeyPress, player11.KeyPress, player12.KeyPress, player13.KeyPress, player14.KeyPress, player15.KeyPress, player16.KeyPress, stadium.KeyPress, country.KeyPress, league.KeyPress
        ' Only the comma is blocked, so spaces and every other character still go through. Pasted
        ' text skips this filter.
        If Asc(e.KeyChar) = 44 Then
            e.KeyChar = Chr(0)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Tells what the chosen league level means. Form2's defensecalc compares the two teams'
    ''' levels.
    ''' </summary>
    Private Sub leaguelevel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles leaguelevel.SelectedIndexChanged
        ' The level text is chosen first and the shared note about mixed levels is added after it,
        ' so every level shows the same note.
        Dim levelline As String
        ' Indexes 0 to 5 map to levels 1 to 6. Any other index, including -1 when nothing is
        ' chosen, falls to the level 6 text.
        If leaguelevel.SelectedIndex = 0 Then
            levelline = "Level 1: the top division of a country, or a national team. This is the highest level."
        ElseIf leaguelevel.SelectedIndex = 1 Then
            levelline = "Level 2: the second division of a country, one step below the top."
        ElseIf leaguelevel.SelectedIndex = 2 Then
            levelline = "Level 3: the third division of a country."
        ElseIf leaguelevel.SelectedIndex = 3 Then
            levelline = "Level 4: the fourth division of a country, or the top division of a small one."
        ElseIf leaguelevel.SelectedIndex = 4 Then
            levelline = "Level 5: semi-professional or regional football."
        Else
            levelline = "Level 6: amateur, youth or local football, the lowest level."
        End If
        ' Form2.DefenseCalc.vb shifts defence toward the team from the higher level (the lower number), by
        ' more the further apart the two levels are.
        levelinfo.Text = levelline & " When two teams from different levels meet, the team from the higher level (lower number) is harder to score against, the more so the further apart the levels are."
    End Sub

    ''' <summary>
    ''' End stops the application at once, as the menu's EXIT does.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        End
    End Sub

    ''' <summary>
    ''' Goes back to the menu, the Intro default instance, and closes the editor.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Intro is shown before this form closes, so a window stays open through the switch.
        Intro.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the form in a fixed order and stops at the first failure with a message, saving
    ''' nothing. When every check passes, it fills blank colour boxes with "0" and caps them at 255.
    ''' In STAT mode it turns goals, games and the per-game lists into rating codes. It then asks
    ''' for a file name and writes 21 lines: the name line, the colour and league line, the offence
    ''' line, the defence line, and one line for each of the 17 players, each line ending with a
    ''' comma.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Dim result As Integer

        ' One name is enough, because this test fails only when both boxes are blank. Blank means
        ' exactly "" or a single space, so two spaces count as a name.
        If (Teamname1.Text = "" Or Teamname1.Text = " ") And (Teamname2.Text = "" Or Teamname2.Text = " ") Then
            result = MsgBox("Please name this team.", MsgBoxStyle.OkOnly, "Goal Pro Soccer!")

        ElseIf stadium.Text = "" Or stadium.Text = " " Then
            result = MsgBox("Please add the team's home stadium.", MsgBoxStyle.OkOnly, "Goal Pro Soccer!")

        ElseIf country.Text = "" Or country.Text = " " Then
            result = MsgBox("Please add the team's home country.", MsgBoxStyle.OkOnly, "Goal Pro Soccer!")

        ElseIf league.Text = "" Or league.Text = " " Then
            result = MsgBox("Please add the team's home league.", MsgBoxStyle.OkOnly, "Goal Pro Soccer!")

        ElseIf teamabb.Text = "" Or teamabb.Text = " " Then
            result = MsgBox("Please add the team's abbreviation.", MsgBoxStyle.OkOnly, "Goal Pro Soccer!")

        ElseIf player0.Text = "" Or player1.Text = "" Or player2.Text = "" Or player3.Text = "" Or player4.Text = "" Or player5.Text = "" Or player6.Text = "" Or player7.Text = "" Or player8.Text = "" Or player9.Text = "" Or player10.Text = "" Or player11.Text = "" Or player12.Text = "" Or player13.Text = "" Or player14.Text = "" Or player15.Text = "" Or player16.Text = "" Then
            result = MsgBox("Please make sure all player spots are filled.", MsgBoxStyle.OkOnly, "Goal Pro Soccer!")

        ElseIf player0.Text = " " Or player1.Text = " " Or player2.Text = " " Or player3.Text = " " Or player4.Text = " " Or player5.Text = " " Or player6.Text = " " Or player7.Text = " " Or player8.Text = " " Or player9.Text = " " Or player10.Text = " " Or player11.Text = " " Or player12.Text = " " Or player13.Text = " " Or player14.Text = " " Or player15.Text = " " Or player16.Text = " " Then
            result = MsgBox("Please make sure all player spots are filled.", MsgBoxStyle.OkOnly, "Goal Pro Soccer!")

        ElseIf (nameforeR.Text <> "" And Not IsNumeric(nameforeR.Text)) Or (nameforeG.Text <> "" And Not IsNumeric(nameforeG.Text)) Or (nameforeB.Text <> "" And Not IsNumeric(nameforeB.Text)) Or (namebackR.Text <> "" And Not IsNumeric(namebackR.Text)) Or (namebackG.Text <> "" And Not IsNumeric(namebackG.Text)) Or (namebackB.Text <> "" And Not IsNumeric(namebackB.Text)) Then
            result = MsgBox("Please use only numbers for the team name's colours.", MsgBoxStyle.OkOnly, "Goal Pro Soccer!")

        ' "0" & lets a blank goals or games box through: the STAT code below sets it to "0".
        ElseIf Not IsNumeric("0" & player1gp.Text) Or Not IsNumeric("0" & player1g.Text) Or Not IsNumeric("0" & player2gp.Text) Or Not IsNumeric("0" & player2g.Text) Or Not IsNumeric("0" & player3gp.Text) Or Not IsNumeric("0" & player3g.Text) Or Not IsNumeric("0" & player4gp.Text) Or Not IsNumeric("0" & player4g.Text) Or Not IsNumeric("0" & player5gp.Text) Or Not IsNumeric("0" & player5g.Text) Or Not IsNumeric("0" & player6gp.Text) Or Not IsNumeric("0" & player6g.Text) Or Not IsNumeric("0" & player7gp.Text) Or Not IsNumeric("0" & player7g.Text) Or Not IsNumeric("0" & player8gp.Text) Or Not IsNumeric("0" & player8g.Text) Or Not IsNumeric("0" & player9gp.Text) Or Not IsNumeric("0" & player9g.Text) Or Not IsNumeric("0" & player10gp.Text) Or Not IsNumeric("0" & player10g.Text) Or Not IsNumeric("0" & player11gp.Text) Or Not IsNumeric("0" & player11g.Text) Or Not IsNumeric("0" & player12gp.Text) Or Not IsNumeric("0" & player12g.Text) Or Not IsNumeric("0" & player13gp.Text) Or Not IsNumeric("0" & player13g.Text) Or Not IsNumeric("0" & player14gp.Text) Or Not IsNumeric("0" & player14g.Text) Or Not IsNumeric("0" & player16gp.Text) Or Not IsNumeric("0" & player16g.Text) Then
            result = MsgBox("Please use only numbers for goals and games.", MsgBoxStyle.OkOnly, "Goal Pro Soccer!")
        Else

            ' Only empty values and values above 255 are changed, and the corrected text is
            ' written back into the box. The user therefore sees it even if the save is then
            ' cancelled. The checks above have let only numbers through.
            If nameforeR.Text = "" Then
                nameforeR.Text = "0"
            ElseIf CInt(nameforeR.Text) > 255 Then
                nameforeR.Text = "255"
            End If

            If nameforeG.Text = "" Then
                nameforeG.Text = "0"
            ElseIf CInt(nameforeG.Text) > 255 Then
                nameforeG.Text = "255"
            End If

            If nameforeB.Text = "" Then
                nameforeB.Text = "0"
            ElseIf CInt(nameforeB.Text) > 255 Then
                nameforeB.Text = "255"
            End If

            If namebackR.Text = "" Then
                namebackR.Text = "0"
            ElseIf CInt(namebackR.Text) > 255 Then
                namebackR.Text = "255"
            End If

            If namebackG.Text = "" Then
                namebackG.Text = "0"
            ElseIf CInt(namebackG.Text) > 255 Then
                namebackG.Text = "255"
            End If

            If namebackB.Text = "" Then
                namebackB.Text = "0"
            ElseIf CInt(namebackB.Text) > 255 Then
                namebackB.Text = "255"
            End If

            ' The STAT steps fill the form-level rating variables that the STAT writer below
            ' reads. In CARD and EDIT these variables are not touched, and the list texts are
            ' written instead.
            If edittype = "STAT" Then
                ' Blank boxes become "0", so each CInt below gets digits. CInt raises an
                ' OverflowException for a digit string beyond the Integer range, such as ten
                ' nines.
                If player1gp.Text = "" Or player1gp.Text = " " Then
                    player1gp.Text = "0"
                End If
                If player1g.Text = "" Or player1g.Text = " " Then
                    player1g.Text = "0"
                End If
                If player2gp.Text = "" Or player2gp.Text = " " Then
                    player2gp.Text = "0"
                End If
                If player2g.Text = "" Or player2g.Text = " " Then
                    player2g.Text = "0"
                End If
                If player3gp.Text = "" Or player3gp.Text = " " Then
                    player3gp.Text = "0"
                End If
                If player3g.Text = "" Or player3g.Text = " " Then
                    player3g.Text = "0"
                End If
                If player4gp.Text = "" Or player4gp.Text = " " Then
                    player4gp.Text = "0"
                End If
                If player4g.Text = "" Or player4g.Text = " " Then
                    player4g.Text = "0"
                End If
                If player5gp.Text = "" Or player5gp.Text = " " Then
                    player5gp.Text = "0"
                End If
                If player5g.Text = "" Or player5g.Text = " " Then
                    player5g.Text = "0"
                End If
                If player6gp.Text = "" Or player6gp.Text = " " Then
                    player6gp.Text = "0"
                End If
                If player6g.Text = "" Or player6g.Text = " " Then
                    player6g.Text = "0"
                End If
                If player7gp.Text = "" Or player7gp.Text = " " Then
                    player7gp.Text = "0"
                End If
                If player7g.Text = "" Or player7g.Text = " " Then
                    player7g.Text = "0"
                End If
                If player8gp.Text = "" Or player8gp.Text = " " Then
                    player8gp.Text = "0"
                End If
                If player8g.Text = "" Or player8g.Text = " " Then
                    player8g.Text = "0"
                End If
                If player9gp.Text = "" Or player9gp.Text = " " Then
                    player9gp.Text = "0"
                End If
                If player9g.Text = "" Or player9g.Text = " " Then
                    player9g.Text = "0"
                End If
                If player10gp.Text = "" Or player10gp.Text = " " Then
                    player10gp.Text = "0"
                End If
                If player10g.Text = "" Or player10g.Text = " " Then
                    player10g.Text = "0"
                End If
                If player11gp.Text = "" Or player11gp.Text = " " Then
                    player11gp.Text = "0"
                End If
                If player11g.Text = "" Or player11g.Text = " " Then
                    player11g.Text = "0"
                End If
                If player12gp.Text = "" Or player12gp.Text = " " Then
                    player12gp.Text = "0"
                End If
                If player12g.Text = "" Or player12g.Text = " " Then
                    player12g.Text = "0"
                End If
                If player13gp.Text = "" Or player13gp.Text = " " Then
                    player13gp.Text = "0"
                End If
                If player13g.Text = "" Or player13g.Text = " " Then
                    player13g.Text = "0"
                End If
                If player14gp.Text = "" Or player14gp.Text = " " Then
                    player14gp.Text = "0"
                End If
                If player14g.Text = "" Or player14g.Text = " " Then
                    player14g.Text = "0"
                End If
                If player16gp.Text = "" Or player16gp.Text = " " Then
                    player16gp.Text = "0"
                End If
                If player16g.Text = "" Or player16g.Text = " " Then
                    player16g.Text = "0"
                End If

                ' A zero in either box gives "0" without dividing, so a games value of zero never
                ' reaches the division below. The test compares numbers, so "00" counts as zero too.
                If CInt(player1gp.Text) = 0 Or CInt(player1g.Text) = 0 Then
                    player1createrat = "0"
                Else
                    ' The / operator divides as floating point, so 3 goals in 4 games gives 0.75
                    ' and not 0. The Decimal keeps that value for the Select Case.
                    Dim tempbleerp4 As Decimal = CInt(player1g.Text) / CInt(player1gp.Text)
                    ' The ranges share their end points, and Select Case takes the first Case that
                    ' matches, so each boundary goes to the lower band. 0.25 gives "0" and 0.5
                    ' gives "1". 0.75 falls in the 0.5 to 0.75 band, and 1 falls in the 0.75 to 1
                    ' band.
                    Select Case tempbleerp4
                        Case 0 To 0.25
                            player1createrat = "0"
                        Case 0.25 To 0.5
                            player1createrat = "1"
                        Case 0.5 To 0.75
                            ' Fewer than 10 goals keeps a player one step lower. For example, 6
                            ' goals in 10 games is 0.6, which gives "1". 12 goals in 20 games is
                            ' also 0.6 but reaches 10 goals, so it gives "2".
                            If CInt(player1g.Text) < 10 Then
                                player1createrat = "1"
                            Else
                                player1createrat = "2"
                            End If
                        ' 10 goals in 10 games is exactly 1 and lands in this band, giving "3",
                        ' not "4". 9 goals in 12 games is 0.75, which lands in the band above and
                        ' gives "1".
                        Case 0.75 To 1
                            If CInt(player1g.Text) < 10 Then
                                player1createrat = "2"
                            Else
                                player1createrat = "3"
                            End If
                        ' 9 goals in 8 games is 1.125 with fewer than 10 goals, so it gives "2".
                        ' 25 goals in 20 games is 1.25 with 25 goals, so it gives "4". A ratio
                        ' above 100000000 matches no Case and leaves the variable with its earlier
                        ' value.
                        Case 1 To 100000000
                            If CInt(player1g.Text) < 10 Then
                                player1createrat = "2"
                            Else
                                player1createrat = "4"
                            End If
                    End Select
                End If
                ' Same bands and 10-goal rule as player1, applied to player2. For example, 4 goals
                ' in 10 games is 0.4, which gives "1".
                If CInt(player2gp.Text) = 0 Or CInt(player2g.Text) = 0 Then
                    player2createrat = "0"
                Else
                    Dim tempbleerp4 As Decimal = CInt(player2g.Text) / CInt(player2gp.Text)
                    Select Case tempbleerp4
                        Case 0 To 0.25
                            player2createrat = "0"
                        Case 0.25 To 0.5
                            player2createrat = "1"
                        Case 0.5 To 0.75
                            If CInt(player2g.Text) < 10 Then
                                player2createrat = "1"
                            Else
                                player2createrat = "2"
                            End If
                        Case 0.75 To 1
                            If CInt(player2g.Text) < 10 Then
                                player2createrat = "2"
                            Else
                                player2createrat = "3"
                            End If
                        Case 1 To 100000000
                            If CInt(player2g.Text) < 10 Then
                                player2createrat = "2"
                            Else
                                player2createrat = "4"
                            End If
                    End Select
                End If
                ' Same rule for player3. For example, 2 goals in 10 games is 0.2, which gives "0".
                If CInt(player3gp.Text) = 0 Or CInt(player3g.Text) = 0 Then
                    player3createrat = "0"
                Else
                    Dim tempbleerp4 As Decimal = CInt(player3g.Text) / CInt(player3gp.Text)
                    Select Case tempbleerp4
                        Case 0 To 0.25
                            player3createrat = "0"
                        Case 0.25 To 0.5
                            player3createrat = "1"
                        Case 0.5 To 0.75
                            If CInt(player3g.Text) < 10 Then
                                player3createrat = "1"
                            Else
                                player3createrat = "2"
                            End If
                        Case 0.75 To 1
                            If CInt(player3g.Text) < 10 Then
                                player3createrat = "2"
                            Else
                                player3createrat = "3"
                            End If
                        Case 1 To 100000000
                            If CInt(player3g.Text) < 10 Then
                                player3createrat = "2"
                            Else
                                player3createrat = "4"
                            End If
                    End Select
                End If
                ' Same rule for player4. For example, 15 goals in 18 games is about 0.83 with at
                ' least 10 goals, which gives "3".
                If CInt(player4gp.Text) = 0 Or CInt(player4g.Text) = 0 Then
                    player4createrat = "0"
                Else
                    Dim tempbleerp4 As Decimal = CInt(player4g.Text) / CInt(player4gp.Text)
                    Select Case tempbleerp4
                        Case 0 To 0.25
                            player4createrat = "0"
                        Case 0.25 To 0.5
                            player4createrat = "1"
                        Case 0.5 To 0.75
                            If CInt(player4g.Text) < 10 Then
                                player4createrat = "1"
                            Else
                                player4createrat = "2"
                            End If
                        Case 0.75 To 1
                            If CInt(player4g.Text) < 10 Then
                                player4createrat = "2"
                            Else
                                player4createrat = "3"
                            End If
                        Case 1 To 100000000
                            If CInt(player4g.Text) < 10 Then
                                player4createrat = "2"
                            Else
                                player4createrat = "4"
                            End If
                    End Select
                End If
                ' Same rule for player5. A player with goals but no games, such as 5 goals and 0
                ' games, gets "0" from the test above and is never divided.
                If CInt(player5gp.Text) = 0 Or CInt(player5g.Text) = 0 Then
                    player5createrat = "0"
                Else
                    Dim tempbleerp4 As Decimal = CInt(player5g.Text) / CInt(player5gp.Text)
                    Select Case tempbleerp4
                        Case 0 To 0.25
                            player5createrat = "0"
                        Case 0.25 To 0.5
                            player5createrat = "1"
                        Case 0.5 To 0.75
                            If CInt(player5g.Text) < 10 Then
                                player5createrat = "1"
                            Else
                                player5createrat = "2"
                            End If
                        Case 0.75 To 1
                            If CInt(player5g.Text) < 10 Then
                                player5createrat = "2"
                            Else
                                player5createrat = "3"
                            End If
                        Case 1 To 100000000
                            If CInt(player5g.Text) < 10 Then
                                player5createrat = "2"
                            Else
                                player5createrat = "4"
                            End If
                    End Select
                End If
                ' Same rule for player6. For example, 8 goals in 10 games is 0.8 with fewer than
                ' 10 goals, which gives "2".
                If CInt(player6gp.Text) = 0 Or CInt(player6g.Text) = 0 Then
                    player6createrat = "0"
                Else
                    Dim tempbleerp4 As Decimal = CInt(player6g.Text) / CInt(player6gp.Text)
                    Select Case tempbleerp4
                        Case 0 To 0.25
                            player6createrat = "0"
                        Case 0.25 To 0.5
                            player6createrat = "1"
                        Case 0.5 To 0.75
                            If CInt(player6g.Text) < 10 Then
                                player6createrat = "1"
                            Else
                                player6createrat = "2"
                            End If
                        Case 0.75 To 1
                            If CInt(player6g.Text) < 10 Then
                                player6createrat = "2"
                            Else
                                player6createrat = "3"
                            End If
                        Case 1 To 100000000
                            If CInt(player6g.Text) < 10 Then
                                player6createrat = "2"
                            Else
                                player6createrat = "4"
                            End If
                    End Select
                End If
                ' Same rule for player7. For example, 30 goals in 25 games is 1.2 with at least 10
                ' goals, which gives "4".
                If CInt(player7gp.Text) = 0 Or CInt(player7g.Text) = 0 Then
                    player7createrat = "0"
                Else
                    Dim tempbleerp4 As Decimal = CInt(player7g.Text) / CInt(player7gp.Text)
                    Select Case tempbleerp4
                        Case 0 To 0.25
                            player7createrat = "0"
                        Case 0.25 To 0.5
                            player7createrat = "1"
                        Case 0.5 To 0.75
                            If CInt(player7g.Text) < 10 Then
                                player7createrat = "1"
                            Else
                                player7createrat = "2"
                            End If
                        Case 0.75 To 1
                            If CInt(player7g.Text) < 10 Then
                                player7createrat = "2"
                            Else
                                player7createrat = "3"
                            End If
                        Case 1 To 100000000
                            If CInt(player7g.Text) < 10 Then
                                player7createrat = "2"
                            Else
                                player7createrat = "4"
                            End If
                    End Select
                End If
                ' Same rule for player8. Games with no goals, such as 0 goals in 20 games, give
                ' "0" without dividing.
                If CInt(player8gp.Text) = 0 Or CInt(player8g.Text) = 0 Then
                    player8createrat = "0"
                Else
                    Dim tempbleerp4 As Decimal = CInt(player8g.Text) / CInt(player8gp.Text)
                    Select Case tempbleerp4
                        Case 0 To 0.25
                            player8createrat = "0"
                        Case 0.25 To 0.5
                            player8createrat = "1"
                        Case 0.5 To 0.75
                            If CInt(player8g.Text) < 10 Then
                                player8createrat = "1"
                            Else
                                player8createrat = "2"
                            End If
                        Case 0.75 To 1
                            If CInt(player8g.Text) < 10 Then
                                player8createrat = "2"
                            Else
                                player8createrat = "3"
                            End If
                        Case 1 To 100000000
                            If CInt(player8g.Text) < 10 Then
                                player8createrat = "2"
                            Else
                                player8createrat = "4"
                            End If
                    End Select
                End If
                ' Same rule for player9. For example, 11 goals in 20 games is 0.55, which gives
                ' "2" because the player reached 10 goals.
                If CInt(player9gp.Text) = 0 Or CInt(player9g.Text) = 0 Then
                    player9createrat = "0"
                Else
                    Dim tempbleerp4 As Decimal = CInt(player9g.Text) / CInt(player9gp.Text)
                    Select Case tempbleerp4
                        Case 0 To 0.25
                            player9createrat = "0"
                        Case 0.25 To 0.5
                            player9createrat = "1"
                        Case 0.5 To 0.75
                            If CInt(player9g.Text) < 10 Then
                                player9createrat = "1"
                            Else
                                player9createrat = "2"
                            End If
                        Case 0.75 To 1
                            If CInt(player9g.Text) < 10 Then
                                player9createrat = "2"
                            Else
                                player9createrat = "3"
                            End If
                        Case 1 To 100000000
                            If CInt(player9g.Text) < 10 Then
                                player9createrat = "2"
                            Else
                                player9createrat = "4"
                            End If
                    End Select
                End If
                ' Same rule for player10. For example, 5 goals in 20 games is exactly 0.25, which
                ' falls in the first band and gives "0".
                If CInt(player10gp.Text) = 0 Or CInt(player10g.Text) = 0 Then
                    player10createrat = "0"
                Else
                    Dim tempbleerp4 As Decimal = CInt(player10g.Text) / CInt(player10gp.Text)
                    Select Case tempbleerp4
                        Case 0 To 0.25
                            player10createrat = "0"
                        Case 0.25 To 0.5
                            player10createrat = "1"
                        Case 0.5 To 0.75
                            If CInt(player10g.Text) < 10 Then
                                player10createrat = "1"
                            Else
                                player10createrat = "2"
                            End If
                        Case 0.75 To 1
                            If CInt(player10g.Text) < 10 Then
                                player10createrat = "2"
                            Else
                                player10createrat = "3"
                            End If
                        Case 1 To 100000000
                            If CInt(player10g.Text) < 10 Then
                                player10createrat = "2"
                            Else
                                player10createrat = "4"
                            End If
                    End Select
                End If
                ' Same rule for player11. The bands and the 10-goal step do not depend on
                ' position, so every field player is rated the same way.
                If CInt(player11gp.Text) = 0 Or CInt(player11g.Text) = 0 Then
                    player11createrat = "0"
                Else
                    Dim tempbleerp4 As Decimal = CInt(player11g.Text) / CInt(player11gp.Text)
                    Select Case tempbleerp4
                        Case 0 To 0.25
                            player11createrat = "0"
                        Case 0.25 To 0.5
                            player11createrat = "1"
                        Case 0.5 To 0.75
                            If CInt(player11g.Text) < 10 Then
                                player11createrat = "1"
                            Else
                                player11createrat = "2"
                            End If
                        Case 0.75 To 1
                            If CInt(player11g.Text) < 10 Then
                                player11createrat = "2"
                            Else
                                player11createrat = "3"
                            End If
                        Case 1 To 100000000
                            If CInt(player11g.Text) < 10 Then
                                player11createrat = "2"
                            Else
                                player11createrat = "4"
                            End If
                    End Select
                End If
                ' Same rule for player12. For example, 10 goals in 20 games is exactly 0.5, which
                ' falls in the 0.25 to 0.5 band and gives "1".
                If CInt(player12gp.Text) = 0 Or CInt(player12g.Text) = 0 Then
                    player12createrat = "0"
                Else
                    Dim tempbleerp4 As Decimal = CInt(player12g.Text) / CInt(player12gp.Text)
                    Select Case tempbleerp4
                        Case 0 To 0.25
                            player12createrat = "0"
                        Case 0.25 To 0.5
                            player12createrat = "1"
                        Case 0.5 To 0.75
                            If CInt(player12g.Text) < 10 Then
                                player12createrat = "1"
                            Else
                                player12createrat = "2"
                            End If
                        Case 0.75 To 1
                            If CInt(player12g.Text) < 10 Then
                                player12createrat = "2"
                            Else
                                player12createrat = "3"
                            End If
                        Case 1 To 100000000
                            If CInt(player12g.Text) < 10 Then
                                player12createrat = "2"
                            Else
                                player12createrat = "4"
                            End If
                    End Select
                End If
                ' Same rule for player13. For example, 7 goals in 9 games is about 0.78 with fewer
                ' than 10 goals, which gives "2".
                If CInt(player13gp.Text) = 0 Or CInt(player13g.Text) = 0 Then
                    player13createrat = "0"
                Else
                    Dim tempbleerp4 As Decimal = CInt(player13g.Text) / CInt(player13gp.Text)
                    Select Case tempbleerp4
                        Case 0 To 0.25
                            player13createrat = "0"
                        Case 0.25 To 0.5
                            player13createrat = "1"
                        Case 0.5 To 0.75
                            If CInt(player13g.Text) < 10 Then
                                player13createrat = "1"
                            Else
                                player13createrat = "2"
                            End If
                        Case 0.75 To 1
                            If CInt(player13g.Text) < 10 Then
                                player13createrat = "2"
                            Else
                                player13createrat = "3"
                            End If
                        Case 1 To 100000000
                            If CInt(player13g.Text) < 10 Then
                                player13createrat = "2"
                            Else
                                player13createrat = "4"
                            End If
                    End Select
                End If
                ' Same rule for player14. This is the last numbered player before the goalkeeper
                ' lists are mapped.
                If CInt(player14gp.Text) = 0 Or CInt(player14g.Text) = 0 Then
                    player14createrat = "0"
                Else
                    Dim tempbleerp4 As Decimal = CInt(player14g.Text) / CInt(player14gp.Text)
                    Select Case tempbleerp4
                        Case 0 To 0.25
                            player14createrat = "0"
                        Case 0.25 To 0.5
                            player14createrat = "1"
                        Case 0.5 To 0.75
                            If CInt(player14g.Text) < 10 Then
                                player14createrat = "1"
                            Else
                                player14createrat = "2"
                            End If
                        Case 0.75 To 1
                            If CInt(player14g.Text) < 10 Then
                                player14createrat = "2"
                            Else
                                player14createrat = "3"
                            End If
                        Case 1 To 100000000
                            If CInt(player14g.Text) < 10 Then
                                player14createrat = "2"
                            Else
                                player14createrat = "4"
                            End If
                    End Select
                End If

                ' Goalkeepers have no stats boxes, so the rating comes straight from the list
                ' position. Index 0 gives "10" and each step down gives one less. Index 4, any
                ' higher index, or -1 gives "6".
                If gk0rat.SelectedIndex = 0 Then
                    goalie0createrat = "10"
                ElseIf gk0rat.SelectedIndex = 1 Then
                    goalie0createrat = "9"
                ElseIf gk0rat.SelectedIndex = 2 Then
                    goalie0createrat = "8"
                ElseIf gk0rat.SelectedIndex = 3 Then
                    goalie0createrat = "7"
                Else
                    goalie0createrat = "6"
                End If
                ' gk1rat rates player15, the goalkeeper written on the last line of the file.
                If gk1rat.SelectedIndex = 0 Then
                    goalie1createrat = "10"
                ElseIf gk1rat.SelectedIndex = 1 Then
                    goalie1createrat = "9"
                ElseIf gk1rat.SelectedIndex = 2 Then
                    goalie1createrat = "8"
                ElseIf gk1rat.SelectedIndex = 3 Then
                    goalie1createrat = "7"
                Else
                    goalie1createrat = "6"
                End If

                ' player16 is rated after the goalkeepers but is written before player15, as the
                ' fifteenth player line. The same bands and 10-goal rule apply.
                If CInt(player16gp.Text) = 0 Or CInt(player16g.Text) = 0 Then
                    player16createrat = "0"
                Else
                    Dim tempbleerp4 As Decimal = CInt(player16g.Text) / CInt(player16gp.Text)
                    Select Case tempbleerp4
                        Case 0 To 0.25
                            player16createrat = "0"
                        Case 0.25 To 0.5
                            player16createrat = "1"
                        Case 0.5 To 0.75
                            If CInt(player16g.Text) < 10 Then
                                player16createrat = "1"
                            Else
                                player16createrat = "2"
                            End If
                        Case 0.75 To 1
                            If CInt(player16g.Text) < 10 Then
                                player16createrat = "2"
                            Else
                                player16createrat = "3"
                            End If
                        Case 1 To 100000000
                            If CInt(player16g.Text) < 10 Then
                                player16createrat = "2"
                            Else
                                player16createrat = "4"
                            End If
                    End Select
                End If

                ' Index 0 gives "A" and each step gives the next letter. Index 6, or any other
                ' index, gives "G". The starting index 3 gives "D".
                If HSG.SelectedIndex = 0 Then
                    homeoffensiverating = "A"
                ElseIf HSG.SelectedIndex = 1 Then
                    homeoffensiverating = "B"
                ElseIf HSG.SelectedIndex = 2 Then
                    homeoffensiverating = "C"
                ElseIf HSG.SelectedIndex = 3 Then
                    homeoffensiverating = "D"
                ElseIf HSG.SelectedIndex = 4 Then
                    homeoffensiverating = "E"
                ElseIf HSG.SelectedIndex = 5 Then
                    homeoffensiverating = "F"
                Else
                    homeoffensiverating = "G"
                End If
                ' RSG uses the same mapping as HSG and feeds the road offence field.
                If RSG.SelectedIndex = 0 Then
                    roadoffensiverating = "A"
                ElseIf RSG.SelectedIndex = 1 Then
                    roadoffensiverating = "B"
                ElseIf RSG.SelectedIndex = 2 Then
                    roadoffensiverating = "C"
                ElseIf RSG.SelectedIndex = 3 Then
                    roadoffensiverating = "D"
                ElseIf RSG.SelectedIndex = 4 Then
                    roadoffensiverating = "E"
                ElseIf RSG.SelectedIndex = 5 Then
                    roadoffensiverating = "F"
                Else
                    roadoffensiverating = "G"
                End If

                ' The goals-allowed lists run the other way: index 0 gives "G" and index 6 or
                ' beyond gives "A". The same position on HSG and HAG therefore gives mirrored
                ' letters; for example, index 1 gives "B" for offence and "F" for defence. Only
                ' index 3 gives "D" in both.
                If HAG.SelectedIndex = 0 Then
                    homedefensiverating = "G"
                ElseIf HAG.SelectedIndex = 1 Then
                    homedefensiverating = "F"
                ElseIf HAG.SelectedIndex = 2 Then
                    homedefensiverating = "E"
                ElseIf HAG.SelectedIndex = 3 Then
                    homedefensiverating = "D"
                ElseIf HAG.SelectedIndex = 4 Then
                    homedefensiverating = "C"
                ElseIf HAG.SelectedIndex = 5 Then
                    homedefensiverating = "B"
                Else
                    homedefensiverating = "A"
                End If
                ' RAG mirrors HAG for road games and feeds the road defence field.
                If RAG.SelectedIndex = 0 Then
                    roaddefensiverating = "G"
                ElseIf RAG.SelectedIndex = 1 Then
                    roaddefensiverating = "F"
                ElseIf RAG.SelectedIndex = 2 Then
                    roaddefensiverating = "E"
                ElseIf RAG.SelectedIndex = 3 Then
                    roaddefensiverating = "D"
                ElseIf RAG.SelectedIndex = 4 Then
                    roaddefensiverating = "C"
                ElseIf RAG.SelectedIndex = 5 Then
                    roaddefensiverating = "B"
                Else
                    roaddefensiverating = "A"
                End If
            End If

            ' A new dialog is made on each save, so no file name carries over from an earlier
            ' save.
            Dim SaveFileDialog1 As New SaveFileDialog()

            SaveFileDialog1.Filter = "Goal Pro Soccer Team files (*.gps)|*.gps"
            SaveFileDialog1.FilterIndex = 2
            ' RestoreDirectory puts the process's current directory back after the dialog closes,
            ' so later relative paths resolve as they did before.
            SaveFileDialog1.RestoreDirectory = True
            ' Cancel writes nothing, but the capped colours and the STAT zeros stay in the boxes.
            If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                ' The two branches write the same 21-line layout. They differ only in where the
                ' team ratings and the player ratings come from.
                If edittype = "STAT" Then
                    ' Passing False overwrites any existing file. Using flushes and closes the
                    ' writer even if a write throws.
                    Using destination1 As StreamWriter = New StreamWriter(SaveFileDialog1.FileName, False)

                        ' Exactly one of these branches runs, because this method stops earlier
                        ' when both names are blank. With both names, uselast is 1. With one name,
                        ' that name goes first and uselast is 0. For example, a blank Teamname1
                        ' and "Rovers" in Teamname2 writes "Rovers,,0,".
                        If Teamname1.Text <> " " And Teamname1.Text <> "" And Teamname2.Text <> " " And Teamname2.Text <> "" Then
                            firstname = Teamname1.Text
                            lastname = Teamname2.Text
                            uselast = 1
                        ElseIf Teamname1.Text <> " " And Teamname1.Text <> "" And (Teamname2.Text = " " Or Teamname2.Text = "") Then
                            firstname = Teamname1.Text
                            lastname = Teamname2.Text
                            uselast = 0
                        ElseIf Teamname2.Text <> " " And Teamname2.Text <> "" And (Teamname1.Text = " " Or Teamname1.Text = "") Then
                            firstname = Teamname2.Text
                            lastname = Teamname1.Text
                            uselast = 0
                        End If

                        ' The first file line holds first name, second name, flag, abbreviation,
                        ' the fixed text CITY and stadium. Createfromcard_Load reads these back as
                        ' fields 0 to 5.
                        destination1.WriteLine(firstname & "," & lastname & "," & uselast.ToString & "," & teamabb.Text & "," & "CITY," & stadium.Text & ",")
                        ' The second file line holds background R, G, B, text R, G, B, league,
                        ' country and level, read back as fields 6 to 14. The level is the
                        ' selected item's text.
                        destination1.WriteLine(namebackR.Text & "," & namebackG.Text & "," & namebackB.Text & "," & nameforeR.Text & "," & nameforeG.Text & "," & nameforeB.Text & "," & league.Text & "," & country.Text & "," & leaguelevel.SelectedItem & ",")
                        ' The third and fourth file lines hold the letters derived above, offence
                        ' first and then defence, home before road.
                        destination1.WriteLine(homeoffensiverating & "," & roadoffensiverating & ",")
                        destination1.WriteLine(homedefensiverating & "," & roaddefensiverating & ",")

                        ' player0 is written with the fixed position GK and the number derived
                        ' from gk0rat.
                        destination1.WriteLine("GK," & player0.Text & "," & goalie0createrat & ",")
                        ' Each player line is position, name, rating and a trailing comma, which
                        ' gives the three fields per player that Createfromcard_Load reads.
                        destination1.WriteLine(player1pos.SelectedItem & "," & player1.Text & "," & player1createrat & ",")
                        destination1.WriteLine(player2pos.SelectedItem & "," & player2.Text & "," & player2createrat & ",")
                        destination1.WriteLine(player3pos.SelectedItem & "," & player3.Text & "," & player3createrat & ",")
                        destination1.WriteLine(player4pos.SelectedItem & "," & player4.Text & "," & player4createrat & ",")
                        destination1.WriteLine(player5pos.SelectedItem & "," & player5.Text & "," & player5createrat & ",")
                        destination1.WriteLine(player6pos.SelectedItem & "," & player6.Text & "," & player6createrat & ",")
                        destination1.WriteLine(player7pos.SelectedItem & "," & player7.Text & "," & player7createrat & ",")
                        destination1.WriteLine(player8pos.SelectedItem & "," & player8.Text & "," & player8createrat & ",")
                        destination1.WriteLine(player9pos.SelectedItem & "," & player9.Text & "," & player9createrat & ",")
                        destination1.WriteLine(player10pos.SelectedItem & "," & player10.Text & "," & player10createrat & ",")

                        destination1.WriteLine(player11pos.SelectedItem & "," & player11.Text & "," & player11createrat & ",")
                        destination1.WriteLine(player12pos.SelectedItem & "," & player12.Text & "," & player12createrat & ",")
                        destination1.WriteLine(player13pos.SelectedItem & "," & player13.Text & "," & player13createrat & ",")
                        destination1.WriteLine(player14pos.SelectedItem & "," & player14.Text & "," & player14createrat & ",")
                        ' player16 is written before player15, so the last line is always the
                        ' second goalkeeper.
                        destination1.WriteLine(player16pos.SelectedItem & "," & player16.Text & "," & player16createrat & ",")
                        ' player15 gets the fixed GK position and the number derived from gk1rat.
                        destination1.WriteLine("GK," & player15.Text & "," & goalie1createrat & ",")

                    End Using
                Else
                    ' Same layout as the STAT branch, with every rating taken as a list's text.
                    Using destination1 As StreamWriter = New StreamWriter(SaveFileDialog1.FileName, False)

                        ' Same name rules as the STAT branch: both names give flag 1, and one name
                        ' goes first with flag 0.
                        If Teamname1.Text <> " " And Teamname1.Text <> "" And Teamname2.Text <> " " And Teamname2.Text <> "" Then
                            firstname = Teamname1.Text
                            lastname = Teamname2.Text
                            uselast = 1
                        ElseIf Teamname1.Text <> " " And Teamname1.Text <> "" And (Teamname2.Text = " " Or Teamname2.Text = "") Then
                            firstname = Teamname1.Text
                            lastname = Teamname2.Text
                            uselast = 0
                        ElseIf Teamname2.Text <> " " And Teamname2.Text <> "" And (Teamname1.Text = " " Or Teamname1.Text = "") Then
                            firstname = Teamname2.Text
                            lastname = Teamname1.Text
                            uselast = 0
                        End If

                        destination1.WriteLine(firstname & "," & lastname & "," & uselast.ToString & "," & teamabb.Text & "," & "CITY," & stadium.Text & ",")
                        destination1.WriteLine(namebackR.Text & "," & namebackG.Text & "," & namebackB.Text & "," & nameforeR.Text & "," & nameforeG.Text & "," & nameforeB.Text & "," & league.Text & "," & country.Text & "," & leaguelevel.SelectedItem & ",")

                        ' The rating lists' texts go into the file as they are, so the file holds
                        ' whatever these lists show.
                        destination1.WriteLine(HOFF.SelectedItem & "," & ROFF.SelectedItem & ",")
                        destination1.WriteLine(HDEF.SelectedItem & "," & RDEF.SelectedItem & ",")

                        ' Here player0rat's text is the goalkeeper rating, where the STAT branch
                        ' writes a number derived from gk0rat.
                        destination1.WriteLine("GK," & player0.Text & "," & player0rat.SelectedItem & ",")
                        destination1.WriteLine(player1pos.SelectedItem & "," & player1.Text & "," & player1rat.SelectedItem & ",")
                        destination1.WriteLine(player2pos.SelectedItem & "," & player2.Text & "," & player2rat.SelectedItem & ",")
                        destination1.WriteLine(player3pos.SelectedItem & "," & player3.Text & "," & player3rat.SelectedItem & ",")
                        destination1.WriteLine(player4pos.SelectedItem & "," & player4.Text & "," & player4rat.SelectedItem & ",")
                        destination1.WriteLine(player5pos.SelectedItem & "," & player5.Text & "," & player5rat.SelectedItem & ",")
                        destination1.WriteLine(player6pos.SelectedItem & "," & player6.Text & "," & player6rat.SelectedItem & ",")
                        destination1.WriteLine(player7pos.SelectedItem & "," & player7.Text & "," & player7rat.SelectedItem & ",")
                        destination1.WriteLine(player8pos.SelectedItem & "," & player8.Text & "," & player8rat.SelectedItem & ",")
                        destination1.WriteLine(player9pos.SelectedItem & "," & player9.Text & "," & player9rat.SelectedItem & ",")
                        destination1.WriteLine(player10pos.SelectedItem & "," & player10.Text & "," & player10rat.SelectedItem & ",")

                        destination1.WriteLine(player11pos.SelectedItem & "," & player11.Text & "," & player11rat.SelectedItem & ",")
                        destination1.WriteLine(player12pos.SelectedItem & "," & player12.Text & "," & player12rat.SelectedItem & ",")
                        destination1.WriteLine(player13pos.SelectedItem & "," & player13.Text & "," & player13rat.SelectedItem & ",")
                        destination1.WriteLine(player14pos.SelectedItem & "," & player14.Text & "," & player14rat.SelectedItem & ",")
                        ' player16 again comes before the second goalkeeper, matching the STAT
                        ' branch and the field order Createfromcard_Load expects.
                        destination1.WriteLine(player16pos.SelectedItem & "," & player16.Text & "," & player16rat.SelectedItem & ",")
                        ' player15's rating here is player15rat's text, written on the last line.
                        destination1.WriteLine("GK," & player15.Text & "," & player15rat.SelectedItem & ",")

                    End Using
                End If
            End If

        End If

    End Sub

End Class
