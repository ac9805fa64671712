Imports System.Drawing
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests
    <Fact>
    Sub StartShowsSplashThenMenu()
        Dim seen As New List(Of String)
        Dim before = Application.OpenForms.Cast(Of Form).ToArray()
        Dim app As New Thread(Sub() GetType(GoalProSoccer.Intro).Assembly.EntryPoint.Invoke(Nothing, {New String() {}}))
        app.SetApartmentState(ApartmentState.STA)
        app.IsBackground = True
        app.Start()
        Dim menu As Form = Nothing
        For wait = 1 To 300
            Thread.Sleep(100)
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                If before.Contains(f) Or Not f.Visible Then Continue For
                If Not seen.Contains(f.Name) Then seen.Add(f.Name)
                If f.Name = "Intro" Then menu = f
            Next
            If menu IsNot Nothing Then Exit For
        Next
        Assert.NotNull(menu)
        Assert.Equal("SplashScreen1", seen(0))
        For wait = 1 To 50
            If Not Application.OpenForms.Cast(Of Form).Any(Function(f) f.Name = "SplashScreen1") Then Exit For
            Thread.Sleep(100)
        Next
    End Sub

    <Fact>
    Sub HomeTeamLoadsIntoMenu()
        Ui.Run(Sub()
                   Dim menu = GoalProSoccer.My.MyProject.Forms.Intro
                   menu.Show()
                   Ui.ChooseFile(Ui.DataFile("home.gps"), menu.Button1)
                   Assert.Equal("Harbour United", menu.homename.Text)
                   Assert.Equal(Color.FromArgb(255, 255, 0).ToArgb(), menu.homename.ForeColor.ToArgb())
                   Assert.Equal(Color.FromArgb(0, 0, 128).ToArgb(), menu.homename.BackColor.ToArgb())
                   Assert.Equal("England - (North League)", menu.homelocale.Text)
                   Assert.Equal(11, menu.homestarters.Rows.Count)
                   Assert.Equal("Tom Keeper", menu.homestarters.Rows(0).Cells(1).Value)
                   Assert.Equal("Pat Reserve", menu.homebench.Rows(5).Cells(1).Value)
               End Sub)
    End Sub

    <Fact>
    Sub MatchOpensWithBothTeams()
        Ui.Run(Sub()
                   Dim game = Ui.StartMatch()
                   Assert.True(game.Visible)
                   Assert.Equal("Rovers", vteamname)
               End Sub)
    End Sub

    <Fact>
    Sub SoundChoiceIsSavedForNextRun()
        Ui.Run(Sub()
                   Dim menu = GoalProSoccer.My.MyProject.Forms.Intro
                   menu.Show()
                   Dim was As Boolean = GoalProSoccer.My.Settings.Presound
                   menu.Menu_Sound.PerformClick()
                   GoalProSoccer.My.Settings.Reload()
                   Assert.Equal(Not was, GoalProSoccer.My.Settings.Presound)
                   Assert.Equal(If(was, "SOUND OFF", "SOUND ON"), menu.Menu_Sound.Text)
                   menu.Menu_Sound.PerformClick()
                   GoalProSoccer.My.Settings.Reload()
                   Assert.Equal(was, GoalProSoccer.My.Settings.Presound)
               End Sub)
    End Sub

    <Fact>
    Sub HelpWindowShowsItsTabsAndGoesBack()
        Ui.Run(Sub()
                   Dim menu = GoalProSoccer.My.MyProject.Forms.Intro
                   menu.Show()
                   menu.Button9.PerformClick()
                   Dim help = GoalProSoccer.My.MyProject.Forms.Form6
                   Assert.True(help.Visible)
                   Assert.False(menu.Visible)
                   Assert.Equal({"INTRODUCTION", "HOW TO PLAY", "BEHIND THE NUMBERS", "COMPUTER AI", "CHANGES FROM TABLETOP"},
                                help.TabControl1.TabPages.Cast(Of TabPage).Select(Function(t) t.Text).ToArray())
                   Assert.All(help.TabControl1.TabPages.Cast(Of TabPage), Sub(t) Assert.NotEmpty(t.Controls(0).Text))
                   help.Button1.PerformClick()
                   Assert.True(menu.Visible)
                   Assert.False(help.Visible)
               End Sub)
    End Sub
End Class
