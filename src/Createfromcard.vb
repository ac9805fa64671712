Imports System.IO

Partial Public Class Createfromcard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the form, fills and clamps defaults, works out ratings in STAT mode, then writes the
    ''' team as a comma-separated .gps text file.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Dim result As Integer

        ' The checks run in order and only the first failing one shows a message. Nothing below
        ' runs and no file is written until every check passes. Throughout this form, blank means
        ' exactly "" or a single space, so text of two spaces counts as filled. The team needs
        ' only one of the two names.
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

        ElseIf player0.Text = "" Or player1.Text = "" Or player2.Text = "" Or player3.Text = "" Or player4.Text = "" Or player5.Text = "" Or player6.Text = "" Or player7.Text = "" Or player8.Text = "" Or player9.Text = "" Or player10.Text = "" Or player11.Text = "" Or player12.Text = "" Or player13.Text = "" Or player14.Text = "" Or player15.Text = "" Then
            result = MsgBox("Please make sure all player spots are filled.", MsgBoxStyle.OkOnly, "Goal Pro Soccer!")

        ElseIf player0.Text = " " Or player1.Text = " " Or player2.Text = " " Or player3.Text = " " Or player4.Text = " " Or player5.Text = " " Or player6.Text = " " Or player7.Text = " " Or player8.Text = " " Or player9.Text = " " Or player10.Text = " " Or player11.Text = " " Or player12.Text = " " Or player13.Text = " " Or player14.Text = " " Or player15.Text = " " Then
            result = MsgBox("Please make sure all player spots are filled.", MsgBoxStyle.OkOnly, "Goal Pro Soccer!")
        Else

            ' Only empty values and values above 255 are changed, and the corrected text is
            ' written back into the box. The user therefore sees it even if the save is then
            ' cancelled. CInt throws on text that is not a number.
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

            ' In STAT mode every rating is worked out here from goals, games and the goalkeeper
            ' and goal lists. These variables are only read by the STAT branch of the save below.
            ' This all runs before the save dialog, so blank boxes set to "0" stay that way even
            ' if the user cancels.
            If edittype = "STAT" Then
                ' Blank goals and games boxes are set to "0" so the rating code below finds a
                ' number in every box. player15 has no such boxes because it is written as the
                ' second goalkeeper and rated from gk1rat instead.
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
                ' reaches the division below. The test compares the text to "0", which is the
                ' value the blank-filling above writes.
                If player1gp.Text = "0" Or player1g.Text = "0" Then
                    player1createrat = "0"
                Else
                    ' The / operator divides as floating point before the Decimal conversion, so
                    ' the ratio keeps its fraction. For example, 12 goals in 15 games gives 0.8,
                    ' which rates "3". 6 goals in 8 games gives 0.75, which rates only "1".
                    Dim tempbleerp4 As Decimal = CInt(player1g.Text) / CInt(player1gp.Text)
                    ' Select Case uses the first Case whose range holds the value. These ranges
                    ' share their ends, so each boundary falls into the lower band: 0.25 gives
                    ' "0", 0.5 gives "1", 0.75 takes the 0.5 To 0.75 case, and exactly 1 takes the
                    ' 0.75 To 1 case. Reordering the cases would move these boundary values up a
                    ' band.
                    Select Case tempbleerp4
                        Case 0 To 0.25
                            player1createrat = "0"
                        Case 0.25 To 0.5
                            player1createrat = "1"
                        Case 0.5 To 0.75
                            ' Under 10 goals, a player stays one band lower in the middle bands
                            ' and gets "2" above one goal per game. So 5 goals in 4 games (1.25)
                            ' rates "2", while 20 goals in 10 games (2.0) rates "4". Ratios under
                            ' 0.5 give the same result whatever the goal count.
                            If CInt(player1g.Text) < 10 Then
                                player1createrat = "1"
                            Else
                                player1createrat = "2"
                            End If
                        Case 0.75 To 1
                            If CInt(player1g.Text) < 10 Then
                                player1createrat = "2"
                            Else
                                player1createrat = "3"
                            End If
                        Case 1 To 100000000
                            If CInt(player1g.Text) < 10 Then
                                player1createrat = "2"
                            Else
                                player1createrat = "4"
                            End If
                    End Select
                End If
                If player2gp.Text = "0" Or player2g.Text = "0" Then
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
                If player3gp.Text = "0" Or player3g.Text = "0" Then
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
                If player4gp.Text = "0" Or player4g.Text = "0" Then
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
                If player5gp.Text = "0" Or player5g.Text = "0" Then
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
                If player6gp.Text = "0" Or player6g.Text = "0" Then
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
                If player7gp.Text = "0" Or player7g.Text = "0" Then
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
                If player8gp.Text = "0" Or player8g.Text = "0" Then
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
                If player9gp.Text = "0" Or player9g.Text = "0" Then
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
                If player10gp.Text = "0" Or player10g.Text = "0" Then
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
                If player11gp.Text = "0" Or player11g.Text = "0" Then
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
                If player12gp.Text = "0" Or player12g.Text = "0" Then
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
                If player13gp.Text = "0" Or player13g.Text = "0" Then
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
                If player14gp.Text = "0" Or player14g.Text = "0" Then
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

                ' Goalkeeper ratings go down as the list index goes up: 0 gives "10" and 3 gives
                ' "7". Every other index gives "6", including -1 when nothing is selected.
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

                ' player16 uses the same goals-per-game bands as the outfield players above. It is
                ' rated after the goalkeepers but written before player15.
                If player16gp.Text = "0" Or player16g.Text = "0" Then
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

                ' The first entry gives "A" and each later entry the next letter. Index 6 and
                ' above, and -1 when nothing is selected, give "G".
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

                ' The defensive scale runs the other way from the offensive one: the first entry
                ' gives "G" and later entries count back toward "A". Index 6 and above, and -1
                ' when nothing is selected, fall to the Else and give "A".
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

            Dim SaveFileDialog1 As New SaveFileDialog()

            SaveFileDialog1.Filter = "Goal Pro Soccer Team files (*.gps)|*.gps"
            SaveFileDialog1.FilterIndex = 2
            ' RestoreDirectory puts the current directory back after the dialog closes, so
            ' browsing to another folder does not move relative paths used elsewhere.
            SaveFileDialog1.RestoreDirectory = True
            ' The team file is written only when the dialog returns OK. Cancelling leaves the form
            ' with its adjusted colour and stat boxes and writes nothing.
            If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                If edittype = "STAT" Then
                    ' False overwrites an existing file of the same name instead of appending to
                    ' it.
                    Using destination1 As StreamWriter = New StreamWriter(SaveFileDialog1.FileName, False)

                        ' Validation has already made sure at least one name is not blank, so
                        ' exactly one of these branches runs. With both names, uselast is 1. With
                        ' only one, that name goes into firstname, the blank one goes into
                        ' lastname, and uselast is 0.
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

                        ' The first line holds both names, the flag for using both, the
                        ' abbreviation, the fixed text CITY and the stadium. Every line ends with
                        ' a trailing comma and nothing is quoted, so a comma typed into any field
                        ' adds a field and shifts the ones after it.
                        destination1.WriteLine(firstname & "," & lastname & "," & uselast.ToString & "," & teamabb.Text & "," & "CITY," & stadium.Text & ",")
                        ' Background colour comes before foreground here, the opposite of the
                        ' order they are checked above.
                        destination1.WriteLine(namebackR.Text & "," & namebackG.Text & "," & namebackB.Text & "," & nameforeR.Text & "," & nameforeG.Text & "," & nameforeB.Text & "," & league.Text & "," & country.Text & "," & leaguelevel.SelectedItem & ",")
                        ' Offensive ratings come first, home then road. The next line holds the
                        ' defensive pair in the same order.
                        destination1.WriteLine(homeoffensiverating & "," & roadoffensiverating & ",")
                        destination1.WriteLine(homedefensiverating & "," & roaddefensiverating & ",")

                        ' The row order is part of the format. The goalkeeper player0 comes first,
                        ' then outfield players 1 to 14, then player16, and player15 last as the
                        ' second goalkeeper. Writing player16 before player15 keeps both
                        ' goalkeepers at the ends.
                        destination1.WriteLine("GK," & player0.Text & "," & goalie0createrat & ",")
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
                        destination1.WriteLine(player16pos.SelectedItem & "," & player16.Text & "," & player16createrat & ",")
                        destination1.WriteLine("GK," & player15.Text & "," & goalie1createrat & ",")

                    End Using
                Else
                    ' This writer keeps the same line layout as the STAT one, so both modes
                    ' produce files of one format. Only the source of each rating differs.
                    Using destination1 As StreamWriter = New StreamWriter(SaveFileDialog1.FileName, False)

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

                        ' Outside STAT mode, ratings are written exactly as chosen in the lists.
                        ' SelectedItem is Nothing when no entry is chosen, and & turns that into
                        ' an empty field rather than failing.
                        destination1.WriteLine(HOFF.SelectedItem & "," & ROFF.SelectedItem & ",")
                        destination1.WriteLine(HDEF.SelectedItem & "," & RDEF.SelectedItem & ",")

                        ' The first goalkeeper's rating comes from player0rat here, not from
                        ' gk0rat as in STAT mode.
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
                        destination1.WriteLine(player16pos.SelectedItem & "," & player16.Text & "," & player16rat.SelectedItem & ",")
                        destination1.WriteLine("GK," & player15.Text & "," & player15rat.SelectedItem & ",")

                    End Using
                End If
            End If

        End If

    End Sub

End Class
