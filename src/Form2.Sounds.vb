Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The sound playing now; kept so it isn't collected while it plays.
    ''' </summary>
    Friend soundplayer As System.Media.SoundPlayer

    ''' <summary>
    ''' Plays a sound without waiting for it, only while Button1 reads "SOUND [ON]"; a sound that
    ''' can't be played is passed over, so play goes on.
    ''' </summary>
    Private Sub playsound(ByVal sound As System.IO.Stream)
        If Button1.Text <> "SOUND [ON]" Then Exit Sub
        Try
            stopsound()
            soundplayer = New System.Media.SoundPlayer(sound)
            soundplayer.Play()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stops the sound playing now, before the next one and when the match window goes, so that
    ''' no player is left running (under Mono each one keeps a thread busy until it is stopped).
    ''' </summary>
    Private Sub stopsound() Handles Me.Disposed
        If soundplayer IsNot Nothing Then soundplayer.Stop()
    End Sub

    Friend Sub soundshortwhistle()
        playsound(My.Resources.shortwhistle)
    End Sub

    Friend Sub soundlongwhistle()
        playsound(My.Resources.longwhistle)
    End Sub

    Friend Sub sounddoublewhistle()
        playsound(My.Resources.doublewhistle)
    End Sub

    Friend Sub soundhorn()
        playsound(My.Resources.horn)
    End Sub

    Friend Sub soundhomegoal()
        playsound(My.Resources.homegoal)
    End Sub

    Friend Sub soundroadgoal()
        playsound(My.Resources.roadgoal)
    End Sub

    Friend Sub soundhomePKgoal()
        playsound(My.Resources.homePKgoal)
    End Sub

    Friend Sub soundroadPKgoal()
        playsound(My.Resources.roadPKgoal)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Button1.Text = "SOUND [ON]" Then
            Button1.Text = "SOUND [OFF]"
        Else
            Button1.Text = "SOUND [ON]"
        End If
    End Sub
End Class
