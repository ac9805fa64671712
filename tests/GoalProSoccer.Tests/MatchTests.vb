Public Class MatchTests
    <Fact>
    Sub BoxScoreIsSavedAsText()
        Ui.Run(Sub()
                   Dim game = Ui.StartMatch()
                   Dim saved = Path.Combine(Path.GetTempPath(), "boxscore-test.txt")
                   File.Delete(saved)
                   Ui.ChooseFile(saved, game.Button5)
                   Dim lines = File.ReadAllLines(saved)
                   Assert.Equal("Rovers @ Harbour United   (Quay Park)", lines(0))
                   Assert.Contains(lines, Function(l) l.Contains("Tom Keeper"))
               End Sub)
    End Sub

    <Fact>
    Sub NewMatchResetsStateAndShowsMenu()
        Ui.Run(Sub()
                   Dim game = Ui.StartMatch()
                   vscore = 2
                   timer = 50
                   clockrun = True
                   game.Button2.PerformClick()
                   Assert.True(game.IsDisposed)
                   Assert.True(GoalProSoccer.My.MyProject.Forms.Intro.Visible)
                   Assert.Equal(0, vscore)
                   Assert.Equal(0, timer)
                   Assert.False(clockrun)
               End Sub)
    End Sub
End Class
