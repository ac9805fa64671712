''' <summary>
''' Each button stores a mode string in edittype, then opens a new Createfromcard form and hides
''' this chooser rather than closing it.
''' </summary>
Public Class Choosecreator

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        edittype = "CARD"
        Dim createform As New Createfromcard
        createform.Show()
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Same path as Button1_Click, differing only in the value assigned to edittype.
        edittype = "STAT"
        Dim creatorform As New Createfromcard
        creatorform.Show()
        Me.Hide()
    End Sub
End Class
