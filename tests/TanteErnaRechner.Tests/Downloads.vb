''' <summary>
''' Der Download-Server aus stubs/ mit einem frischen Ordner, als Proxy aller Downloads dieses
''' Prozesses. Ablegen legt eine Datei so ab, dass sie unter ihrer Adresse zu laden ist.
''' </summary>
Public Class Downloads
    Implements IDisposable

    Private ReadOnly ordner As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly server As DownloadServer.Dateiserver
    Private ReadOnly vorher As Net.IWebProxy = Net.WebRequest.DefaultWebProxy

    Public Sub New()
        Dim frei As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        frei.Start()
        Dim port = CType(frei.LocalEndpoint, Net.IPEndPoint).Port
        frei.Stop()
        server = New DownloadServer.Dateiserver(port, ordner)
        server.Starten()
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & port)
    End Sub

    Public Sub Ablegen(ByVal adresse As String, ByVal inhalt As String)
        Dim url As New Uri(adresse)
        Dim datei = ordner & "/" & url.Host & url.AbsolutePath
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(datei))
        IO.File.WriteAllText(datei, inhalt)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Net.WebRequest.DefaultWebProxy = vorher
        server.Beenden()
    End Sub
End Class
