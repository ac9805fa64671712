''' <summary>
''' The computer's decisions for a side set to CPU: its shot in the shooting zones and its
''' substitutions, each carried out by the next NEXT press as the program does.
''' </summary>
Public Class CpuTests
    Implements IDisposable

    ' Marks a starter injured as the injury code in Form2.Unusual.vb does.
    Private Shared Sub Injure(ByVal grid As DataGridView, ByVal row As Integer)
        grid(3, row).Value = "-" & grid(3, row).Value
        grid(1, row).Value = "-" & grid(1, row).Value
    End Sub

    ' The menu keeps its choices from test to test, so the defaults come back after each one.
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub()
                   Dim menu = GoalProSoccer.My.MyProject.Forms.Intro
                   menu.vcontrol.SelectedIndex = 0
                   menu.hcontrol.SelectedIndex = 0
                   menu.subs.SelectedIndex = 2
                   Dice = New Random()
               End Sub)
    End Sub

    <Fact>
    Sub CpuVisitorsDecideToShootAndNextTakesTheShot()
        Ui.Run(Sub()
                   Dim game = Ui.StartMatch(Sub(menu) menu.vcontrol.SelectedIndex = 1)
                   game.NEXTBUTTON.PerformClick()
                   ' After the kick-off, the visitors carry the ball into zone 7 with their best
                   ' shooter, where clockmotion asks the CPU.
                   Dice = New Random(7)
                   zone = 7
                   assistor1 = "Bob Volley"
                   V_SHOT = False
                   For tries = 1 To 50
                       game.vcpushootcalc()
                       If V_SHOT Then Exit For
                   Next
                   Assert.True(V_SHOT)
                   Assert.False(game.shootv.Visible)
                   game.NEXTBUTTON.Enabled = True
                   game.NEXTBUTTON.PerformClick()
                   Assert.False(V_SHOT)
                   Assert.True(shotaction)
                   Assert.StartsWith("Bob Volley ", game.pbp.Text)
                   Assert.EndsWith(" " & game.pbp.Text, game.Matchsummary.Text)
               End Sub)
    End Sub

    <Fact>
    Sub HandingAPendingLastZoneShotToTheCpuPlaysOn()
        Ui.Run(Sub()
                   Dim game = Ui.StartMatch()
                   game.NEXTBUTTON.PerformClick()
                   ' The home side is offered the shot in zone 1, where NEXT is off, with auto
                   ' roll on; the user then hands the side to the CPU in the options.
                   zone = 1
                   assistor1 = "Hal Shot"
                   H_SHOT = False
                   game.AutorollBox.Checked = True
                   game.Timer1.Enabled = False
                   game.shooth.Visible = True
                   game.NEXTBUTTON.Enabled = False
                   game.Button6.PerformClick()
                   game.H_CONTROL.PerformClick()
                   Assert.Equal("CPU", game.H_CONTROL.Text)
                   Assert.True(H_SHOT)
                   Assert.True(game.Timer1.Enabled)
                   Assert.True(game.NEXTBUTTON.Enabled)
                   game.AutorollBox.Checked = False
                   game.Timer1.Enabled = False
                   game.NEXTBUTTON.PerformClick()
                   Assert.True(shotaction)
                   Assert.StartsWith("Hal Shot ", game.pbp.Text)
               End Sub)
    End Sub

    <Fact>
    Sub CpuReplacesAnInjuredStarterFromHisPositionList()
        Ui.Run(Sub()
                   ' The team file left the first bench name empty.
                   Dim game = Ui.StartMatch(Sub(menu)
                                                menu.vcontrol.SelectedIndex = 1
                                                menu.visitorbench(1, 0).Value = ""
                                            End Sub)
                   ' Forward Abe Head (row 9) is hurt. The visitors' best bench forward is Ed
                   ' Spare; the best midfielder Gil Spare is rated the same.
                   Injure(game.Visitorstarters, 9)
                   game.pbp.Text = "Abe Head goes down hard!"
                   vpossession = True
                   game.enablesubs()
                   Assert.True(vautosubtime)
                   Assert.False(game.vsubbutton.Visible)
                   vautosubtime = False
                   game.vautosub()
                   Assert.Equal("Abe Head goes down hard!", game.pbp.Text)
                   Assert.Equal("-Abe Head", game.Visitorstarters(1, 9).Value)
                   game.NEXTBUTTON.Enabled = True
                   game.NEXTBUTTON.PerformClick()
                   Assert.Equal("Ed Spare", game.Visitorstarters(1, 9).Value)
                   Assert.Equal("-Abe Head", game.Visitorbench(1, 2).Value)
                   Assert.Equal("Substitutions remaining: 2", game.vsubstitutes.Text)
                   Assert.Contains("**SUB Substitution coming for Rovers... Ed Spare is coming on for Abe Head...", game.Matchsummary.Text)
               End Sub)
    End Sub

    <Fact>
    Sub CpuHomeSideMakesNoSubstitutionWhenNoneAreLeft()
        Ui.Run(Sub()
                   Dim game = Ui.StartMatch(Sub(menu)
                                                menu.hcontrol.SelectedIndex = 1
                                                menu.subs.SelectedIndex = 0
                                            End Sub)
                   Assert.Equal("Substitutions remaining: 1", game.hsubstitutes.Text)
                   Injure(game.homestarters, 9)
                   game.hautosub()
                   game.NEXTBUTTON.Enabled = True
                   game.NEXTBUTTON.PerformClick()
                   Assert.Equal("Max Spare", game.homestarters(1, 9).Value)
                   Assert.Equal("Substitutions remaining: 0", game.hsubstitutes.Text)
                   ' Defender Al Back is hurt next, with Kit Spare on the bench and none left.
                   Injure(game.homestarters, 1)
                   game.hautosub()
                   Assert.False(HCPU_SUB)
                   game.NEXTBUTTON.Enabled = True
                   game.NEXTBUTTON.PerformClick()
                   Assert.Equal("-Al Back", game.homestarters(1, 1).Value)
                   Assert.Equal("Kit Spare", game.homebench(1, 0).Value)
                   Assert.Equal("Substitutions remaining: 0", game.hsubstitutes.Text)
               End Sub)
    End Sub

    <Fact>
    Sub CpuPassesOverASentOffStarterForTheNextBetterPair()
        Ui.Run(Sub()
                   Dim game = Ui.StartMatch(Sub(menu) menu.vcontrol.SelectedIndex = 1)
                   ' Abe Head (FWD, row 9) would gain most from Ed Spare, but he is sent off.
                   ' Next is Xan Engine (MID 2, row 6), for Gil Spare (3).
                   game.Visitorstarters(2, 9).Value = "0"
                   game.Visitorstarters(3, 9).Value = "R"
                   game.Visitorstarters(2, 4).Value = "3"
                   game.vautosub()
                   game.NEXTBUTTON.Enabled = True
                   game.NEXTBUTTON.PerformClick()
                   Assert.Equal("Abe Head", game.Visitorstarters(1, 9).Value)
                   Assert.Equal("Gil Spare", game.Visitorstarters(1, 6).Value)
                   Assert.Equal("-Xan Engine", game.Visitorbench(1, 4).Value)
               End Sub)
    End Sub
End Class
