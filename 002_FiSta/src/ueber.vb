''' <summary>
''' Info window that shows "Version " followed by the global version string, and closes again on
''' Button1.
''' </summary>
Public Class ueber

    Private Sub ueber_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = "Version " & version
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
