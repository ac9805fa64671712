Imports System.Drawing

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The assembly attribute above runs test classes one after another, because every test queues onto
''' Ui's single thread and shares the program's default form instances.
''' </summary>
Public Class StartTests
    <Fact>
    Sub StartShowsSplashThenMenu()
        ' The program runs on the tests' own thread, which Mono's forms share one screen
        ' connection with; it starts with no form open and ends when its menu is closed.
        Ui.Run(Sub()
                   ' Copies OpenForms to an array first, because disposing a form removes it from
                   ' the collection being walked.
                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                       f.Dispose()
                   Next
                   Dim seen As New List(Of String)
                   ' A forms timer is used so that Tick runs on this same thread, inside the
                   ' message loop the program pumps while Invoke blocks below.
                   Dim watch As New System.Windows.Forms.Timer With {.Interval = 50}
                   AddHandler watch.Tick, Sub()
                                              Dim open = Application.OpenForms.Cast(Of Form).ToArray()
                                              For Each f In open
                                                  ' Each form name is recorded once, the first time it
                                                  ' is seen visible, so the list keeps the order in
                                                  ' which forms first appeared.
                                                  If f.Visible And Not seen.Contains(f.Name) Then seen.Add(f.Name)
                                              Next
                                              Dim menu = open.FirstOrDefault(Function(f) f.Name = "Intro" And f.Visible)
                                              ' The menu is closed only after the splash has left
                                              ' OpenForms, not merely hidden. Stopping the timer
                                              ' first keeps a later tick from closing the menu
                                              ' again.
                                              If menu IsNot Nothing And Not open.Any(Function(f) f.Name = "SplashScreen1") Then
                                                  watch.Stop()
                                                  menu.Close()
                                              End If
                                          End Sub
                   watch.Start()
                   ' The entry point takes one String array, so it is wrapped in the object array
                   ' that reflection's Invoke expects.
                   GetType(GoalProSoccer.Intro).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
                   watch.Dispose()
                   ' Fails if any other form was ever visible, or if the menu showed before the
                   ' splash.
                   Assert.Equal({"SplashScreen1", "Intro"}, seen.ToArray())
               End Sub)
    End Sub

    <Fact>
    Sub HomeTeamLoadsIntoMenu()
        Ui.Run(Sub()
                   Dim menu = GoalProSoccer.My.MyProject.Forms.Intro
                   menu.Show()
                   Ui.ChooseFile(Ui.DataFile("home.gps"), menu.Button1)
                   Assert.Equal("Harbour United", menu.homename.Text)
                   ' ToArgb values are compared because Color equality also compares how a colour
                   ' was made, not just its ARGB value.
                   Assert.Equal(Color.FromArgb(255, 255, 0).ToArgb(), menu.homename.ForeColor.ToArgb())
                   Assert.Equal(Color.FromArgb(0, 0, 128).ToArgb(), menu.homename.BackColor.ToArgb())
                   Assert.Equal("England - (North League)", menu.homelocale.Text)
                   Assert.Equal(11, menu.homestarters.Rows.Count)
                   Assert.Equal("Tom Keeper", menu.homestarters.Rows(0).Cells(1).Value)
                   Assert.Equal("Pat Reserve", menu.homebench.Rows(5).Cells(1).Value)
               End Sub)
    End Sub

    <Fact>
    Sub SoundChoiceIsSavedForNextRun()
        Ui.Run(Sub()
                   Dim menu = GoalProSoccer.My.MyProject.Forms.Intro
                   menu.Show()
                   ' The setting is read first so that the second click can return it to the value
                   ' it had, leaving later runs unaffected.
                   Dim was As Boolean = GoalProSoccer.My.Settings.Presound
                   menu.Menu_Sound.PerformClick()
                   ' Reload reads the stored settings back, so this proves the click saved the
                   ' value, not just changed it in memory.
                   GoalProSoccer.My.Settings.Reload()
                   Assert.Equal(Not was, GoalProSoccer.My.Settings.Presound)
                   ' The label names the new state, so a setting that was True now reads SOUND
                   ' OFF.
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
                   ' Exactly these five tabs, in this order.
                   Assert.Equal({"INTRODUCTION", "HOW TO PLAY", "BEHIND THE NUMBERS", "COMPUTER AI", "CHANGES FROM TABLETOP"},
                                help.TabControl1.TabPages.Cast(Of TabPage).Select(Function(t) t.Text).ToArray())
                   ' Each tab's first control must carry some text.
                   Assert.All(help.TabControl1.TabPages.Cast(Of TabPage), Sub(t) Assert.NotEmpty(t.Controls(0).Text))
                   help.Button1.PerformClick()
                   Assert.True(menu.Visible)
                   Assert.False(help.Visible)
               End Sub)
    End Sub
End Class
