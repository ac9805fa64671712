Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Readies the shootout. It is called when the shootout starts and again after each removal by
    ''' the vpksubs / hpksubs branches. A player left to shoot is a name in rows 0 to 10 that starts
    ''' with neither "-" nor " ". While one side has more of them, that side leaves one out: the
    ''' CPU picks the row itself, a HUMAN side is asked to pick one, and vpksubs or hpksubs makes
    ''' the next press mark the selected row. When the numbers are even, the kicks begin.
    ''' pkround, vpks, hpks, gameover and winner are left to the branches that own them.
    ''' </summary>
    Friend Sub PKSHOOTTIME()
        Dim vleft As Integer = 0
        Dim hleft As Integer = 0
        Dim b As Integer = 0
        Do Until b = 11
            If Visitorstarters(1, b).Value.substring(0, 1) <> "-" And Visitorstarters(1, b).Value.substring(0, 1) <> " " Then
                vleft = vleft + 1
            End If
            If homestarters(1, b).Value.substring(0, 1) <> "-" And homestarters(1, b).Value.substring(0, 1) <> " " Then
                hleft = hleft + 1
            End If
            b = b + 1
        Loop
        If vleft > hleft Then
            If V_CONTROL.Text = "CPU" Then
                ' The CPU leaves out the lowest row still able to shoot, scanning up from row 1, the
                ' mirror of its shooter pick, which scans down from row 10. Row 10 is the last
                ' resort, as row 0 is in the shooter pick.
                b = 1
                Do Until b = 10 Or (Visitorstarters(1, b).Value.substring(0, 1) <> "-" And Visitorstarters(1, b).Value.substring(0, 1) <> " ")
                    b = b + 1
                Loop
                Visitorstarters.ClearSelection()
                Visitorstarters.CurrentCell = Visitorstarters(1, b)
                Visitorstarters.Rows(b).Selected = True
                pbp.Text = vraw(0) & " has more players left than " & hraw(0) & ", so " & Visitorstarters(1, b).Value & " will sit out the shootout."
            Else
                ' The "[" holds autoroll until the player has picked. Row 10 is preselected, as
                ' for a shooter.
                pbp.Text = "[" & vraw(0) & " has more players left than " & hraw(0) & ". Select a " & vraw(0) & " player to sit out the shootout, and push NEXT.]"
                Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                Visitorstarters.Rows(10).Selected = True
            End If
            pbp.Refresh()
            vpksubs = True
        ElseIf hleft > vleft Then
            If H_CONTROL.Text = "CPU" Then
                b = 1
                Do Until b = 10 Or (homestarters(1, b).Value.substring(0, 1) <> "-" And homestarters(1, b).Value.substring(0, 1) <> " ")
                    b = b + 1
                Loop
                homestarters.ClearSelection()
                homestarters.CurrentCell = homestarters(1, b)
                homestarters.Rows(b).Selected = True
                pbp.Text = hraw(0) & " has more players left than " & vraw(0) & ", so " & homestarters(1, b).Value & " will sit out the shootout."
            Else
                pbp.Text = "[" & hraw(0) & " has more players left than " & vraw(0) & ". Select a " & hraw(0) & " player to sit out the shootout, and push NEXT.]"
                homestarters.CurrentCell = homestarters(1, 10)
                homestarters.Rows(10).Selected = True
            End If
            pbp.Refresh()
            hpksubs = True
        Else
            PKPREACTION()
        End If
    End Sub
End Class
