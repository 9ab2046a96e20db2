Public Class Form1

    ''' <summary>
    ''' Shows Form2 and brings it forward. Form2's 終了 leaves it open, so the same Form2 comes
    ''' back.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form2.Show()
        Form2.BringToFront()
    End Sub
End Class
