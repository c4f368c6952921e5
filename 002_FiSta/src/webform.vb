''' <summary>
''' Zeigt die lokale Seite anz_url, die Form1 geschrieben hat. Ohne Browser-Engine (Mono hier)
''' bleibt die Fläche leer.
''' </summary>
Public Class webform

    Private Sub webform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WebBrowser1.Navigate(anz_url)
    End Sub
End Class
