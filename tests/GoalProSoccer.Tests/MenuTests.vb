Imports System.Drawing
Imports System.Reflection

''' <summary>
''' Covers the team-loading menu returned by Ui.LoadTeams: loaded team details, starter and bench
''' swaps, scratching, venue ratings and first-leg score entry.
''' </summary>
Public Class MenuTests
    ''' <summary>
    ''' Calls a form's private event handler by name through reflection, because the handlers are
    ''' not public. A misspelt name makes GetMethod return Nothing, and Invoke then throws.
    ''' </summary>
    Private Shared Sub Raise(ByVal form As Object, ByVal handler As String, ByVal sender As Object, ByVal e As EventArgs)
        form.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {sender, e})
    End Sub

    <Fact>
    Sub VisitingTeamLoadsIntoMenu()
        Ui.Run(Sub()
                   Dim menu = Ui.LoadTeams()
                   Assert.Equal("Rovers", menu.visitorname.Text)
                   ' Colors are compared as ARGB values because Color equality also takes into
                   ' account whether a color is named.
                   Assert.Equal(Color.FromArgb(200, 0, 0).ToArgb(), menu.visitorname.BackColor.ToArgb())
                   Assert.Equal("Wales - (South League)", menu.visitorlocale.Text)
                   ' Row 10 is the eleventh starter, and column 1 holds the player's name in both
                   ' grids.
                   Assert.Equal("Bob Volley", menu.visitorstarters.Rows(10).Cells(1).Value)
                   Assert.Equal("Cy Spare", menu.visitorbench.Rows(0).Cells(1).Value)
                   Assert.True(menu.Button3.Enabled)
               End Sub)
    End Sub

    <Fact>
    Sub StarterSwapsWithBenchAndKeeperOnlyWithLastRow()
        Ui.Run(Sub()
                   Dim menu = Ui.LoadTeams()
                   ' Button4 swaps the current home starter row with the current home bench row,
                   ' and Button5 does the same for the visitors.
                   menu.homestarters.CurrentCell = menu.homestarters.Rows(3).Cells(1)
                   menu.homebench.CurrentCell = menu.homebench.Rows(2).Cells(1)
                   menu.Button4.PerformClick()
                   Assert.Equal("Max Spare", menu.homestarters.Rows(3).Cells(1).Value)
                   Assert.Equal("Cal Stone", menu.homebench.Rows(2).Cells(1).Value)
                   menu.visitorstarters.CurrentCell = menu.visitorstarters.Rows(0).Cells(1)
                   menu.visitorbench.CurrentCell = menu.visitorbench.Rows(2).Cells(1)
                   ' The keeper in starter row 0 stays put when bench row 2 is chosen.
                   menu.Button5.PerformClick()
                   Assert.Equal("Rob Gloves", menu.visitorstarters.Rows(0).Cells(1).Value)
                   menu.visitorbench.CurrentCell = menu.visitorbench.Rows(5).Cells(1)
                   ' Bench row 5, the last row, is the one that can replace the keeper.
                   menu.Button5.PerformClick()
                   Assert.Equal("Hub Reserve", menu.visitorstarters.Rows(0).Cells(1).Value)
               End Sub)
    End Sub

    <Fact>
    Sub ScratchedBenchPlayerCannotComeOnUntilUnscratched()
        Ui.Run(Sub()
                   Dim menu = Ui.LoadTeams()
                   menu.homebench.CurrentCell = menu.homebench.Rows(1).Cells(1)
                   ' A double-click on a bench name scratches that player by adding a leading '-'.
                   Raise(menu, "homebench_CellDoubleClick", menu.homebench, New DataGridViewCellEventArgs(1, 1))
                   Assert.Equal("-Lou Spare", menu.homebench.Rows(1).Cells(1).Value)
                   menu.homestarters.CurrentCell = menu.homestarters.Rows(5).Cells(1)
                   ' The scratched bench player can't be swapped in, so starter row 5 keeps Eli
                   ' Pass.
                   menu.Button4.PerformClick()
                   Assert.Equal("Eli Pass", menu.homestarters.Rows(5).Cells(1).Value)
                   ' A second double-click takes the mark off again.
                   Raise(menu, "homebench_CellDoubleClick", menu.homebench, New DataGridViewCellEventArgs(1, 1))
                   Assert.Equal("Lou Spare", menu.homebench.Rows(1).Cells(1).Value)
                   menu.visitorbench.CurrentCell = menu.visitorbench.Rows(0).Cells(1)
                   Raise(menu, "visitorbench_CellDoubleClick", menu.visitorbench, New DataGridViewCellEventArgs(1, 0))
                   Assert.Equal("-Cy Spare", menu.visitorbench.Rows(0).Cells(1).Value)
                   ' A bench row whose name field the team file left empty can neither be
                   ' scratched nor come on.
                   menu.homebench.Rows(2).Cells(1).Value = ""
                   menu.homebench.CurrentCell = menu.homebench.Rows(2).Cells(1)
                   ' Double-clicking the empty name and then swapping both leave the grids
                   ' unchanged.
                   Raise(menu, "homebench_CellDoubleClick", menu.homebench, New DataGridViewCellEventArgs(1, 2))
                   menu.Button4.PerformClick()
                   Assert.Equal("", menu.homebench.Rows(2).Cells(1).Value)
                   Assert.Equal("Eli Pass", menu.homestarters.Rows(5).Cells(1).Value)
               End Sub)
    End Sub

    <Fact>
    Sub VenueBoldsRatingsInForceAndFirstLegTakesDigitsOnly()
        Ui.Run(Sub()
                   Dim menu = Ui.LoadTeams()
                   ' Venue index 1 bolds home_ro and index 0 bolds home_ho, which marks the rating
                   ' in force.
                   menu.ComboBox3.SelectedIndex = 1
                   Assert.True(menu.home_ro.Font.Bold)
                   Assert.False(menu.home_ho.Font.Bold)
                   menu.ComboBox3.SelectedIndex = 0
                   Assert.True(menu.home_ho.Font.Bold)
                   ' Ticking secondleg shows the first-leg score boxes.
                   menu.secondleg.Checked = True
                   Assert.True(menu.vislegonescore.Visible)
                   Dim letter As New KeyPressEventArgs("x"c)
                   Raise(menu, "vislegonescore_KeyPress", menu.vislegonescore, letter)
                   ' A letter key is marked handled, so it never reaches the box, while a digit
                   ' passes through.
                   Assert.True(letter.Handled)
                   Dim digit As New KeyPressEventArgs("2"c)
                   Raise(menu, "homlegonescore_KeyPress", menu.homlegonescore, digit)
                   Assert.False(digit.Handled)
                   ' Unticked again so that later tests using the same menu don't start in
                   ' second-leg mode.
                   menu.secondleg.Checked = False
               End Sub)
    End Sub
End Class
