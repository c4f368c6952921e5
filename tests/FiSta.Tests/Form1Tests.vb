''' <summary>
''' Tests of StaFi's main window. Each test writes a settings row when it needs one, starts Form1
''' through Starten, and operates buttons and dialogs through Bedienen. The results are checked
''' through the collected messages, the settings read back with Gespeichert, the files written to
''' the working folder and the calls recorded in the Excel Protokoll.
''' </summary>
Public Class Form1Tests
    Inherits StaFiTest

    <Fact>
    Public Sub Start_schreibt_Umland_und_Einstellungen_und_liest_sie_wieder()
        ' The start writes the Umland file into the StaFi folder and records the current directory
        ' as Programmpfad.
        Starten().Close()
        Dim umland As New was.util.CUmland("StaFi")
        Assert.True(IO.File.Exists(umland.Pfad & "StaFi\Umland.was.wcf"))
        Assert.Equal(CurDir(), umland.les_wert("Programmpfad"))
        ' Eine Unteranwendung legt ihren Ordner im schon vorhandenen Ordner StaFi an.
        Dim unter As New was.util.CUmland("StaFi", True, "Unter")
        unter.schreib_wert("DatenPfad", ordner)
        Assert.Equal(ordner, New was.util.CUmland("StaFi", True, "Unter").les_wert("DatenPfad"))
        ' Settings exist on disk only in encrypted form.
        Assert.True(IO.File.Exists(ordner & "\einstellungen.zenbenor.wcf"))
        Assert.False(IO.File.Exists(ordner & "\einstellungen.zenbenor"))
        Dim zeile = Gespeichert()
        ' A fresh start fills column 6 with the version string and column 10 with "Ja".
        Assert.Equal({"3.4.07", "Ja"}, {zeile(6), zeile(10)})

        Einstellungen(" ", " ", " ", " ", " ", "erna@example.org", "3.4.07", " ", " ", " ", "Ja")
        Starten()
        Assert.Equal("erna@example.org", ds_einstellungen.Tables(0).Rows(0).Item(5))

        ' Unlesbare Einstellungen werden nicht durch leere ersetzt.
        IO.File.WriteAllText(ordner & "/einstellungen.zenbenor.wcf", "kaputt")
        Starten()
        Assert.Equal("kaputt", IO.File.ReadAllText(ordner & "/einstellungen.zenbenor.wcf"))
    End Sub

    <Fact>
    Public Sub Einstellungen_werden_gespeichert_ein_Intervall_muss_ganze_Tage_haben()
        Dim f = Starten()
        Dim meldungen = Bedienen(Sub() Ausloesen(f.PictureBox4, "Click"),
                                 Sub(dialog)
                                     With CType(dialog, einstellungen)
                                         .TextBox1.Text = ordner & "\fp.xls"
                                         .TextBox2.Text = ordner & "\gsk.xls"
                                         .TextBox3.Text = ordner & "\sicherung\"
                                         ' "1,5" fails Integer.TryParse, and because TextBox1
                                         ' names a plan, the dialog stays open and column 0 keeps
                                         ' its blank. After "7" is entered, the save goes through
                                         ' and closes the dialog, which leaves exactly one
                                         ' message.
                                         .TextBox4.Text = "1,5"
                                         .TextBox5.Text = "erna@example.org"
                                         .Button1.PerformClick()
                                         Assert.True(.Visible)
                                         Assert.Equal(" ", Gespeichert()(0))
                                         .TextBox4.Text = "7"
                                         .Button1.PerformClick()
                                     End With
                                 End Sub)
        Assert.Equal({"Bitte geben Sie das Sicherungsintervall in ganzen Tagen ein !"}, meldungen)

        Starten()
        Dim zeile = ds_einstellungen.Tables(0).Rows(0)
        Assert.Equal({ordner & "\fp.xls", ordner & "\gsk.xls", ordner & "\sicherung\", "7", "erna@example.org"},
                     {zeile(0), zeile(1), zeile(2), zeile(3), zeile(5)})
        ' The save also updates the global sicherung_pfad.
        Assert.Equal(ordner & "\sicherung\", sicherung_pfad)
    End Sub

    <Fact>
    Public Sub Start_sichert_den_Finanzplan_wenn_das_Intervall_abgelaufen_ist()
        IO.File.WriteAllText(ordner & "/fp.xls", "Finanzplan")
        IO.Directory.CreateDirectory(ordner & "/sicherung")
        ' Column 4 holds a last-backup date long past, so the 7-day interval has run out and
        ' Timer2 makes a backup during Starten.
        Einstellungen(ordner & "\fp.xls", " ", ordner & "\sicherung\", "7", "01.01.2020", " ", "3.4.07", " ", " ", " ", "Ja")
        Starten()
        ' The copy is named with today's date as ddMMyyyy, then "_" and the plan's file name, and
        ' today's date goes into column 4.
        Assert.Equal("Finanzplan", IO.File.ReadAllText(ordner & "/sicherung/" & Format(Now, "ddMMyyyy") & "_fp.xls"))
        Assert.Equal(Format(Now, "dd.MM.yyyy"), Gespeichert()(4))
    End Sub

    <Fact>
    Public Sub GeldSparKurs_oeffnet_seine_Datei_in_Excel()
        IO.File.WriteAllText(ordner & "/gsk.xls", "")
        Einstellungen(" ", ordner & "\gsk.xls", " ", " ", " ", " ", "3.4.07", " ", " ", " ", "Ja")
        Dim f = Starten()
        ' Buttonm2 opens the file in column 1 without any message, which leaves a single Open
        ' entry.
        Assert.Empty(Bedienen(Sub() f.Buttonm2.PerformClick()))
        Assert.Equal({"Open " & ordner & "\gsk.xls"}, Microsoft.Office.Interop.Excel.Application.Protokoll)
    End Sub

    <Fact>
    Public Sub Finanzplan_und_GeldSparKurs_ohne_Einstellung_nennen_die_fehlende_Angabe()
        Dim f = Starten()
        ' With blank settings, each button reports its missing entry in exactly one message.
        Assert.Contains("noch keinen Finanzplan hinterlegt", Assert.Single(Bedienen(Sub() f.Buttonm1.PerformClick())))
        Assert.Contains("noch keinen Geldsparkurs hinterlegt", Assert.Single(Bedienen(Sub() f.Buttonm2.PerformClick())))
    End Sub

    <Fact>
    Public Sub Tante_Erna_Rechner_startet_aus_dem_Programmordner()
        ' StaFi wird aus seinem Programmordner gestartet, dort liegt auch TanteErnaRechner.exe.
        Dim programm = AppDomain.CurrentDomain.BaseDirectory
        ' StaFi looks for the calculator in its program folder, which it takes from the current
        ' directory at start.
        ChDir(programm)
        Einstellungen(" ", " ", " ", " ", " ", " ", "3.4.07", " ", " ", " ", " ")
        Dim vorher = Process.GetProcesses().Select(Function(p) p.Id).ToList()
        Dim f = Starten()

        ' The button stores "Ja" in column 10 and sets programm_pfad to that folder.
        f.Buttonl10.PerformClick()
        Assert.Equal("Ja", Gespeichert()(10))
        Assert.Equal(IO.Path.GetFullPath(programm), IO.Path.GetFullPath(programm_pfad))
        ' Unter Mono heißt der Prozess nach Mono, seine Befehlszeile nennt das Programm.
        Dim gestartet As Process = Nothing
        ' Polls the processes that were not running before and reads each one's command line under
        ' /proc until one names TanteErnaRechner.exe, then kills it so no process outlives the
        ' test.
        Warten(Function()
                   gestartet = Process.GetProcesses().FirstOrDefault(Function(p) Not vorher.Contains(p.Id) AndAlso
                                   IO.File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("TanteErnaRechner.exe"))
                   Return gestartet IsNot Nothing
               End Function)
        gestartet.Kill()
    End Sub

    <Fact>
    Public Sub Weiter_erzaehlen_zeigt_den_Mail_Link()
        Dim f = Starten()
        Dim gezeigt As Form = Nothing
        ' Buttonr11 writes temp.zenbenor into the working folder and shows it in webform through
        ' the relative name held in anz_url.
        Bedienen(Sub() f.Buttonr11.PerformClick(), Sub(w)
                                                       gezeigt = w
                                                       w.Close()
                                                   End Sub)
        Assert.IsType(Of webform)(gezeigt)
        Assert.Equal("temp.zenbenor", anz_url)
        Assert.Contains("<a href=""mailto:?subject=", IO.File.ReadAllText(ordner & "/temp.zenbenor"))
    End Sub

    <Fact>
    Public Sub Info_Support_und_Einstellungen_oeffnen_ihre_Fenster_Beenden_schliesst()
        Dim f = Starten()
        Dim geoeffnet As New List(Of String)
        ' For ueber the label text is recorded, which proves the version came through; for the
        ' other windows their Name is recorded. The order follows the clicks.
        Dim merken As Action(Of Form) = Sub(w)
                                            geoeffnet.Add(If(TypeOf w Is ueber, CType(w, ueber).Label2.Text, w.Name))
                                            w.Close()
                                        End Sub
        Bedienen(Sub() f.Button2.PerformClick(), merken)
        Bedienen(Sub() f.Button3.PerformClick(), merken)
        Bedienen(Sub() Ausloesen(f.PictureBox4, "Click"), merken)
        Assert.Equal({"Version 3.4.07", "fp_helpline", "einstellungen"}, geoeffnet)

        ' PictureBox1 closes StaFi, so Form1 ends up disposed.
        Ausloesen(f.PictureBox1, "Click")
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub Ein_Link_schreibt_seine_Zeile_in_die_Historie()
        Dim f = Starten()
        ' A link appends its line to the monthly history file hist plus yyyyMM plus .txt in the
        ' working folder.
        Bedienen(Sub() f.Buttonl1.PerformClick())
        Assert.Contains("Newsletter lesen", IO.File.ReadAllText(ordner & "/hist" & Format(Now, "yyyyMM") & ".txt"))
    End Sub
End Class
