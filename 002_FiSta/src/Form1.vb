Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Net
Imports System.Xml
Imports was.util


''' <summary>
''' Main start window. Load resolves the folder paths and loads the settings row, and a one-shot
''' Timer2 then runs the due backup and the message sync after the form is up. Buttons and pictures
''' open configured documents, web pages or helper programs and log each action through historie.
''' Timer1 moves PictureBox8 back and forth. Most handlers read row 0 of ds_einstellungen, so Load
''' must have made sure that row exists.
''' </summary>
Public Class Form1
    Dim empfehlungsbrowser As Boolean
    Dim bin_aktiv As Boolean
    Dim tanteerna_image As Image
    ''' <summary>
    ''' Direction of the PictureBox8 animation in Timer1_Tick: True moves right and False moves
    ''' left. Load sets it to True to match the start position at the left edge.
    ''' </summary>
    Dim richtung_tanteErna As Boolean
    ''' <summary>
    ''' sender is used late-bound, so this one handler can highlight both PictureBox1 and
    ''' PictureBox4.
    ''' </summary>
    Private Sub PictureBox1_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseHover, PictureBox4.MouseHover
        sender.BackColor = Color.LightSteelBlue
    End Sub
    Private Sub PictureBox1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave, PictureBox4.MouseLeave
        ' Nothing becomes Color.Empty, which drops the highlight so the control falls back to its
        ' default background.
        sender.BackColor = Nothing
    End Sub

    Private Sub PictureBox2_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseHover
        PictureBox2.BackColor = Color.LightSteelBlue
    End Sub
    Private Sub PictureBox2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseLeave
        PictureBox2.BackColor = Nothing
    End Sub

    Private Sub PictureBox3_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseHover
        PictureBox3.BackColor = Color.LightSteelBlue
    End Sub
    Private Sub PictureBox3_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseLeave
        PictureBox3.BackColor = Nothing
    End Sub

    Private Sub PictureBox6_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.MouseHover
        PictureBox6.BackColor = Color.LightSteelBlue
    End Sub
    Private Sub PictureBox6_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.MouseLeave
        PictureBox6.BackColor = Nothing
    End Sub


    ''' <summary>
    ''' Startup order matters: the paths are resolved first, because the settings file, the backup
    ''' folder and every later file access are built from them.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim von_pfad As String
        Dim laenge As Integer
        Dim i As Integer
        von_pfad = ""
        empfehlungsbrowser = False

        Text = Text + " (3.4.07)"

        Me.Update()

        ' The folder paths stored from an earlier run are read only when erstellen reports True.
        ' Otherwise the globals keep whatever they held before.
        Umfeld = New CUmland
        With Umfeld
            .Anwendung = "StaFi"
            .SubAnwendung = ""
            .SubAnwendungVorhanden = False
        End With
        If Umfeld.erstellen = True Then
            programm_pfad = Umfeld.les_wert("Programmpfad")
            daten_pfad = Umfeld.les_wert("DatenPfad")
            inhalt_pfad = Umfeld.les_wert("Inhaltpfad")
            sicherung_pfad = Umfeld.les_wert("Sicherung")
            temp_pfad = Umfeld.les_wert("TempPfad")
            video_pfad = Umfeld.les_wert("VideoPfad")
        End If
        ' Fallback when the stored program or video path is blank: derive everything from the
        ' current directory.
        If Trim(programm_pfad) = "" Or Trim(video_pfad) = "" Then
            programm_pfad = CurDir()
            ' A working directory ending in "FL" is cut back by three characters to its parent.
            ' For example "C:\Prog\FL" becomes "C:\Prog".
            If Mid(programm_pfad, Len(programm_pfad) - 1, 2) = "FL" Then
                programm_pfad = Mid(programm_pfad, 1, Len(programm_pfad) - 3)
            End If
            laenge = Len(programm_pfad)
            ' The loop scans backwards for the last backslash and builds sibling folders from the
            ' parent. For example "C:\Prog\StaFi" finds "\" at position 8 and gives
            ' "C:\Prog\inhalt\", "C:\Prog\sicherung\" and "C:\Prog\temp\", while programm_pfad
            ' becomes "C:\Prog\StaFi\". The data and video folders come from Umfeld.Pfad plus the
            ' application name instead. With no backslash, none of these paths change.
            For i = laenge To 1 Step -1
                If Mid(programm_pfad, i, 1) = "\" Then
                    daten_pfad = Umfeld.Pfad & Umfeld.Anwendung & "\"
                    inhalt_pfad = Mid(programm_pfad, 1, i) & "inhalt\"
                    sicherung_pfad = Mid(programm_pfad, 1, i) & "sicherung\"
                    temp_pfad = Mid(programm_pfad, 1, i) & "temp\"
                    video_pfad = Umfeld.Pfad & Umfeld.Anwendung & "\"
                    programm_pfad = programm_pfad & "\"
                    Exit For
                End If
            Next
        End If

        ' The resolved paths are written back on every start, so the next run can take them from
        ' Umfeld instead of the fallback.
        Umfeld.schreib_wert("Programmpfad", programm_pfad)
        Umfeld.schreib_wert("DatenPfad", daten_pfad)
        Umfeld.schreib_wert("Inhaltpfad", inhalt_pfad)
        Umfeld.schreib_wert("Sicherung", sicherung_pfad)
        Umfeld.schreib_wert("TempPfad", temp_pfad)
        Umfeld.schreib_wert("VideoPfad", video_pfad)

        daten_lesen(ds_einstellungen, daten_pfad & "einstellungen.zenbenor", 1)
        ' An empty settings table gets a default row of blanks, because later code indexes Rows(0)
        ' without checking. Column 0 is the plan path, 1 the savings-course workbook, 2 the backup
        ' folder, 3 the backup interval in days, 4 the last backup date, and 10 a Ja/Nein flag.
        ' The blank column 0 keeps Timer2 from trying a backup until a plan is configured.
        If ds_einstellungen.Tables(0).Rows.Count < 1 Then
            dz_zeile = ds_einstellungen.Tables("daten").NewRow()
            dz_zeile(0) = " "
            dz_zeile(1) = " "
            dz_zeile(2) = sicherung_pfad
            dz_zeile(3) = " "
            dz_zeile(4) = " "
            dz_zeile(5) = " "
            dz_zeile(6) = "3.4.07"
            dz_zeile(7) = " "
            dz_zeile(8) = " "
            dz_zeile(9) = " "
            dz_zeile(10) = "Ja"
            ds_einstellungen.Tables("daten").Rows.Add(dz_zeile)
            daten_schreiben(ds_einstellungen, daten_pfad & "einstellungen.zenbenor", 1)
        Else
            ' A backup folder saved in the settings overrides the one derived above, but only when
            ' it is not blank.
            If Trim(ds_einstellungen.Tables("daten").Rows(0).Item(2)) <> "" Then
                sicherung_pfad = Trim(ds_einstellungen.Tables("daten").Rows(0).Item(2))
            End If
        End If

        historie("Start StaFi")

        ' Timer2 works as a delayed one-shot: its Tick disables it at once. The backup check and
        ' the message download therefore run roughly half a second after Load, once the window has
        ' been drawn.
        Timer2.Interval = 444
        Timer2.Enabled = True

        tanteerna_image = PictureBox8.Image
        ' x = 10 is the left turning point tested in Timer1_Tick, so the animation has to start
        ' exactly there.
        PictureBox8.Location = New Point(10, 558)
        PictureBox8.Visible = True
        Timer1.Enabled = True
        richtung_tanteErna = True

    End Sub

    ''' <summary>
    ''' Opens the configured plan file (settings column 0) with whatever program the shell
    ''' associates with it.
    ''' </summary>
    Private Sub Buttonm1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonm1.Click
        Dim startInfo As System.Diagnostics.ProcessStartInfo
        Dim finanzplanpfad As String

        historie("Start Finanzplan")

        Me.Cursor = Cursors.WaitCursor

        Try
            finanzplanpfad = ds_einstellungen.Tables(0).Rows(0).Item(0)
            If Trim(finanzplanpfad) = "" Then
                ' A blank path only shows a hint. The window is not minimised and no error path
                ' runs.
                MsgBox("Sie haben leider noch keinen Finanzplan hinterlegt." + Chr(13) + "Bitte stellen Sie Pfad und Dateiangaben in StaFi - Einstellungen ein.", MsgBoxStyle.Critical)
            Else
                Me.WindowState = FormWindowState.Minimized
                startInfo = New System.Diagnostics.ProcessStartInfo(finanzplanpfad)
                Try
                    System.Diagnostics.Process.Start(startInfo)
                Catch ex As System.Exception
                    MessageBox.Show(ex.Message)
                    Throw
                End Try
            End If
        Catch fehler As Exception
            historie("Fehler : " & fehler.Message)
            Me.WindowState = FormWindowState.Normal
            If MsgBox("Der gewünschte Finanzplan konnte nicht geöffnet werden !" + Chr(13) + Chr(13) + "Soll zu den Einstellungen gewechselt werden?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim vom_form_ein As New einstellungen
                vom_form_ein.ShowDialog()
                vom_form_ein = Nothing
            End If
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the workbook path from settings column 1 in a new, visible Excel instance through
    ''' Office interop.
    ''' </summary>
    Private Sub Buttonm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonm2.Click
        Dim eine_xls_datei As Excel.Workbook
        Dim meine_exceldatei As Excel.Application
        Dim geldsparkurspfad As String

        historie("Start Geldsparkurs")

        Me.Cursor = Cursors.WaitCursor

        Try
            ' The Excel instance is created before the path is checked, so a blank path or a
            ' missing Excel installation ends in the same catch block.
            meine_exceldatei = New Excel.ApplicationClass()
            geldsparkurspfad = ds_einstellungen.Tables(0).Rows(0).Item(1)
            If Trim(geldsparkurspfad) = "" Then
                MsgBox("Sie haben leider noch keinen Geldsparkurs hinterlegt." + Chr(13) + "Bitte stellen Sie Pfad und Dateiangaben in StaFi - Einstellungen ein.", MsgBoxStyle.Critical)
            Else
                Me.WindowState = FormWindowState.Minimized
                meine_exceldatei.Workbooks.Open(geldsparkurspfad)
                meine_exceldatei.Visible = True
                eine_xls_datei = meine_exceldatei.ActiveWorkbook
            End If
        Catch fehler As Exception
            historie("Fehler : " & fehler.Message)
            Me.WindowState = FormWindowState.Normal
            If MsgBox("Der gewünschte Geldsparkurs konnte nicht geöffnet werden !" + Chr(13) + Chr(13) + "Soll zu den Einstellungen gewechselt werden?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim vom_form_ein As New einstellungen
                vom_form_ein.ShowDialog()
                vom_form_ein = Nothing
            End If
        End Try

        Me.Cursor = Cursors.Default


    End Sub

    Private Sub Buttonm3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonm3.Click
        historie("Start Premiumkunde")
        sbrowser_aufruf("http://www.startcenter-info.example/premium/index.htm")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        historie("Mitteilungen aktualisieren")
        mitteilungen_lesen()
        MsgBox("Der Datenabgleich wurde wunschgemäß durchgeführt !")
    End Sub

    ''' <summary>
    ''' The main form is dimmed to 40% opacity while the modal dialog is open, and restored once
    ''' ShowDialog returns.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim Vom_formueber As New ueber
        Me.Opacity = 0.4
        Vom_formueber.ShowDialog()
        Vom_formueber = Nothing
        Me.Opacity = 1
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim vom_form_supportanfrage As New fp_helpline
        Me.Opacity = 0.4
        vom_form_supportanfrage.ShowDialog()
        vom_form_supportanfrage = Nothing
        Me.Opacity = 1

    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        historie("Anzeige FinanzPlan Idee")
        sbrowser_aufruf("http://www.startcenter-info.example/finanzplan_idee/finanzplan_idee.htm")
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        historie("Aufruf FinanzPlan Shop")
        sbrowser_aufruf("http://www.startcenter-info.example/produkte/fp_shop.htm")
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Vom_formeinrichten As New einstellungen

        historie("Aufruf Einstellungen")
        Me.Opacity = 0.4
        Vom_formeinrichten.ShowDialog()
        Vom_formeinrichten = Nothing
        Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' Logs the end of the session before closing the main form.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        historie("Ende StaFi")
        Me.Close()
    End Sub

    Private Sub Buttonl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonl1.Click
        historie("Newsletter lesen")
        sbrowser_aufruf("http://www.startcenter-info.example/newsletter/nl_aktuell_internet.htm")
    End Sub

    Private Sub Buttonl3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonl3.Click
        historie("Finanz- und Steuerinfos")
        sbrowser_aufruf("http://www.startcenter-info.example/finanzinfo/start.htm")
    End Sub

    Private Sub Buttonl4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonl4.Click
        historie("Finanzplan Lexikon")
        sbrowser_aufruf("http://www.startcenter-info.example/finanzwissen/1fw_start.htm")
    End Sub

    Private Sub Buttonl5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonl5.Click
        historie("Gedanken zu Geld")
        sbrowser_aufruf("http://www.startcenter-info.example/gedankenzugeld/Gedanken_zu_Geld_Uebersicht.htm")
    End Sub

    Private Sub Buttonl6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonl6.Click
        historie("Spar Tipps und Ideen")
        sbrowser_aufruf("http://www.startcenter-info.example/sparideenundtipps/sparideen/sparideen.htm")
    End Sub

    Private Sub Buttonl7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonl7.Click
        historie("Gratis Booklets")
        sbrowser_aufruf("http://www.startcenter-info.example/extras/broschuere.htm")
    End Sub

    Private Sub Buttonl9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonl9.Click
        historie("Musterschreiben Center")
        sbrowser_aufruf("http://www.startcenter-info.example/musterschreiben/vorlagen_start.htm")
    End Sub

    ''' <summary>
    ''' Starts the external calculator program and makes sure settings column 10 reads "Ja" first.
    ''' </summary>
    Private Sub Buttonl10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonl10.Click
        historie("Tante Erna Rechner")
        ' The working directory is changed to the program folder because Shell is given only a
        ' bare file name.
        ChDir(programm_pfad)
        ' The settings file is rewritten only when the flag actually changes. It is written with
        ' WriteXml and then passed to datei_verschluesseln, the same save pattern used for the
        ' message file.
        If ds_einstellungen.Tables(0).Rows(0).Item(10) <> "Ja" Then
            ds_einstellungen.Tables(0).Rows(0).Item(10) = "Ja"
            ds_einstellungen.WriteXml(daten_pfad & "einstellungen.zenbenor")
            datei_verschluesseln(daten_pfad & "einstellungen.zenbenor")
        End If
        Shell("TanteErnaRechner.exe", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub Buttonl11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonl11.Click
        historie("LinkSammlung für Finanzen")
        sbrowser_aufruf("http://www.startcenter-info.example/start/index.htm")
    End Sub

    Private Sub Buttonr1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonr1.Click
        historie("Start Finanzplan HomePage")
        sbrowser_aufruf("http://www.startcenter-info.example/index.htm")
    End Sub

    Private Sub Buttonr3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonr3.Click
        historie("Finanzplan WorkShops")
        sbrowser_aufruf("http://www.seminarportal.example/workshops.php")
    End Sub

    Private Sub Buttonr4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonr4.Click
        historie("Zusatzmodule")
        sbrowser_aufruf("http://www.startcenter-info.example/produkte/die_zusatzmodule.htm")
    End Sub

    Private Sub Buttonr5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonr5.Click
        historie("Chefs und Selbständige")
        sbrowser_aufruf("http://www.startcenter-info.example/chef/haupt.htm")
    End Sub

    Private Sub Buttonr6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonr6.Click
        historie("Berater in Finanzfragen")
        sbrowser_aufruf("http://www.startcenter-info.example/berater/haupt.htm")
    End Sub

    ''' <summary>
    ''' Plan update: downloads the current plan workbook, opens it in Excel and runs its
    ''' Get_old_Datas macro with the old plan path and folder. The stored plan path is switched only
    ''' after the macro succeeds.
    ''' </summary>
    Private Sub Buttonr8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonr8.Click
        Dim eine_xls_datei As Excel.Workbook
        Dim meine_exceldatei As Excel.Application
        Dim finanzplanpfad As String
        Dim finanzplan_verzeichnis As String
        Dim xpos As Integer

        meine_exceldatei = New Excel.ApplicationClass()
        finanzplan_verzeichnis = ""

        historie("Finanzplan Update")
        finanzplanpfad = ds_einstellungen.Tables(0).Rows(0).Item(0)

        ' Nothing is created or downloaded for a blank plan path, except the Excel instance made
        ' above.
        If Trim(finanzplanpfad) = "" Then
            MsgBox("Sie haben leider noch keinen Finanzplan hinterlegt." + Chr(13) + "Bitte stellen Sie Pfad und Dateiangaben in StaFi - Einstellungen ein.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Wollen Sie wirklich ein Update auf Ihren FinanzPlan in Excel durchführen ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If


        Try
            Dim myClient As WebClient
            myClient = New WebClient()
            ' The new workbook always lands as finanzplan_neu.xls under Umfeld.Pfad, replacing any
            ' earlier download. A download failure is reported as no update being available.
            myClient.DownloadFile("http://www.startcenter-download.example/download/stafi/finanzplan/finanzplan_aktuell.xls", Umfeld.Pfad & "finanzplan_neu.xls")
        Catch vbfehler As Exception
            MsgBox("Leider steht kein Update zur Verfügung !", MsgBoxStyle.Critical)
            Exit Sub
        End Try

        Try
            Me.WindowState = FormWindowState.Minimized
            meine_exceldatei.Workbooks.Open(Umfeld.Pfad & "finanzplan_neu.xls")
            meine_exceldatei.Visible = True
            eine_xls_datei = meine_exceldatei.ActiveWorkbook

        Catch fehler As Exception
            historie("Fehler : " & fehler.Message)
            Me.WindowState = FormWindowState.Normal
            If MsgBox("Der gewünschte Finanzplan konnte nicht geöffnet werden !" + Chr(13) + Chr(13) + "Soll zu den Einstellungen gewechselt werden?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim vom_form_ein As New einstellungen
                vom_form_ein.ShowDialog()
                vom_form_ein = Nothing
            End If
            Exit Sub
        End Try

        ' The folder of the old plan is found by the last backslash. For example
        ' "D:\Daten\plan.xls" gives "D:\Daten\". Without a backslash the folder stays empty.
        For xpos = Len(finanzplanpfad) To 1 Step -1
            If Mid(finanzplanpfad, xpos, 1) = "\" Then
                finanzplan_verzeichnis = Mid(finanzplanpfad, 1, xpos)
                Exit For
            End If
        Next

        ' finanzplanpfad altes Makro
        ' finanzplan_verzeichnis aktuelles Datenverzeichnis
        Try
            meine_exceldatei.Run("Get_old_Datas", finanzplanpfad, finanzplan_verzeichnis)
        Catch fehler As Exception
            historie("Fehler : " & fehler.Message)
            MsgBox("Der Finanzplan konnte nicht aktualisiert werden !", MsgBoxStyle.Critical)
            Exit Sub
        End Try

        ' From now on the settings point at "finanzplan-aktuell.xls" in the old plan's folder, and
        ' the file is saved right away.
        ds_einstellungen.Tables(0).Rows(0).Item(0) = finanzplan_verzeichnis & "finanzplan-aktuell.xls"
        daten_schreiben(ds_einstellungen, daten_pfad & "einstellungen.zenbenor", 1)

    End Sub

    ''' <summary>
    ''' Builds a small HTML page holding a mailto link with a prepared subject and body, and shows
    ''' it in webform with display mode 3.
    ''' </summary>
    Private Sub Buttonr11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonr11.Click
        Dim vom_web As webform
        Dim mail_string As String

        historie("Weiter empfehlen")

        vom_web = New webform
        anz_art = 3
        anz_url = daten_pfad & "temp.zenbenor"

        Try
            ' The old temp file is deleted first because FileOpen uses Append mode, so earlier
            ' content would otherwise remain. A missing file is ignored.
            Kill(daten_pfad & "temp.zenbenor")
        Catch ueberpr As Exception
        End Try

        ' The mailto string has no recipient, so the mail program opens with the address left for
        ' the user to fill in.
        mail_string = "mailto:?subject=Ich habe ein interessantes und kostenfreies Programm gefunden ..."
        mail_string = mail_string & "&body="
        mail_string = mail_string & "Auf der Webseite http://www.startcenter-info.example habe ich eine interessante "
        mail_string = mail_string & "und kostenfreie Software gefunden.  "
        mail_string = mail_string & "Diese Software heißt 'StaFi Startcenter für Finanzfragen' und "
        mail_string = mail_string & "kann hier heruntergeladen werden : http://www.startcenter-info.example/stafi/"
        mail_string = mail_string & "  Viel Vergnügen !!"

        FileOpen(1, daten_pfad & "temp.zenbenor", OpenMode.Append)
        PrintLine(1, "<html>")
        PrintLine(1, "<br><br><br><br><br>")
        PrintLine(1, "<div align=""center""><font color=""#000080"" size=""+3"" face=""Verdana, Arial, Helvetica, sans-serif"">")
        PrintLine(1, "<a href=""" & mail_string & """>StaFi weiter empfehlen</a>")
        PrintLine(1, "</font></div>")
        PrintLine(1, "</html>")
        FileClose(1)
        ' PictureBox8 is hidden while the modal web dialog is open and shown again after it
        ' closes. The message reader uses the same pattern.
        PictureBox8.Visible = False
        vom_web.ShowDialog()
        vom_web = Nothing
        PictureBox8.Visible = True

    End Sub

    Private Sub Buttonr9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonr9.Click
        historie("Finanzplan Fernwartung")
        sbrowser_aufruf("http://www.startcenter-info.example/extras/ferwartung.htm")
    End Sub

    Private Sub Buttonr10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonr10.Click
        historie("FAQ")
        sbrowser_aufruf("http://www.startcenter-info.example/FAQ.htm")
    End Sub

    ''' <summary>
    ''' Opens the settings dialog modally, without logging or dimming the main form.
    ''' </summary>
    Private Sub PictureBox4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Dim vom_form_einstellungen As New einstellungen
        vom_form_einstellungen.ShowDialog()
        vom_form_einstellungen = Nothing
    End Sub

    ''' <summary>
    ''' Shared launcher for the web links: the target goes to Process.Start, which hands it to the
    ''' shell. A failure is logged and shown but not rethrown, so callers carry on normally.
    ''' </summary>
    Private Sub sbrowser_aufruf(ByVal ziel As String)

        Dim browserInfo As System.Diagnostics.ProcessStartInfo

        browserInfo = New System.Diagnostics.ProcessStartInfo(ziel)

        Try
            System.Diagnostics.Process.Start(browserInfo)
        Catch ex As System.Exception
            historie("Fehler : " & ex.Message)
            MessageBox.Show(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Synchronises the local message list with the downloaded one and rebinds DataGridView1. The
    ''' three datasets are recreated on every call, so the grid always shows a fresh copy. Called at
    ''' startup from Timer2 and from Button1.
    ''' </summary>
    Private Sub mitteilungen_lesen()

        Dim d As Integer
        Dim x As Integer
        Dim myClient As WebClient
        Dim bin_da As Boolean

        ds_imitteilungen = New DataSet
        ds_mitteilungen = New DataSet
        ds_Lmitteilungen = New DataSet

        ' die gespeicherten Mitteilungen, auch ohne Verbindung
        Try
            ' The stored list is loaded even when offline. If the file cannot be read,
            ' ds_erstell_mitteilungen sets up an empty structure instead, so the merge below still
            ' has a table to add to.
            datei_entschluesseln(daten_pfad & "Lmitteilungen.zenbenor")
            ds_mitteilungen.ReadXml(daten_pfad & "Lmitteilungen.zenbenor")
            datei_verschluesseln(daten_pfad & "Lmitteilungen.zenbenor")
        Catch f2 As Exception
            ds_erstell_mitteilungen()
        End Try

        Try
            myClient = New WebClient()
            ' bin_da first records whether the download worked. It is then reused for the parse
            ' result and later as the per-row "already known" flag.
            myClient.DownloadFile("http://www.startcenter-download.example/download/stafi/meldungen/mitteilungen.zenbenor", daten_pfad & "imitteilungen.zenbenor")
            bin_da = True
        Catch fehlerjetzt As Exception
            bin_da = False
        End Try

        ' das aktuelle Meldungsdatengerüst
        If bin_da = True Then
            bin_da = False
            Try
                ' The downloaded XML is parsed with DTD processing prohibited and no resolver, so
                ' no external content is fetched while reading.
                Using leser As XmlReader = XmlReader.Create(daten_pfad & "imitteilungen.zenbenor", New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Prohibit, .XmlResolver = Nothing})
                    ds_imitteilungen.ReadXml(leser)
                End Using
                bin_da = True
            Catch f1 As Exception
                bin_da = False
            End Try

            If bin_da = True Then
                ' Merge by the identifier in column 2: each remote row missing locally is appended
                ' and marked unread ("Nein"). Rows already known keep their read flag, and local
                ' rows no longer on the server stay. For example, local A,B and remote B,C give
                ' A,B,C, with only C unread. The lookup is a nested loop over both tables.
                For d = 0 To ds_imitteilungen.Tables(0).Rows.Count - 1
                    bin_da = False
                    For x = 0 To ds_mitteilungen.Tables(0).Rows.Count - 1
                        If ds_imitteilungen.Tables(0).Rows(d).Item(2) = ds_mitteilungen.Tables(0).Rows(x).Item(2) Then
                            bin_da = True
                            Exit For
                        End If
                    Next
                    If bin_da = False Then
                        dz_zeile = ds_mitteilungen.Tables(0).NewRow()
                        dz_zeile(0) = ds_imitteilungen.Tables(0).Rows(d).Item(0)
                        dz_zeile(1) = ds_imitteilungen.Tables(0).Rows(d).Item(1)
                        dz_zeile(2) = ds_imitteilungen.Tables(0).Rows(d).Item(2)
                        dz_zeile(3) = "Nein"
                        ds_mitteilungen.Tables(0).Rows.Add(dz_zeile)
                    End If
                Next

                Try
                    ' The old file is deleted before WriteXml writes it fresh. A failed delete is
                    ' ignored.
                    Kill(daten_pfad & "Lmitteilungen.zenbenor")
                Catch fehler As Exception

                End Try

                ds_mitteilungen.WriteXml(daten_pfad & "Lmitteilungen.zenbenor")
                datei_verschluesseln(daten_pfad & "Lmitteilungen.zenbenor")
            End If

        End If

        ' die Daten in die Tabelle
        Try
            ds_erstell_Lmitteilungen()

            ' The display table is filled back to front, so the most recently appended messages
            ' come first. Its third column takes the read flag from stored column 3; the
            ' identifier is left out. Errors here are swallowed, so the grid shows what was built
            ' up to that point.
            For d = ds_mitteilungen.Tables(0).Rows.Count - 1 To 0 Step -1
                dz_zeile = ds_Lmitteilungen.Tables(0).NewRow()
                dz_zeile(0) = ds_mitteilungen.Tables(0).Rows(d).Item(0)
                dz_zeile(1) = ds_mitteilungen.Tables(0).Rows(d).Item(1)
                dz_zeile(2) = ds_mitteilungen.Tables(0).Rows(d).Item(3)
                ds_Lmitteilungen.Tables(0).Rows.Add(dz_zeile)
            Next
        Catch f3 As Exception

        End Try

        DataGridView1.DataSource = ds_Lmitteilungen.Tables(0)
        DataGridView1.AutoResizeColumns()

        entferne_zenbenor_verknuepfung()

    End Sub


    ''' <summary>
    ''' Opens the clicked message. The display row and the stored row are matched on their first two
    ''' columns, and after the Exit For statements b and x hold their indexes.
    ''' </summary>
    Private Sub DataGridView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.Click
        Dim b As Integer
        Dim x As Integer
        Dim bin_da As Boolean
        Dim myClient As WebClient
        Dim vom_web As webform

        historie("Mitteilung lesen")

        bin_da = False
        anz_art = 2

        For b = 0 To ds_Lmitteilungen.Tables(0).Rows.Count - 1
            If ds_Lmitteilungen.Tables(0).Rows(b).Item(0) = DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(0).Value And _
               ds_Lmitteilungen.Tables(0).Rows(b).Item(1) = DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(1).Value Then
                For x = 0 To ds_mitteilungen.Tables(0).Rows.Count - 1
                    If ds_mitteilungen.Tables(0).Rows(x).Item(0) = DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(0).Value And _
                       ds_mitteilungen.Tables(0).Rows(x).Item(1) = DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(1).Value Then
                        bin_da = True
                        Exit For
                    End If
                Next
                If bin_da = True Then
                    Exit For
                End If
            End If
        Next

        If bin_da = True Then
            Try
                myClient = New WebClient()
                ' The message body is downloaded as identifier + ".zenbenor" into temp.zenbenor.
                ' If the download fails, the message is treated as withdrawn: both rows are
                ' deleted and the stored list is rewritten.
                myClient.DownloadFile("http://www.startcenter-download.example/download/stafi/meldungen/" + _
                                      ds_mitteilungen.Tables(0).Rows(x).Item(2) + ".zenbenor", _
                                      daten_pfad & "temp.zenbenor")
            Catch fehler As Exception
                MsgBox("Ihr Mitteilungsbestand wird aktualisiert." + Chr(13) + "Diese Mitteilung ist nicht mehr aktuell!", MsgBoxStyle.Critical)
                Try
                    ds_Lmitteilungen.Tables(0).Rows(b).Delete()
                    ds_mitteilungen.Tables(0).Rows(x).Delete()
                    ds_mitteilungen.WriteXml(daten_pfad & "Lmitteilungen.zenbenor")
                    datei_verschluesseln(daten_pfad & "Lmitteilungen.zenbenor")
                Catch nache As Exception
                End Try
                DataGridView1.AutoResizeColumns()
                Exit Sub
            End Try

            PictureBox8.Visible = False
            ' anz_art = 2 (set above) and anz_url tell webform to show the downloaded temp file.
            anz_url = daten_pfad & "temp.zenbenor"
            vom_web = New webform
            vom_web.ShowDialog()
            vom_web = Nothing
            PictureBox8.Visible = True

            ' Only after the dialog closes is the message marked read, in both tables, and the
            ' stored list saved, so the grid and the file stay in step.
            ds_Lmitteilungen.Tables(0).Rows(b).Item(2) = "Ja"
            ds_mitteilungen.Tables(0).Rows(x).Item(3) = "Ja"
            ds_mitteilungen.WriteXml(daten_pfad & "Lmitteilungen.zenbenor")
            datei_verschluesseln(daten_pfad & "Lmitteilungen.zenbenor")
            DataGridView1.AutoResizeColumns()
        End If


    End Sub


    ''' <summary>
    ''' Starts startcenter.exe from a "videos" folder that sits next to the program folder.
    ''' </summary>
    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Dim laenge As Integer
        Dim zu_starten As System.Diagnostics.ProcessStartInfo

        Dim video_anwendung_pfad As String
        video_anwendung_pfad = programm_pfad

        ' The scan starts one character before the end to skip programm_pfad's trailing backslash.
        ' For example "C:\Prog\StaFi\" (length 14) finds "\" at 8 and gives "C:\Prog\videos\".
        For laenge = Len(video_anwendung_pfad) - 1 To 1 Step -1
            If Mid(video_anwendung_pfad, laenge, 1) = "\" Then
                video_anwendung_pfad = Mid(video_anwendung_pfad, 1, laenge) & "videos\"
                Exit For
            End If
        Next

        historie("Lernvideo angesehen")

        zu_starten = New System.Diagnostics.ProcessStartInfo(video_anwendung_pfad & "startcenter.exe")

        Try
            System.Diagnostics.Process.Start(zu_starten)
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Moves PictureBox8 by one pixel per tick. The bounds are checked against the position before
    ''' the move and only by equality, so the box overshoots by one pixel before turning. With Width
    ''' 50 it travels between x = 9 and x = 161. The one-pixel step and the start at x = 10 make
    ''' sure the exact bound values are always hit.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim x As Integer
        Dim y As Integer

        x = PictureBox8.Location.X
        y = PictureBox8.Location.Y

        If richtung_tanteErna = True Then
            x = x + 1
            If PictureBox8.Location.X = 210 - PictureBox8.Width Then
                ' RotateFlip mirrors the image in place, so the picture faces its new direction of
                ' travel.
                PictureBox8.Image.RotateFlip(RotateFlipType.RotateNoneFlipX)
                PictureBox8.Refresh()
                richtung_tanteErna = False

            End If
        Else
            x = x - 1
            If PictureBox8.Location.X = 10 Then
                PictureBox8.Image.RotateFlip(RotateFlipType.RotateNoneFlipX)
                PictureBox8.Refresh()
                richtung_tanteErna = True

            End If
        End If
        PictureBox8.Location = New Point(x, y)

    End Sub

    ''' <summary>
    ''' Runs once after startup: backs up the plan file when the interval is due, then refreshes the
    ''' messages.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim d As Integer
        Dim neuer_dateiname As String
        Timer2.Enabled = False

        neuer_dateiname = ""

        ' A backup is considered only when a plan path is configured. A blank last-backup date is
        ' replaced in memory by a fixed fallback date, so the first check is always due.
        If Trim(ds_einstellungen.Tables("daten").Rows(0).Item(0)) <> "" Then
            If Trim(ds_einstellungen.Tables(0).Rows(0).Item(4)) = "" Then
                ds_einstellungen.Tables(0).Rows(0).Item(4) = "01.01.2008"
            End If
            ' The backup is due when last date + interval days (column 3) is before now. For an
            ' interval of 7 and a last backup on the 1st, it runs from the 8th on.
            If CDate(ds_einstellungen.Tables("daten").Rows(0).Item(4)).AddDays(CInt(ds_einstellungen.Tables("daten").Rows(0).Item(3))) < Now Then

                If File.Exists(ds_einstellungen.Tables("daten").Rows(0).Item(0)) = True Then
                    ' The file name after the last backslash becomes the backup name with a
                    ' ddMMyyyy_ prefix, for example "D:\Daten\plan.xls" gives sicherung_pfad &
                    ' "ddMMyyyy_plan.xls". File.Copy does not overwrite, so a name that already
                    ' exists ends in the error message.
                    For d = Len(ds_einstellungen.Tables("daten").Rows(0).Item(0)) To 1 Step -1
                        If Mid(ds_einstellungen.Tables("daten").Rows(0).Item(0), d, 1) = "\" Then
                            neuer_dateiname = Mid(ds_einstellungen.Tables("daten").Rows(0).Item(0), d + 1)
                            Exit For
                        End If
                    Next
                    Try
                        File.Copy(ds_einstellungen.Tables("daten").Rows(0).Item(0), sicherung_pfad & Format(Now(), "ddMMyyyy") & "_" & neuer_dateiname)
                        ' The date is saved as dd.MM.yyyy, the form that the CDate in the due
                        ' check reads back on the next start. It is saved only after a successful
                        ' copy, so a failed backup is tried again next time.
                        ds_einstellungen.Tables("daten").Rows(0).Item(4) = Format(Now, "dd.MM.yyyy")
                        daten_schreiben(ds_einstellungen, daten_pfad & "einstellungen.zenbenor", 1)
                    Catch fehler As Exception
                        historie("Fehler : " & fehler.Message)
                        MsgBox("Die Sicherung des Finanzplans ist fehlgeschlagen !" + Chr(13) + fehler.Message, MsgBoxStyle.Critical)
                    End Try
                End If
            End If
        End If

        entferne_zenbenor_verknuepfung()

        mitteilungen_lesen()

    End Sub

    ''' <summary>
    ''' PictureBox8 is hidden while the pointer is over Buttonl10, and the MouseLeave handler below
    ''' shows it again.
    ''' </summary>
    Private Sub Buttonl10_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonl10.MouseHover
        PictureBox8.Visible = False
    End Sub
    Private Sub Buttonl10_wiedawech(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonl10.MouseLeave
        PictureBox8.Visible = True
    End Sub


    Private Sub Buttonl8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonl8.Click
        historie("Finanzverträge vergleichen")
        sbrowser_aufruf("http://www.startcenter-info.example/vergleiche/startseite.htm")
    End Sub
End Class
