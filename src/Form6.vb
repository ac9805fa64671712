''' <summary>
''' Form that sizes itself so Button1 fits, then on that button's click hides itself and shows the
''' Intro form.
''' </summary>
Public Class Form6

    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only ever grows the height, keeping two pixels below Button1; width is unchanged.
        Me.ClientSize = New Size(Me.ClientSize.Width, Math.Max(Me.ClientSize.Height, Button1.Bottom + 2))
    End Sub

    Private Sub TabPage5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage5.Click

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Intro.Show()
        Me.Hide()
    End Sub
End Class
