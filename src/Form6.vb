Public Class Form6

    Private Sub TabPage5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage5.Click

    End Sub

    ''' <summary>
    ''' Hides rather than closes, so this form can be shown again later.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Intro.Show()
        Me.Hide()
    End Sub
End Class
