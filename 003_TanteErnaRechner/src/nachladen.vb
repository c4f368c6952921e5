''' <summary>
''' Offers to download an installer package into the data folder under pfad and then start it. The
''' first button downloads and starts it, or shows an error message if the download fails, and in
''' every case calls ende_gelaende and closes the form. The second button closes only after the user
''' confirms, and the picture closes at once. Resizing re-centres the panel and redraws the
''' background.
''' </summary>
Public Class nachladen

    Private Sub nachladen_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Fenstergröße geändert
        Dim hpos As Integer = CInt(Me.Width / 2)
        ' The 34 is subtracted before halving. For example, 1000x834 gives hpos 500 and vpos 400,
        ' which puts the panel at (100,100).
        Dim vpos As Integer = CInt((Me.Height - 34) / 2)
        Me.Panel1.Location = New Point(hpos - 400, vpos - 300)
        hintergrund_setzen(Me.Hintergrund, Me.Width, Me.Height)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Nachladen

        Dim geklappt As Boolean

        ' Any exception from the download leaves geklappt False, so the installer is only started
        ' after DownloadFile has returned normally.
        Try
            Dim MyWebClient As New System.Net.WebClient
            MyWebClient.DownloadFile("http://www.vendor.example/download/stafi/stafi/Install_StaFi.msi", pfad & "data\Install_StaFi.msi")
            geklappt = True
        Catch ex As Exception
            geklappt = False
        End Try

        If geklappt = True Then

            Try
                ' A failure to start is only logged through historie; the user sees no message.
                Process.Start(New ProcessStartInfo(pfad & "data\Install_StaFi.msi"))
            Catch ex As Exception
                historie("Fehler beim Start der Installation : " & ex.Message)
            End Try

        Else

            MsgBox("Bitte informieren Sie die Hotmail:" & Chr(13) & "Es ist ein Fehler beim Nachladen aufgetreten !", MsgBoxStyle.Critical)

        End If

        ' This runs whether the download and start succeeded or not.
        ende_gelaende()
        Me.Close()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim antwort As Integer

        antwort = MsgBox("Sie wollen wirklich auf die neuen Funktionen verzichten," & Chr(13) & "obwohl diese Ihnen bei Ihren Finanzen helfen können" & Chr(13) & "und garantiert kostenlos sind ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)

        ' Answering No leaves the form open.
        If antwort = MsgBoxResult.Yes Then
            Me.Close()
        End If

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Me.Close()
    End Sub
End Class
