''' <summary>Tante Ernas Jobs, die über den Download-Server aus stubs/ laden.</summary>
Public Class DownloadTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh server that acts as the process proxy until Dispose.
    ''' </summary>
    Private ReadOnly server As New Downloads

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Dispose()
    End Sub

    <Fact>
    Public Sub Start_prueft_auf_ein_Update_und_laedt_bei_gleicher_Version_nichts()
        ' The installer is deleted first, so its absence afterwards proves that nothing was
        ' downloaded.
        Dim installation = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "/install.msi"
        IO.File.Delete(installation)
        ' The server reports the same version, so the start shows no message and downloads
        ' nothing, while ds_version still holds the server's version.
        server.Ablegen(TanteErna_url & "version.zenbenor", "<NewDataSet><Table1><Version>3.4.07</Version></Table1></NewDataSet>")
        server.Ablegen(TanteErna_url & "TanteErnaRechnerInstall.msi", "Tante Erna 3.4.07")
        Dim menue As New hauptmenue
        Assert.Empty(Bedienen(Sub() menue.Show()))
        Assert.Equal("3.4.07", ds_version.Tables(0).Rows(0).Item(0))
        Assert.False(IO.File.Exists(installation))
        menue.Close()
    End Sub

    <Fact>
    Public Sub Nachladen_speichert_die_StaFi_Installation_im_Datenordner()
        ' hauptmenue_Load does not run here, so pfad and its data folder are set up by hand for
        ' nachladen to save into.
        pfad = AppDomain.CurrentDomain.BaseDirectory
        IO.Directory.CreateDirectory(pfad & "data")
        server.Ablegen("http://www.vendor.example/download/stafi/stafi/Install_StaFi.msi", "StaFi")
        ' Runs on its own application thread with a main window, the way the program runs.
        Als_Anwendung(Sub()
                          Dim f As New nachladen
                          f.Show()
                          Assert.Empty(Bedienen(Sub() f.Button1.PerformClick()))
                      End Sub)
        Assert.Equal("StaFi", IO.File.ReadAllText(pfad & "data/Install_StaFi.msi"))
    End Sub

    <Fact>
    Public Sub Ein_fehlendes_Lernvideo_wird_nach_Zustimmung_geladen()
        ' The calculator needs Umfeld, and the video must be missing for the download offer to
        ' appear.
        Umfeld = New was.util.CUmland("StaFi")
        IO.File.Delete(Umfeld.Pfad & "te-bausparen.exe")
        server.Ablegen("http://www.lernvideos.example/download/stafi/tanteerna/videos/te-bausparen.exe", "Video")
        Dim f = Rechner(Of bauspar_darlehen)()
        ' Answering Yes to the single offer saves the video under Umfeld.Pfad.
        Dim meldungen = Bedienen(Sub() Ausloesen(f.PictureBox3, "Click"), antwort:=DialogResult.Yes)
        Assert.StartsWith("Die Videodatei kann nun aus dem Internet geladen werden.", Assert.Single(meldungen))
        Assert.Equal("Video", IO.File.ReadAllText(Umfeld.Pfad & "te-bausparen.exe"))
        IO.File.Delete(Umfeld.Pfad & "te-bausparen.exe")
        f.Close()
    End Sub
End Class
