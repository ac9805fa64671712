''' <summary>
''' Drives a whole match form through the Ui helpers: saving the box score to a file, leaving a
''' match for the menu, and quick-sim play driven by Timer1. Each test opens its match with
''' Ui.StartMatch inside Ui.Run. Module-level globals such as vscore, Module1.timer, clockrun and
''' the golden-goal flags carry over from one match to the next, so the reset test checks them
''' across two starts.
''' </summary>
Public Class MatchTests
    <Fact>
    Sub BoxScoreIsSavedAsText()
        Ui.Run(Sub()
                   ' The team file left the home side's second keeper empty.
                   Dim game = Ui.StartMatch(Sub(menu) menu.homebench(1, 5).Value = "")
                   ' The home keeper has taken a shoot-out kick, which marks his name.
                   game.homestarters(1, 0).Value = "-Tom Keeper"
                   Dim saved = Path.Combine(Path.GetTempPath(), "boxscore-test.txt")
                   File.Delete(saved)
                   ' The save goes through Button5 with the chosen path, and Ui.Messages must come
                   ' back empty, so neither the '-' marked keeper nor the blank bench name may
                   ' stop the save with a message.
                   Assert.Equal("", Ui.Messages(Sub() Ui.ChooseFile(saved, game.Button5)))
                   Dim lines = File.ReadAllLines(saved)
                   Assert.Equal("Rovers @ Harbour United   (Quay Park)", lines(0))
                   ' The saved keeper line drops the leading '-' and adds (GK) after two blank
                   ' tab-separated fields.
                   Assert.Contains("     " & vbTab & "     " & vbTab & "Tom Keeper (GK)", lines)
                   ' The empty second keeper still gets a line, leaving just ' (GK)'.
                   Assert.Contains("     " & vbTab & "     " & vbTab & " (GK)", lines)
               End Sub)
    End Sub

    <Fact>
    Sub NewMatchResetsStateAndShowsMenu()
        Ui.Run(Sub()
                   Dim game = Ui.StartMatch()
                   vscore = 2
                   Module1.timer = 50
                   clockrun = True
                   Goldengoal = True
                   Goldengoaled = True
                   ' Button4 changes the speed, so the later checks can show that the next match
                   ' starts back at 100% with a 4000 ms interval.
                   game.Button4.PerformClick()
                   game.Button2.PerformClick()
                   Assert.True(game.IsDisposed)
                   Assert.True(GoalProSoccer.My.MyProject.Forms.Intro.Visible)
                   Assert.Equal(0, vscore)
                   Assert.Equal(0, Module1.timer)
                   Assert.False(clockrun)
                   ' What the last match left is reset when the next one opens.
                   game = Ui.StartMatch()
                   Assert.False(Goldengoal)
                   Assert.False(Goldengoaled)
                   Assert.Equal("SPEED [100%]", game.Button4.Text)
                   Assert.Equal(4000, game.Timer1.Interval)
               End Sub)
    End Sub

    <Fact>
    Sub QuickSimRollsOnByItselfAtTheSpeedSet()
        Ui.Run(Sub()
                   Dim game = Ui.StartMatch()
                   game.Button6.PerformClick()
                   game.Button4.PerformClick()
                   Assert.Equal("SPEED [75%]", game.Button4.Text)
                   Assert.Equal(5000, game.Timer1.Interval)
                   game.Button10.PerformClick()
                   Assert.Equal("CPU", game.V_CONTROL.Text)
                   Assert.Equal("CPU", game.H_CONTROL.Text)
                   Assert.Equal("SOUND [OFF]", game.Button1.Text)
                   Assert.Equal(100, game.Timer1.Interval)
                   Assert.False(game.OPTION_PANEL.Visible)
                   Dim wait = 0
                   ' Waits at most 500 rounds of 10 ms for the clock to reach 3 minutes, pumping
                   ' messages so Timer1 can tick.
                   Do Until Module1.timer >= 3 Or wait = 500
                       Application.DoEvents()
                       Threading.Thread.Sleep(10)
                       wait += 1
                   Loop
                   ' Autoroll is switched off before the assert so the timer stops driving play
                   ' once the test ends.
                   game.AutorollBox.Checked = False
                   Assert.True(Module1.timer >= 3)
               End Sub)
    End Sub
End Class
