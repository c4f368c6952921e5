' Stand-in for the maker's download server (the hosts under .example that StaFi and Tante Erna
' download from), which cannot be had here. The programs use it as their HTTP proxy
' (http_proxy=http://127.0.0.1:PORT), so no URL in their code changes: a request for
' http://HOST/PATH is answered with the file FOLDER/HOST/PATH, and with 404 where there is none.
' Start: DownloadServer.exe PORT FOLDER

Imports System.Net

Public Class Dateiserver
    Private ReadOnly zuhoerer As New HttpListener
    Private ReadOnly ordner As String

    Public Sub New(ByVal port As Integer, ByVal ordner As String)
        Me.ordner = ordner
        ' Als Proxy kommen Anfragen an jeden Host an; ein Präfix mit 127.0.0.1 nähme nur diesen an.
        zuhoerer.Prefixes.Add("http://*:" & port & "/")
    End Sub

    Public Sub Starten()
        zuhoerer.Start()
        Dim bedienen As New Threading.Thread(AddressOf Anfragen_bedienen) With {.IsBackground = True}
        bedienen.Start()
    End Sub

    Public Sub Beenden()
        zuhoerer.Close()
    End Sub

    Private Sub Anfragen_bedienen()
        Do
            Dim anfrage As HttpListenerContext
            Try
                anfrage = zuhoerer.GetContext()
            Catch ex As Exception
                Exit Do ' beendet
            End Try

            Dim datei = IO.Path.Combine(ordner, anfrage.Request.Url.Host & Uri.UnescapeDataString(anfrage.Request.Url.AbsolutePath))
            If IO.File.Exists(datei) Then
                Dim inhalt = IO.File.ReadAllBytes(datei)
                anfrage.Response.ContentLength64 = inhalt.Length
                anfrage.Response.OutputStream.Write(inhalt, 0, inhalt.Length)
            Else
                anfrage.Response.StatusCode = 404
            End If
            anfrage.Response.Close()
        Loop
    End Sub
End Class

Module Programm
    Sub Main(ByVal args() As String)
        Dim server As New Dateiserver(CInt(args(0)), args(1))
        server.Starten()
        Console.WriteLine("Download-Server auf Port " & args(0) & " mit den Dateien aus " & args(1))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
