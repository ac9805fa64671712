''' <summary>
''' Checks on a started match that the sound routines build a player only while Button1 reads SOUND
''' [ON]. After Button6 and then Button1 are clicked, it reads OFF and soundhomegoal leaves
''' soundplayer Nothing. A further click restores ON.
''' </summary>
Public Class SoundTests
    <Fact>
    Sub SoundPlaysOnlyWhileButtonIsOn()
        Ui.Run(Sub()
                   Dim game = Ui.StartMatch()
                   game.Button1.Text = "SOUND [ON]"
                   game.soundhorn()
                   Assert.NotNull(game.soundplayer)
                   game.Button6.PerformClick()
                   game.Button1.PerformClick()
                   Assert.Equal("SOUND [OFF]", game.Button1.Text)
                   game.soundplayer = Nothing
                   game.soundhomegoal()
                   Assert.Null(game.soundplayer)
                   game.Button1.PerformClick()
                   Assert.Equal("SOUND [ON]", game.Button1.Text)
               End Sub)
    End Sub
End Class
