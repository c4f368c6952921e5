''' <summary>StaFis Jobs, die über den Download-Server aus stubs/ laden.</summary>
Public Class DownloadTests
    Inherits StaFiTest

    ''' <summary>
    ''' Each test instance gets its own server, which becomes the process's default proxy until
    ''' Dispose puts the previous one back.
    ''' </summary>
    Private ReadOnly server As New Downloads
    Private Const meldungen As String = "http://www.startcenter-download.example/download/stafi/meldungen/"
    ''' <summary>
    ''' Two messages with the GUIDs g1 and g2. After a sync, StaFi stores each of them with a read
    ''' flag that starts at "Nein".
    ''' </summary>
    Private Const liste As String = "<NewDataSet>" &
        "<Daten><Datum>01.12.2026</Datum><Überschrift>Neue Zinsen</Überschrift><GUID>g1</GUID></Daten>" &
        "<Daten><Datum>05.12.2026</Datum><Überschrift>Steuertipps</Überschrift><GUID>g2</GUID></Daten></NewDataSet>"

    ''' <summary>
    ''' Restores the proxy first, then lets the base class dispose every Form1 the test started.
    ''' </summary>
    Public Overrides Sub Dispose()
        server.Dispose()
        MyBase.Dispose()
    End Sub

    ''' <summary>Die lokale Liste der Mitteilungen, wie StaFi sie gespeichert hat.</summary>
    Private Function Gespeicherte_Mitteilungen() As String()
        ' Decrypts the file in the working folder, reads it and encrypts it again, leaving it as
        ' StaFi left it.
        Dim ds As New DataSet
        datei_entschluesseln("Lmitteilungen.zenbenor")
        ds.ReadXml("Lmitteilungen.zenbenor")
        datei_verschluesseln("Lmitteilungen.zenbenor")
        ' Column 2 holds the GUID and column 3 the read flag, so each row reads as, for example,
        ' "g1 Nein".
        Return ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(z) CStr(z(2)) & " " & CStr(z(3))).ToArray()
    End Function

    <Fact>
    Public Sub Mitteilungen_aktualisieren_nimmt_neue_auf_und_bekannte_nicht_doppelt()
        server.Ablegen(meldungen & "mitteilungen.zenbenor", liste)
        Dim f = Starten()
        Assert.Equal({"Der Datenabgleich wurde wunschgemäß durchgeführt !"}, Bedienen(Sub() f.Button1.PerformClick()))
        Assert.Equal({"g1 Nein", "g2 Nein"}, Gespeicherte_Mitteilungen())
        ' The grid shows the messages in the reverse of the list's order.
        Assert.Equal({"Steuertipps", "Neue Zinsen"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(z) z.Cells(1).Value))

        ' Ohne Verbindung zeigt der Start die gespeicherten Mitteilungen.
        Using ohne_verbindung As New Downloads
            Assert.Equal({"Steuertipps", "Neue Zinsen"}, Starten().DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(z) z.Cells(1).Value))
        End Using
    End Sub

    <Fact>
    Public Sub Mitteilung_lesen_zeigt_sie_und_merkt_sie_als_gelesen_eine_verschwundene_wird_entfernt()
        server.Ablegen(meldungen & "mitteilungen.zenbenor", liste)
        server.Ablegen(meldungen & "g2.zenbenor", "<html>Steuertipps</html>")
        Dim f = Starten()
        Dim gezeigt As String = Nothing
        ' Row 0 is g2. Clicking it writes the message page to the file named by anz_url and opens
        ' webform, and the handler reads that file while the window is open.
        f.DataGridView1.CurrentCell = f.DataGridView1.Rows(0).Cells(0)
        Assert.Empty(Bedienen(Sub() Ausloesen(f.DataGridView1, "Click"), Sub(w)
                                                                             gezeigt = w.Name & ": " & IO.File.ReadAllText(anz_url)
                                                                             w.Close()
                                                                         End Sub))
        Assert.Equal("webform: <html>Steuertipps</html>", gezeigt)
        ' After the next sync, the stored list marks g2 as read.
        Bedienen(Sub() f.Button1.PerformClick())
        Assert.Equal({"g1 Nein", "g2 Ja"}, Gespeicherte_Mitteilungen())

        ' No g1.zenbenor was placed on the server, so opening row 1 ends in a 404. StaFi reports
        ' the message as outdated and drops g1 from the stored list.
        f.DataGridView1.CurrentCell = f.DataGridView1.Rows(1).Cells(0)
        Assert.Equal({"Ihr Mitteilungsbestand wird aktualisiert." & vbCr & "Diese Mitteilung ist nicht mehr aktuell!"},
                     Bedienen(Sub() Ausloesen(f.DataGridView1, "Click")))
        Assert.Equal({"g2 Ja"}, Gespeicherte_Mitteilungen())
    End Sub

    <Fact>
    Public Sub Finanzplan_Update_laedt_den_neuen_Plan_und_laesst_ihn_die_alten_Daten_holen()
        ' Positional values: column 0 is the plan's path, column 3 the interval of 7 days, and
        ' column 10 "Ja".
        Einstellungen(ordner & "\fp.xls", " ", " ", "7", " ", " ", "3.4.07", " ", " ", " ", "Ja")
        Dim f = Starten()
        Dim frage = "Wollen Sie wirklich ein Update auf Ihren FinanzPlan in Excel durchführen ?"
        ' The user confirms, but finanzplan_aktuell.xls is not on the server yet, so the only
        ' result is the "no update" message.
        Assert.Equal({frage, "Leider steht kein Update zur Verfügung !"}, Bedienen(Sub() f.Buttonr8.PerformClick(), antwort:=DialogResult.Yes))

        ' Once the file is placed, it is saved as finanzplan_neu.xls under Umfeld.Pfad and opened
        ' in Excel. Get_old_Datas then runs with the old plan and the data folder, and column 0
        ' afterwards points to finanzplan-aktuell.xls.
        server.Ablegen("http://www.startcenter-download.example/download/stafi/finanzplan/finanzplan_aktuell.xls", "neuer Plan")
        Assert.Equal({frage}, Bedienen(Sub() f.Buttonr8.PerformClick(), antwort:=DialogResult.Yes))
        Assert.Equal("neuer Plan", IO.File.ReadAllText(Umfeld.Pfad & "finanzplan_neu.xls"))
        Assert.Equal({"Open " & Umfeld.Pfad & "finanzplan_neu.xls", "Run Get_old_Datas | " & ordner & "\fp.xls | " & ordner & "\"},
                     Microsoft.Office.Interop.Excel.Application.Protokoll)
        Assert.Equal(ordner & "\finanzplan-aktuell.xls", Gespeichert()(0))
    End Sub

    <Fact>
    Public Sub Update_aus_den_Einstellungen_laedt_eine_neuere_Version_und_startet_sie()
        ' The installer lands in the Personal folder and is deleted at the end, so later tests do
        ' not find it.
        Dim installation = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "/install.msi"
        server.Ablegen(StaFi_url & "version.zenbenor", "<NewDataSet><Table1><Version>3.5.00</Version></Table1></NewDataSet>")
        server.Ablegen(StaFi_url & "Install_StaFi.msi", "StaFi 3.5.00")
        ' The update ends the application with Application.Exit, so it has to run inside
        ' Als_Anwendung's own message loop.
        Als_Anwendung(Sub()
                          Starten()
                          Dim e As New einstellungen
                          e.Show()
                          Assert.Equal({"Es steht ein neues Update zur Verfügung !" & vbCr & vbCr & "Wollen Sie dieses laden und installieren ?"},
                                       Bedienen(Sub() e.Button2.PerformClick(), antwort:=DialogResult.Yes))
                      End Sub)
        Assert.Equal("StaFi 3.5.00", IO.File.ReadAllText(installation))
        IO.File.Delete(installation)
    End Sub
End Class
