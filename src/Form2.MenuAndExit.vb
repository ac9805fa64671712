' Handles the form's exit and return-to-menu buttons: one ends the process at once, the other
' shows Intro, resets shared match flags and statistics, then disposes this form.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' End stops the whole application immediately, without the usual form closing.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        End
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Intro.Show()
        END_PERIOD = False
        startplay = True
        FACrollaction = False
        goalkickaction = False
        throwin = False
        corneraction = False
        clockrun = False
        goalkickpost = False
        vscore = 0
        hscore = 0
        PKresultforbox = " "
        timer = 0
        vshots = 0
        hshots = 0
        hcorners = 0
        vcorners = 0
        vsog = 0
        hsog = 0
        hsaves = 0
        vsaves = 0
        timer = 0
        ' Dispose closes and releases this form, while the Intro form shown above stays open.
        Me.Dispose()
    End Sub
End Class
