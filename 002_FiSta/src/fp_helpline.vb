''' <summary>
''' Form that closes itself when the user clicks PictureBox1.
''' </summary>
Public Class fp_helpline

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub
End Class
