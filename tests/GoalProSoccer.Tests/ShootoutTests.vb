Public Class ShootoutTests
    ''' <summary>
    ''' Starts a match with a tiebreak that ends in penalties (index 1 of the menu's extra time
    ''' list, "Penalty Kicks", unless another is given), then sets the state the period-end branch
    ''' of NEXTBUTTON_Click expects at the minute given (90' unless another) with the score level,
    ''' as if the match had been played up to it, in halves of 45 minutes unless index 1 (30) is given.
    ''' </summary>
    Private Function LevelAtFullTime(ByVal vcontrol As Integer, ByVal hcontrol As Integer, Optional ByVal tiebreak As Integer = 1, Optional ByVal minute As Integer = 90, Optional ByVal halves As Integer = 0) As GoalProSoccer.Form2
        Dim game = Ui.StartMatch(Sub(menu)
                                     menu.ComboBox1.SelectedIndex = halves
                                     menu.ComboBox2.SelectedIndex = tiebreak
                                     menu.vcontrol.SelectedIndex = vcontrol
                                     menu.hcontrol.SelectedIndex = hcontrol
                                 End Sub)
        game.AutorollBox.Checked = False
        startplay = False
        startattack = False
        shotaction = False
        clockrun = False
        VCPU_SUB = False
        HCPU_SUB = False
        V_SHOT = False
        H_SHOT = False
        vpksubs = False
        hpksubs = False
        pkwalkup = False
        pkshootoutresult = False
        pkshootoutredux = False
        vscore = 1
        hscore = 1
        timer = minute
        game.time.Text = minute & "'"
        END_PERIOD = True
        Return game
    End Function

    ''' <summary>Marks a starter as sent off, as the red card code does.</summary>
    Private Sub SendOff(ByVal grid As DataGridView, ByVal row As Integer)
        grid(3, row).Value = "R"
        grid(1, row).Value = "-" & grid(1, row).Value
    End Sub

    Private Function LeftToShoot(ByVal grid As DataGridView) As Integer
        Dim n As Integer = 0
        For b = 0 To 10
            Dim name As String = grid(1, b).Value
            If Not name.StartsWith("-") And Not name.StartsWith(" ") Then n += 1
        Next
        Return n
    End Function

    ''' <summary>Presses NEXT until the match reads "FT", at most a bounded number of times.</summary>
    Private Sub PlayToFullTime(ByVal game As GoalProSoccer.Form2)
        For press = 1 To 200
            If game.time.Text = "FT" Then Exit For
            game.NEXTBUTTON.PerformClick()
        Next
    End Sub

    <Theory>
    <InlineData(0, 120)>
    <InlineData(1, 90)>
    Sub LevelAfterExtraTimeGoesToPenaltiesAndEndsWithAWinner(ByVal halves As Integer, ByVal minute As Integer)
        Ui.Run(Sub()
                   Dice = New Random(5)
                   ' ":30, then PKs", level at the end of extra time, with the ball left in play by
                   ' the last step.
                   Dim game = LevelAtFullTime(1, 1, 4, minute, halves)
                   FACrollaction = True
                   game.NEXTBUTTON.PerformClick()
                   Assert.Contains("headed to penalty kicks", game.pbp.Text)
                   game.NEXTBUTTON.PerformClick()
                   Assert.Equal("PK", game.time.Text)
                   Assert.True(pkwalkup)
                   PlayToFullTime(game)
                   Assert.Equal("FT", game.time.Text)
                   Assert.True(gameover)
                   Dim first, second As Integer
                   If winner = "H" Then
                       first = hpks : second = vpks
                       Assert.Contains(hraw(0) & " wins in penalties", game.pbp.Text)
                   Else
                       Assert.Equal("V", winner)
                       first = vpks : second = hpks
                       Assert.Contains(vraw(0) & " wins in penalties", game.pbp.Text)
                   End If
                   Assert.True(first > second)
                   Assert.Equal("(" & first & "-" & second & " PKs)", PKresultforbox)
               End Sub)
    End Sub

    <Fact>
    Sub HumanSideWithMorePlayersPicksOneToSitOutFirst()
        Ui.Run(Sub()
                   Dice = New Random(1)
                   Dim game = LevelAtFullTime(1, 0)
                   SendOff(game.Visitorstarters, 5)
                   game.NEXTBUTTON.PerformClick()
                   game.NEXTBUTTON.PerformClick()
                   Assert.StartsWith("[", game.pbp.Text)
                   Assert.True(hpksubs)
                   Assert.False(pkwalkup)
                   Assert.Equal(10, game.homestarters.CurrentRow.Index)
                   ' The player picks row 3 instead of the preselected row.
                   game.homestarters.CurrentCell = game.homestarters(1, 3)
                   game.NEXTBUTTON.PerformClick()
                   Assert.StartsWith("-", game.homestarters(1, 3).Value)
                   Assert.Equal(10, LeftToShoot(game.homestarters))
                   Assert.Equal(10, LeftToShoot(game.Visitorstarters))
                   Assert.False(hpksubs)
                   Assert.True(pkwalkup)
               End Sub)
    End Sub

    <Fact>
    Sub CpuSideLeavesOutAnOutfielderNotAlreadyMarked()
        Ui.Run(Sub()
                   Dice = New Random(2)
                   Dim game = LevelAtFullTime(1, 1)
                   SendOff(game.homestarters, 1)
                   SendOff(game.Visitorstarters, 1)
                   SendOff(game.Visitorstarters, 2)
                   game.NEXTBUTTON.PerformClick()
                   game.NEXTBUTTON.PerformClick()
                   Assert.True(hpksubs)
                   Dim picked As Integer = game.homestarters.CurrentRow.Index
                   Assert.NotEqual(0, picked)
                   Assert.NotEqual(1, picked)
                   game.NEXTBUTTON.PerformClick()
                   Assert.StartsWith("-", game.homestarters(1, picked).Value)
                   Assert.Equal(9, LeftToShoot(game.homestarters))
                   Assert.True(pkwalkup)
               End Sub)
    End Sub

    <Fact>
    Sub ShootoutLongerThanTheShootersLeftBringsThemBack()
        ' Four visitors are sent off, so each side has seven to shoot. Seeds are tried in order
        ' until a shootout outlasts them, and that one must still end with a winner. First, once
        ' all eleven of a side have shot, all eleven come back.
        Ui.Run(Sub()
                   Dim game = LevelAtFullTime(1, 1)
                   For Each grid In {game.Visitorstarters, game.homestarters}
                       For b = 0 To 10
                           grid(1, b).Value = "-" & grid(1, b).Value
                       Next
                   Next
                   pkround = 12
                   game.PKPREACTION()
                   Assert.Equal(11, LeftToShoot(game.Visitorstarters))
                   Assert.Equal(11, LeftToShoot(game.homestarters))
                   Dim seed As Integer = 0
                   Do
                       seed += 1
                       Assert.True(seed < 100)
                       Dice = New Random(seed)
                       game = LevelAtFullTime(1, 1)
                       For b = 1 To 4
                           SendOff(game.Visitorstarters, b)
                       Next
                       PlayToFullTime(game)
                   Loop Until pkround > 15
                   Assert.Equal("FT", game.time.Text)
                   Assert.True(gameover)
                   Assert.Contains("wins in penalties", game.pbp.Text)
               End Sub)
    End Sub
End Class
