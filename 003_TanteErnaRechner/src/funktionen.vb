Imports System.Data
Imports System.Math

Module funktionen
    ''' <summary>
    ''' Replaces the caller's DataSet through ByRef with a new one holding a single table named
    ''' Daten with eleven columns and no rows. The table and each column object are built in the
    ''' shared variables dt_table and ds_spalte, so a later call replaces what dt_table refers to.
    ''' </summary>
    Public Sub ds_erstell_einstellungen(ByRef ds_daten As DataSet) 'erstellt ein neues DataSet
        If ds_daten IsNot Nothing Then
            ds_daten = Nothing
        End If

        ds_daten = New DataSet

        dt_table = New DataTable("Daten")

        ' Every column below is a writable, non-unique String, so numbers, dates and counters in
        ' these settings are kept as text and must be converted by whoever reads them.
        ds_spalte = New DataColumn
        With ds_spalte
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "finanzplan"
            .ReadOnly = False
            .Unique = False
        End With
        dt_table.Columns.Add(ds_spalte)

        ds_spalte = New DataColumn
        With ds_spalte
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "geldsparkurs"
            .ReadOnly = False
            .Unique = False
        End With
        dt_table.Columns.Add(ds_spalte)

        ds_spalte = New DataColumn
        With ds_spalte
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "sicherungspfad"
            .ReadOnly = False
            .Unique = False
        End With
        dt_table.Columns.Add(ds_spalte)

        ds_spalte = New DataColumn
        With ds_spalte
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "sicherungsinterval"
            .ReadOnly = False
            .Unique = False
        End With
        dt_table.Columns.Add(ds_spalte)

        ds_spalte = New DataColumn
        With ds_spalte
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "letzte_sicherung"
            .ReadOnly = False
            .Unique = False
        End With
        dt_table.Columns.Add(ds_spalte)

        ds_spalte = New DataColumn
        With ds_spalte
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "email"
            .ReadOnly = False
            .Unique = False
        End With
        dt_table.Columns.Add(ds_spalte)

        ds_spalte = New DataColumn
        With ds_spalte
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "Version"
            .ReadOnly = False
            .Unique = False
        End With
        dt_table.Columns.Add(ds_spalte)



        ds_spalte = New DataColumn
        With ds_spalte
            .DataType = System.Type.GetType("System.String")
            ' Column names from here on contain spaces, so they must be looked up with the exact
            ' string, space included.
            .ColumnName = "TER StartBildschirm"
            .ReadOnly = False
            .Unique = False
        End With
        dt_table.Columns.Add(ds_spalte)

        ds_spalte = New DataColumn
        With ds_spalte
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "TER Aufrufe"
            .ReadOnly = False
            .Unique = False
        End With
        dt_table.Columns.Add(ds_spalte)

        ds_spalte = New DataColumn
        With ds_spalte
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "TER erstesDatum"
            .ReadOnly = False
            .Unique = False
        End With
        dt_table.Columns.Add(ds_spalte)

        ds_spalte = New DataColumn
        With ds_spalte
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "TER mit StaFi"
            .ReadOnly = False
            .Unique = False
        End With
        dt_table.Columns.Add(ds_spalte)

        ' The table becomes reachable through ds_daten only once it is added here; before this
        ' line the new DataSet is empty.
        ds_daten.Tables.Add(dt_table)

    End Sub

    ''' <summary>
    ''' Appends one timestamped line to a log file under pfad &amp; "data\". The file name joins the
    ''' year padded to four digits with the month padded to two, so each calendar month gets its own
    ''' file.
    ''' </summary>
    Public Sub historie(ByVal meldung As String)
        Dim hist_datei As String
        hist_datei = pfad & "data\hist" & Format(Now.Year, "0000") & Format(Now.Month, "00") & ".txt"

        ' Append mode creates a missing file, so both branches open the file the same way.
        Try
            If System.IO.File.Exists(hist_datei) Then 'Historiendatei oeffnen, wenn vorhanden
                ' The fixed file number 1 is used; if that number is already open, FileOpen throws
                ' and the catch below drops the message.
                FileOpen(1, hist_datei, OpenMode.Append, OpenAccess.Write, OpenShare.LockWrite)
            Else 'Historiendatei erstellen, wenn nicht vorhanden.
                FileOpen(1, hist_datei, OpenMode.Append, OpenAccess.Write, OpenShare.LockWrite)
            End If
        Catch ex As Exception
            ' Any open failure, such as a missing data folder or a lock held by another writer,
            ' ends the call without logging and without telling the caller.
            Exit Sub
        End Try

        ' The MMM part gives the abbreviated month name of the current culture, so the log text
        ' depends on the system language.
        PrintLine(1, Format(Now, "dd.MMM.yyyy HH:mm") & "(TanteErna3.4.07): " & meldung)

        ' Closing releases file number 1 so the next call can open it again.
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Returns False only when the chosen conversion throws: art 1 tries CInt, art 2 tries CDbl.
    ''' Any other art value returns True without testing. Both conversions follow the current
    ''' culture's separators, and CInt rounds, so "3.7" passes the integer check where the culture
    ''' reads it as a decimal.
    ''' </summary>
    Public Function pruef_auf_num(ByVal eingabe As String, ByVal art As Integer) As Boolean
        Dim test_int As Integer
        Dim test_dou As Double

        'Eingabe auf integer prüfen
        If art = 1 Then
            Try
                test_int = CInt(eingabe)
            Catch ex As Exception
                Return False
            End Try
        ElseIf art = 2 Then
            Try
                test_dou = CDbl(eingabe)
            Catch ex As Exception
                Return False
            End Try
        End If

        Return True
    End Function

    Public Sub ende_gelaende()

        ' Exit closes all forms and stops message loops; ExitThread then ends the message loop of
        ' the calling thread as well.
        Application.Exit()
        Application.ExitThread()

    End Sub


    ''' <summary>
    ''' Stretches the picture box to the given size at the top-left corner and sends it to the back
    ''' of the z-order, so the other controls on the form stay on top of it.
    ''' </summary>
    Public Sub hintergrund_setzen(ByRef hg As PictureBox, ByVal breite As Integer, ByVal hoehe As Integer) 'Setzt den Hintergrund
        hg.Size = New System.Drawing.Size(breite, hoehe)
        hg.SendToBack()
        hg.Location = New System.Drawing.Point(0, 0)

    End Sub


    ''' <summary>
    ''' Opens a tutorial video kept under Umfeld.Pfad. If the file is missing the user is asked
    ''' first; on Yes it is downloaded to that same local path, and only after a successful download
    ''' or an existing file is it handed to the system for opening. Each step and each failure is
    ''' written through historie.
    ''' </summary>
    Public Sub video_anzeigen(ByVal video_datei As String)
        Dim info As System.Diagnostics.ProcessStartInfo
        Dim akt_web As System.Net.WebClient
        Dim ret_val As Boolean

        historie("Lernvideo prüfen: " & video_datei)

        ' The check uses Umfeld.Pfad, while historie builds its log path from pfad.
        If Not System.IO.File.Exists(Umfeld.Pfad & video_datei) Then 'Lernvideo-Datei fehlt
            If MsgBox("Die Videodatei kann nun aus dem Internet geladen werden." & Chr(13) & "Wenn die Datei geladen wird, wird diese auch auf Ihrem PC hinterlegt," & Chr(13) & "so dass Sie diese immer wieder ohne erneuten Ladevorgang ansehen können." & Chr(13) & Chr(13) & "Das Herunterladen dauert je nach Internetverbindung bis zu einer Minute." & Chr(13) & Chr(13) & "Soll die Datei geladen werden ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                ' Answering No ends the call before anything is downloaded or started.
                Exit Sub
            Else
                Try
                    akt_web = New System.Net.WebClient
                    ' The download is saved under the same path that was checked, so the next call
                    ' finds the file and skips the prompt.
                    akt_web.DownloadFile("http://www.lernvideos.example/download/stafi/tanteerna/videos\" & video_datei, Umfeld.Pfad & video_datei)
                    historie("Download der Datei : " & video_datei)
                    ret_val = True
                Catch ex As Exception
                    historie("Fehler beim Download : " & ex.Message)
                    ' ret_val False keeps the launch step below from running after a failed
                    ' download.
                    ret_val = False
                End Try
            End If
        Else
            ret_val = True
        End If

        If ret_val Then 'Lernvideo-Datei existiert
            ' The path points to the video file itself, so the system chooses the program by the
            ' file's association.
            info = New System.Diagnostics.ProcessStartInfo(Umfeld.Pfad & video_datei)

            Try
                ' Launch errors, such as no program being associated with the file type, are only
                ' logged.
                System.Diagnostics.Process.Start(info)
            Catch ex As Exception
                historie("Fehler beim Ausführen der Videodatei : " & ex.Message)
            End Try

        End If

    End Sub

#Region "Kapital online einmal anlegen"
#Region "Zinseszins berechnen"
    ''' <summary>
    ''' Simulates a one-time deposit over mon months. Example: anfang 1000, zinssatz 6, mon 12,
    ''' zinsart 4: each month 5 accrues as pending interest on the unchanged 1000, and month 12
    ''' credits 60, giving 1060; with zinsart 1 the monthly crediting gives about 1061.68. For a
    ''' zinsart outside 1 to 4 nothing is credited during the loop, so only simple interest results.
    ''' </summary>
    Public Function endkapital_einmal(ByVal anfang As Double, ByVal mon As Integer, ByVal zinssatz As Double, ByVal zinsart As Integer) As Double 'gibt Endkapital zurueck = KapitalStart*(1+Zins/100)^Laufzeit

        Dim akt_zins As Double 'Monatszins
        Dim akt_kapital As Double 'Zwischensumme
        Dim akt_mon As Integer 'Monat

        akt_zins = 0

        akt_kapital = anfang

        For akt_mon = 1 To mon

            ' Interest is computed on credited capital only, so pending interest earns nothing
            ' until its crediting month.
            akt_zins += akt_kapital * zinssatz / 100 / 12

            ' zinsart 1 to 4 means crediting every 1, 3, 6 or 12 months, checked by the month
            ' number modulo the period.
            Select Case zinsart

                Case 1
                    akt_kapital += akt_zins
                    akt_zins = 0

                Case 2
                    If akt_mon Mod 3 = 0 Then
                        akt_kapital += akt_zins
                        akt_zins = 0
                    End If

                Case 3
                    If akt_mon Mod 6 = 0 Then
                        akt_kapital += akt_zins
                        akt_zins = 0
                    End If

                Case 4
                    If akt_mon Mod 12 = 0 Then
                        akt_kapital += akt_zins
                        akt_zins = 0
                    End If

            End Select

        Next

        ' Adds interest from a partial last period, e.g. months 13 and 14 when mon is 14 and
        ' zinsart is 4. Only a positive remainder is added.
        If akt_zins > 0 Then
            akt_kapital += akt_zins
        End If

        Return akt_kapital

    End Function
#End Region

#Region "Anfangskapital berechnen"
    ''' <summary>
    ''' Finds the start capital whose simulated end value reaches endkapital. A closed-form estimate
    ''' sets a search window, then candidate starts are tried upward in 0.01 steps, and the first
    ''' one reaching the target is returned. Run time grows with window width times mon.
    ''' </summary>
    Public Function anfkapital_einmal(ByVal endkapital As Double, ByVal mon As Integer, ByVal zinssatz As Double, ByVal zinsart As Integer) As Double 'gibt Anfangskapital zurueck = EndKapital/(1+Zinssatz%/100)^Laufzeit

        Dim akt_erg, akt_anfk, akt_anf As Double
        Dim akt_takt As Integer 'Monate je Zinsgutschrift
        Dim akt_zins As Double 'Monatszins
        Dim akt_mon As Integer 'Monat

        ' Maps zinsart 1 to 4 onto 1, 3, 6 or 12 months per credit. For any other value Choose
        ' gives Nothing, akt_takt becomes 0 and the integer division on the next line throws.
        akt_takt = Choose(zinsart, 1, 3, 6, 12)

        'Startwert mit Zinseszins je Gutschrift und einfachem Zins im angebrochenen Zeitraum
        akt_anfk = endkapital / ((1 + zinssatz / 1200 * akt_takt) ^ (mon \ akt_takt) * (1 + zinssatz / 1200 * (mon Mod akt_takt)))

        ' Below 10000 the window is the estimate plus or minus 10 percent, e.g. 900 to 1100 for
        ' 1000; above that it is a fixed band of about 3487.5 either side.
        If akt_anfk < 10000 Then
            akt_anf = akt_anfk + akt_anfk / 10
            akt_anfk = akt_anfk - akt_anfk / 10
        Else
            akt_anf = akt_anfk + 3488
            akt_anfk = akt_anfk - 3487
        End If

        akt_erg = akt_anfk

        Do While akt_erg <= akt_anf

            ' akt_anfk is reused as the simulated balance, while akt_erg keeps the candidate start
            ' of this pass.
            akt_anfk = akt_erg

            For akt_mon = 1 To mon

                ' The pending interest starts each pass at zero because the step after the month
                ' loop clears it.
                akt_zins += akt_anfk * zinssatz / 100 / 12

                Select Case zinsart

                    Case 1
                        akt_anfk += akt_zins
                        akt_zins = 0

                    Case 2
                        If akt_mon Mod 3 = 0 Then
                            akt_anfk += akt_zins
                            akt_zins = 0
                        End If

                    Case 3
                        If akt_mon Mod 6 = 0 Then
                            akt_anfk += akt_zins
                            akt_zins = 0
                        End If

                    Case 4
                        If akt_mon Mod 12 = 0 Then
                            akt_anfk += akt_zins
                            akt_zins = 0
                        End If

                End Select

            Next

            If akt_zins > 0 Then
                akt_anfk += akt_zins
                akt_zins = 0
            End If

            ' Restores the candidate start, since akt_anfk now holds the simulated end value.
            If akt_anfk >= endkapital Then
                akt_anfk = akt_erg
                Exit Do
            End If

            ' Repeated 0.01 additions on a Double collect binary rounding error, so the result
            ' need not be an exact cent.
            akt_erg += 0.01
        Loop

        Return akt_anfk
    End Function
#End Region

#Region "Zinssatz berechnen"
    ''' <summary>
    ''' Scans rates from 0.001 to 100 percent in 0.001 steps, up to 100,000 simulations, and returns
    ''' the first rate whose simulated end value, rounded to cents, reaches endkapital. Example:
    ''' 1000 to 1060 in 12 months with zinsart 4 stops at 6.000. A found rate is returned through
    ''' akt_kap.
    ''' </summary>
    Public Function zinssatz_einmal(ByVal anfangskapital As Double, ByVal endkapital As Double, ByVal mon As Integer, ByVal zinsart As Integer) As Double
        Dim akt_zins_min, akt_zins_mitte, akt_zins_max, akt_kap As Double 'aktueller Zins zum prüfen und Start-Kapital innerhalb des Tests
        Dim akt_zin As Double 'akt_zins wird auf 0 gestellt, wenn nicht gebraucht.
        Dim akt_mon As Integer 'Monat

        akt_zins_min = 0.001
        akt_zins_max = 100

        For akt_zins_mitte = akt_zins_min To akt_zins_max Step 0.001
            ' Format yields text, and assigning it back to the Double rounds the loop counter to
            ' three decimals, which removes drift from the repeated 0.001 steps. The parse follows
            ' the current culture.
            akt_zins_mitte = Format(akt_zins_mitte, "0.000")

            akt_kap = anfangskapital 'Start auf Anfagnskapital stellen

            For akt_mon = 1 To mon

                ' akt_zin starts at 0 and is cleared after each pass by the remainder step, so
                ' each rate is tested from a fresh state.
                akt_zin += akt_kap * akt_zins_mitte / 100 / 12

                Select Case zinsart

                    Case 1
                        akt_kap += akt_zin
                        akt_zin = 0

                    Case 2
                        If akt_mon Mod 3 = 0 Then
                            akt_kap += akt_zin
                            akt_zin = 0
                        End If

                    Case 3
                        If akt_mon Mod 6 = 0 Then
                            akt_kap += akt_zin
                            akt_zin = 0
                        End If

                    Case 4
                        If akt_mon Mod 12 = 0 Then
                            akt_kap += akt_zin
                            akt_zin = 0
                        End If

                End Select

            Next akt_mon


            If akt_zin > 0 Then 'Rest-Zin aufschlagen
                akt_kap += akt_zin
                akt_zin = 0
            End If

            ' Rounding to cents before the comparison lets a value such as 1059.996 count as
            ' 1060.00.
            akt_kap = Format(akt_kap, "0.00")

            If akt_kap >= endkapital Then
                akt_kap = akt_zins_mitte
                Exit For 'fertig
            End If

        Next akt_zins_mitte

        Return akt_kap
    End Function
#End Region

#Region "Laufzeit berechnen"
    ''' <summary>
    ''' Counts months until credited capital plus pending interest, rounded to cents, reaches
    ''' endkapital. Example: 1000 at 6 percent with zinsart 4 and target 1060 reads 1055 in month 11
    ''' and 1060 in month 12, so it returns 12. Returns 0 if the target is not reached within 32468
    ''' months.
    ''' </summary>
    Public Function laufzeit_einmal(ByVal anfangskapital As Double, ByVal zinssatz As Double, ByVal endkapital As Double, ByVal zinsart As Integer) As Double

        Dim akt_mon As Integer
        Dim akt_zins As Double

        Dim akt_kap As Double

        akt_kap = anfangskapital

        akt_zins = 0

        akt_mon = 1

        Do

            akt_zins += akt_kap * zinssatz / 100 / 12

            Select Case zinsart

                Case 1
                    akt_kap += akt_zins
                    akt_zins = 0

                Case 2
                    If akt_mon Mod 3 = 0 Then
                        akt_kap += akt_zins
                        akt_zins = 0
                    End If

                Case 3
                    If akt_mon Mod 6 = 0 Then
                        akt_kap += akt_zins
                        akt_zins = 0
                    End If

                Case 4
                    If akt_mon Mod 12 = 0 Then
                        akt_kap += akt_zins
                        akt_zins = 0
                    End If

            End Select

            ' Counting pending interest reports the month the value is reached even before it is
            ' credited. The formatted text is converted back to a number for the comparison.
            If Format((akt_kap + akt_zins), "0.00") >= endkapital Then
                Return akt_mon
            Else
                akt_mon += 1
            End If

        Loop While akt_mon <= 32468

        Return 0
    End Function
#End Region
#End Region

#Region "Kapital online monatlich"
#Region "Endkapital berechnen"
    ''' <summary>
    ''' Simulates a savings plan: each month the rate is paid in first, then interest accrues on the
    ''' balance including that payment. Example: rate 100, zins 12, zinsart 1, 2 months: 100 + 1 =
    ''' 101, then 201 + 2.01 = 203.01. Several of the search functions below call this as their
    ''' simulation.
    ''' </summary>
    Public Function endkapital_monatlich(ByVal rate As Double, ByVal zins As Double, ByVal zinsart As Integer, ByVal monate As Integer) As Double

        Dim akt_ges As Double 'Gesamtkapital und aktueller Zinssatz
        Dim akt_zins As Double
        Dim akt_mon As Integer

        akt_ges = 0D

        akt_zins = 0D

        For akt_mon = 1 To monate

            akt_ges += rate

            akt_zins += ((akt_ges / 100) * zins / 12)

            Select Case zinsart

                Case 1 'monatlich

                    akt_ges += akt_zins
                    akt_zins = 0

                Case 2 'vierteljährlich

                    If akt_mon Mod 3 = 0 Then
                        akt_ges += akt_zins
                        akt_zins = 0
                    End If

                Case 3 'halbjährlich

                    If akt_mon Mod 6 = 0 Then
                        akt_ges += akt_zins
                        akt_zins = 0
                    End If

                Case 4 'jährlich

                    If akt_mon Mod 12 = 0 Then
                        akt_ges += akt_zins
                        akt_zins = 0
                    End If

            End Select

        Next

        ' The remainder is added whatever its sign.
        akt_ges += akt_zins 'Rest-Zins aufschlagn

        Return akt_ges

    End Function
#End Region

#Region "Rate berechnen"
    ''' <summary>
    ''' Finds the smallest cent rate whose savings plan reaches endkapital. It starts at
    ''' endkapital/monate, the rate needed without interest, and lowers it in cent steps until the
    ''' end value falls short, then returns that rate plus 0.01. Example: target 203.01 over 2
    ''' months at 12 percent monthly: 100.00 still gives 203.01, 99.99 falls short, so 100.00 is
    ''' returned.
    ''' </summary>
    Public Function rate_monatlich(ByVal zins As Double, ByVal zins_art As Integer, ByVal monate As Integer, ByVal endkapital As Double) As Double
        Dim akt_rate As Double
        Dim akt_ges As Double

        akt_rate = endkapital / monate

        Do While akt_rate >= 0

            ' Rounding to cents each pass keeps the steps on whole cents.
            akt_rate = Format(akt_rate, "0.00")

            ' An empty format string gives the general number text, so the simulated value is not
            ' rounded to cents here.
            akt_ges = Format(endkapital_monatlich(akt_rate, zins, zins_art, monate), "")

            If akt_ges < endkapital Then
                Return akt_rate + 0.01
            Else
                akt_rate -= 0.01
            End If

        Loop

        ' Reached only if the rate drops below zero without ever falling short of the target.
        Return 0

    End Function
#End Region

#Region "Laufzeit berechnen"
    ''' <summary>
    ''' Counts down from a starting estimate while the savings plan still reaches endkapital and
    ''' returns the first count that falls short plus one, which is the shortest term that reaches
    ''' the target. Example: rate 100, target 203.01, 12 percent monthly: CInt(3.03) = 3 reaches it,
    ''' 2 gives 203.01, 1 gives 101 and falls short, so 2 is returned.
    ''' </summary>
    Public Function laufzeit_monatlich(ByVal rate As Double, ByVal zins As Double, ByVal zinsart As Integer, ByVal endkapital As Double) As Integer

        Dim akt_mon As Integer
        Dim akt_kap As Double

        ' CInt rounds to the nearest integer. A rate of zero makes the quotient infinite, and CInt
        ' then throws.
        akt_mon = CInt(endkapital / rate + 1)

        Do While akt_mon >= 1

            akt_kap = Format(endkapital_monatlich(rate, zins, zinsart, akt_mon), "0.00")

            If akt_kap < endkapital Then
                Return akt_mon + 1
            Else
                akt_mon -= 1
            End If

        Loop

        Return 0
    End Function
#End Region

#Region "Zinssatz berechnen"
    ''' <summary>
    ''' Searches the yearly rate so the savings plan ends within 1 cent of endkapital. Trials start
    ''' at 6 percent; akt_nex_z holds the previous trial rate, starting at 0.01, and each step moves
    ''' the rate by half the gap between the current and previous trials.
    ''' </summary>
    Public Function zinssatz_monatlich(ByVal rate As Double, ByVal zinsart As Integer, ByVal monate As Integer, ByVal endkapital As Double) As Double
        'Zinssatz, aktuell getestet und nächster Zins
        Dim akt_zins, akt_akt_z, akt_nex_z As Double
        Dim akt_ges As Double

        akt_zins = 6

        akt_nex_z = 0.01

        Do While 1 = 1

            akt_ges = Format(endkapital_monatlich(rate, akt_zins, zinsart, monate), "0.00")

            ' Both sides of the comparison use the result rounded to cents, so plus or minus 0.01
            ' allows one cent of difference either way.
            If akt_ges >= (endkapital - 0.01) And akt_ges <= (endkapital + 0.01) Then 'Innerhalb Rundungswert gefunden
                Return akt_zins
            Else
                akt_akt_z = akt_zins

                If akt_ges > endkapital Then 'Ende über Endkapital erreicht.
                    If akt_zins > akt_nex_z Then
                        ' Both branches subtract half the absolute gap to the previous trial.
                        ' Example: a first trial of 6 that overshoots gives 6 - (6 - 0.01)/2 =
                        ' 3.005.
                        akt_zins -= (akt_zins - akt_nex_z) / 2
                    Else
                        akt_zins -= (akt_nex_z - akt_zins) / 2
                    End If
                Else 'Ende unter Endkapital erreicht.
                    ' A result more than 20 percent below target doubles the rate, 6 to 12 to 24,
                    ' before half-gap steps take over.
                    If akt_ges < (endkapital - (endkapital / 5)) Then 'schnellere Steigerung, da weit unter Endkapital
                        akt_zins = akt_zins * 2
                    Else
                        If akt_zins > akt_nex_z Then
                            akt_zins = akt_zins + ((akt_zins - akt_nex_z) / 2)
                        Else
                            akt_zins = akt_zins + ((akt_nex_z - akt_zins) / 2)
                        End If
                    End If
                End If

                ' When the rate just tested equals the previous trial, the half-gap step is zero
                ' and further passes cannot move the rate, so the adjusted value is returned.
                If akt_nex_z = akt_akt_z Then 'nun stimmt alles, also auswerten und raus
                    Return akt_zins
                End If

                akt_nex_z = akt_akt_z
            End If

        Loop

        Return 0
    End Function
#End Region

#End Region

#Region "Kredite"

#Region "Annuitätsberechnung"
    ''' <summary>
    ''' Yearly annuity as a percentage of the loan: summe * (zins + tilgung) / 100. Example: 100000
    ''' at 5 percent interest and 2 percent repayment gives 7000 a year, 583.33 a month.
    ''' </summary>
    Public Function rechne_annuitaet(ByVal zins As Double, ByVal tilgung As Double, ByVal summe As Double) As Double
        Dim zins_tilg_jahr As Double

        zins_tilg_jahr = (zins + tilgung) / 100
        zins_tilg_jahr = zins_tilg_jahr * summe

        Return zins_tilg_jahr
    End Function

    ''' <summary>
    ''' Finds the initial repayment percentage, handed back through tilgung, at which the loan is
    ''' paid off after laufzeit months, and returns the matching yearly annuity. The search starts
    ''' at tilgung = zins and halves the gap between a lower bound, starting at 0, and an upper
    ''' bound, starting at 100.
    ''' </summary>
    Public Function rechne_annuitaet(ByVal zins As Double, ByVal laufzeit As Integer, ByVal summe As Double, ByRef tilgung As Double) As Double

        Dim akt_rate, akt_est_til, akt_rest_summ, akt_max_til As Double
        Dim akt_mon, akt_pos_ite As Integer

        akt_est_til = 0
        tilgung = zins
        akt_max_til = 100
        akt_pos_ite = 10

        Do While 1 = 1

            akt_rate = rechne_annuitaet(zins, tilgung, summe)

            akt_rest_summ = summe
            ' One month of interest is added before the payment months, so the balance grows once
            ' before the first payment.
            akt_rest_summ += (akt_rest_summ / 100 * zins / 12) 'Zinsen schlagen

            For akt_mon = 1 To laufzeit
                akt_rest_summ += (akt_rest_summ / 100 * zins / 12)
                ' The yearly annuity is paid in twelve equal monthly parts, each taken after that
                ' month's interest.
                akt_rest_summ -= (akt_rate / 12) 'Tilgung abziehen
            Next akt_mon

            ' Each pass ending within 0.1 of zero counts down akt_pos_ite; after ten such passes
            ' the current rate is accepted even if the tighter 0.05 band below was never met.
            If akt_rest_summ >= -0.1 And akt_rest_summ <= 0.1 Then 'ist nahezu 0, nun prüfen ob oft genug versucht
                akt_pos_ite -= 1

                If akt_pos_ite = 0 Then
                    Return akt_rate
                End If

            End If

            If akt_rest_summ >= -0.05 And akt_rest_summ <= 0.05 Then 'ist nahezu 0, also fertig
                Return akt_rate
            End If

            ' A remaining debt means repayment is too low, so the current value becomes the lower
            ' bound and the rate moves halfway to the upper bound; an overpayment does the
            ' reverse.
            If akt_rest_summ > 0 Then 'noch rest übrig
                akt_est_til = tilgung
                tilgung += ((akt_max_til - tilgung) / 2)
            Else
                akt_max_til = tilgung
                tilgung -= ((tilgung - akt_est_til) / 2)
            End If

        Loop

        Return 0 'Hier kommt er nie an, aber ohne gehts nicht. :-)

    End Function
#End Region

#Region "Laufzeit"
    ''' <summary>
    ''' Counts months until the balance is zero or below. Month 1 only adds interest; payments of
    ''' annuitaet/12 start in month 2. Example: 10000 at 0 percent with annuitaet 12000 is paid off
    ''' in month 11. After 1200 months a message box is shown and 0 returned.
    ''' </summary>
    Public Function laufzeit_kredit(ByVal annuitaet As Double, ByVal kreditsumme As Double, ByVal zins As Double) As Integer
        Dim akt_monate As Integer

        akt_monate = 1

        Do While 1 = 1

            kreditsumme += (kreditsumme / 100 * zins / 12)

            If akt_monate > 1 Then
                kreditsumme -= (annuitaet / 12)
            End If

            If kreditsumme <= 0 Then
                Return akt_monate
            Else
                akt_monate += 1
            End If

            If akt_monate > 1200 Then '100 Jahre?
                MsgBox("Berechnung nicht möglich, da Laufzeit gößer als 100 Jahre und ob Sie dann wirklich noch leben, wissen wir nicht...", MsgBoxStyle.Critical)
                Return 0
            End If

        Loop

        Return 0

    End Function
#End Region

#Region "Restschuld für gegebene Laufzeit"
    ''' <summary>
    ''' Balance after laufzeit months, each adding interest and then taking annuitaet/12. Unlike
    ''' laufzeit_kredit there is no interest-only first month. A negative result means overpaid;
    ''' laufzeit 0 returns kreditsumme unchanged.
    ''' </summary>
    Public Function restschuld_kredit(ByVal kreditsumme As Double, ByVal zins As Double, ByVal annuitaet As Double, ByVal laufzeit As Integer) As Double
        Dim akt_monate As Integer

        For akt_monate = 1 To laufzeit
            kreditsumme += (kreditsumme / 100 * zins / 12)
            kreditsumme -= (annuitaet / 12)
        Next akt_monate

        Return kreditsumme

    End Function
#End Region

#End Region

#Region "Entnahmerechnungen Rente"

#Region "Kapital für gegebene Rente"
    ''' <summary>
    ''' Finds the capital whose interest over one year, credited according to zinsart, equals twelve
    ''' monthly pensions. Example: rente 500, zins 6, zinsart 4: the estimate 100000 earns exactly
    ''' 6000 and is returned at once. zins must not be zero, since the estimate divides by it.
    ''' </summary>
    Public Function kapital_rente(ByVal rente As Double, ByVal zins As Double, ByVal zinsart As Double) As Double
        Dim akt_kap, akt_anf, akt_jzin, akt_z, anf_z As Double 'Kapital aktuell, Kapital zu Jahresbeginn, Jahresendzins, obere Kapital-Grenze, untere Kapital-Grenze
        Dim akt_mon As Integer 'aktueller monat

        akt_kap = rente * 12 * 100 / zins
        anf_z = 1

        ' The search runs between a lower bound of 1 and an upper bound of twice the estimate.
        akt_z = akt_kap * 2

        rente = rente * 12 'Jahresrente

        Do While 1 = 1

            akt_anf = akt_kap 'Kapital zu Jahresbeginn merken

            akt_jzin = 0

            For akt_mon = 1 To 12 'Bis Ende des Jahres

                akt_jzin += (akt_kap / 100 * zins / 12)

                Select Case zinsart

                    Case 1
                        akt_kap += akt_jzin
                        akt_jzin = 0

                    Case 2
                        If akt_mon Mod 3 = 0 Then
                            akt_kap += akt_jzin
                            akt_jzin = 0
                        End If

                    Case 3
                        If akt_mon Mod 6 = 0 Then
                            akt_kap += akt_jzin
                            akt_jzin = 0
                        End If

                    Case 4
                        If akt_mon Mod 12 = 0 Then
                            akt_kap += akt_jzin
                            akt_jzin = 0
                        End If

                End Select

            Next akt_mon

            akt_kap += akt_jzin 'Rest-Zins aufschlagn

            ' Accepts when the year's interest differs from the yearly pension by less than half a
            ' cent.
            If Abs(akt_kap - akt_anf - rente) < 0.005 Then 'Wunsch-Rente auf den Cent erreicht
                Return akt_anf
            Else
                ' Too much interest means the capital is too high, so the tested capital becomes
                ' the upper bound and the next try sits halfway to the lower bound.
                If akt_kap - akt_anf > rente Then 'Rente zu hoch zugrunde liegendem Kapital
                    akt_kap = akt_anf - (akt_anf - anf_z) / 2
                    akt_z = akt_anf
                Else 'Rente zu gering zugrundeliegendem Kapital
                    akt_kap = akt_anf + (akt_z - akt_anf) / 2
                    anf_z = akt_anf
                End If
            End If
        Loop

        Return 0
    End Function
#End Region

#Region "Rente bei gegebenem Kapital innerhalb der Restlaufzeit"
    ''' <summary>
    ''' Finds the monthly payout that uses up kapital in monate months. One payout is taken before
    ''' the loop and monate - 1 more inside it, each followed by interest on the rest. The search
    ''' halves the gap between a lower bound of 1 and an upper bound of twelve times the
    ''' interest-free payout, e.g. 12000 for 12000 over 12 months, starting at kapital/monate.
    ''' </summary>
    Public Function rente_kapitalverzehr(ByVal kapital As Double, ByVal zins As Double, ByVal zinsart As Integer, ByVal monate As Integer) As Double
        'anfagnskapital/monate = Anfangs-Rente, Anfagnskapital/(monate/12) = zu hohe Rente, wenn doppelt so lange wie monate aufgeht.
        Dim akt_ren, akt_kap, akt_kap_z, anf_kap_z As Double
        Dim akt_mon, akt_try As Integer
        akt_ren = kapital / monate
        akt_kap_z = kapital / (monate / 12)
        anf_kap_z = 1
        akt_try = 10

        Do While 1 = 1

            Dim akt_zin As Double
            akt_zin = 0D
            akt_kap = kapital

            akt_kap -= akt_ren

            For akt_mon = 1 To monate - 1
                akt_kap -= akt_ren

                ' Once the balance is zero or below, pending interest is dropped and the
                ' simulation stops, so an overdraw shows as a negative akt_kap.
                If akt_kap > 0 Then
                    akt_zin += ((akt_kap / 100) * zins / 12)
                Else
                    akt_zin = 0
                    Exit For
                End If

                Select Case zinsart

                    Case 1

                        akt_kap += akt_zin
                        akt_zin = 0

                    Case 2

                        If akt_mon Mod 3 = 0 Then
                            akt_kap += akt_zin
                            akt_zin = 0
                        End If

                    Case 3

                        If akt_mon Mod 6 = 0 Then
                            akt_kap += akt_zin
                            akt_zin = 0
                        End If

                    Case 4

                        If akt_mon Mod 12 = 0 Then
                            akt_kap += akt_zin
                            akt_zin = 0
                        End If

                End Select

            Next

            akt_kap += akt_zin

            ' As in rechne_annuitaet, ten passes within plus or minus 1 end the search even if the
            ' plus or minus 0.05 band is not met.
            If akt_kap >= -1 And akt_kap <= 1 Then
                akt_try -= 1
                If akt_try = 0 Then
                    Return akt_ren
                End If
            End If

            If akt_kap >= -0.05 And akt_kap <= 0.05 Then 'Kapital nahezu aufgebraucht
                Return akt_ren
            End If

            ' Money left over means the payout is too small, so it becomes the lower bound and the
            ' payout moves halfway to the upper bound.
            If akt_kap > 0 Then 'Rest-Kapital zu hoch

                anf_kap_z = akt_ren 'zu enge Rente, enge Grenze ist kleinste Rente

                akt_ren += ((akt_kap_z - akt_ren) / 2)

            Else 'Rest-Kapital zu gering

                akt_kap_z = akt_ren 'zu weite Rente, Grenze ist größte Rente

                akt_ren -= ((akt_ren - anf_kap_z) / 2)

            End If

        Loop

        Return 0

    End Function
#End Region

#Region "Berechnung Barwert der Rente"

    ''' <summary>
    ''' Finds the capital needed to pay rente for monate months, using the same payout simulation as
    ''' rente_kapitalverzehr, by halving the gap between tested capitals. The two bounds start at 1
    ''' and are replaced by tested values as the search goes on.
    ''' </summary>
    Public Function barwert_rente(ByVal rente As Double, ByVal zins As Double, ByVal zinsart As Integer, ByVal monate As Integer) As Double

        Dim akt_kap, akt_anz_k, akt_anf_k, akt_end_k As Double
        Dim akt_mon, akt_try As Integer

        akt_anf_k = 1 'Anfangs-Kapital-Grenze
        akt_end_k = 1 'End-Kapital-Grenze
        akt_try = 10

        ' The start value is what saving rente for monate months would yield, which lies above the
        ' needed capital for a positive rate.
        akt_kap = Format(endkapital_monatlich(rente, zins, zinsart, monate), "0.00")

        Do While 1 = 1

            ' Each tested capital is rounded to cents, so the returned value is a cent amount.
            akt_kap = Format(akt_kap, "0.00")

            akt_anz_k = akt_kap 'zu ueberpruefendes Kapital

            Dim akt_zin As Double

            akt_zin = 0D

            akt_anz_k -= rente

            For akt_mon = 1 To monate - 1
                akt_anz_k -= rente

                If akt_anz_k > 0 Then
                    akt_zin += ((akt_anz_k / 100) * zins / 12)
                Else
                    akt_zin = 0
                    Exit For
                End If

                Select Case zinsart

                    Case 1
                        akt_anz_k += akt_zin
                        akt_zin = 0

                    Case 2
                        If akt_mon Mod 3 = 0 Then
                            akt_anz_k += akt_zin
                            akt_zin = 0
                        End If

                    Case 3
                        If akt_mon Mod 6 = 0 Then
                            akt_anz_k += akt_zin
                            akt_zin = 0
                        End If

                    Case 4
                        If akt_mon Mod 12 = 0 Then
                            akt_anz_k += akt_zin
                            akt_zin = 0
                        End If

                End Select

            Next akt_mon

            akt_anz_k += akt_zin

            If akt_anz_k >= -0.1 And akt_anz_k <= 0.1 Then 'Pruefe auf ungefaehres Erreichen des Zieles
                akt_try = akt_try - 1
                If akt_try = 0 Then
                    Return akt_kap
                End If
            End If

            If akt_anz_k >= -0.05 And akt_anz_k <= 0.05 Then
                Return akt_kap
            End If

            ' Money left over means the capital is too large; it becomes the upper bound and the
            ' next try moves halfway toward the lower bound. Both branches move by half the
            ' absolute gap.
            If akt_anz_k > 0 Then
                akt_end_k = akt_kap
                If akt_kap < akt_anf_k Then
                    akt_kap -= (akt_anf_k - akt_kap) / 2
                Else
                    akt_kap -= (akt_kap - akt_anf_k) / 2
                End If

            Else
                ' A shortfall makes the capital the new lower bound, and the next try moves
                ' halfway toward the upper bound.
                akt_anf_k = akt_kap
                If akt_end_k < akt_kap Then
                    akt_kap += (akt_kap - akt_end_k) / 2
                Else
                    akt_kap += (akt_end_k - akt_kap) / 2
                End If
            End If

        Loop

        Return 0

    End Function
#End Region

#End Region

#Region "Anzeige online Einmal mit"
    ''' <summary>
    ''' Like endkapital_einmal, but the front-end charge ausgabeaufschl percent is taken once at the
    ''' start, and a yearly management fee accrues monthly and is charged at the same crediting
    ''' points as the interest. Example: 1000 with 5 percent charge, 6 percent interest, 1 percent
    ''' fee, 12 months, zinsart 4: 950 + 57 - 9.5 = 997.50. The Double monate is converted to the
    ''' Integer loop bound.
    ''' </summary>
    Public Function endkapital_einmal_mit(ByVal startkapital As Double, ByVal zins As Double, ByVal monate As Double, ByVal ausgabeaufschl As Double, ByVal management As Double, ByVal zinsart As Integer) As Double
        Dim akt_kap, akt_zins, akt_man As Double
        Dim akt_mon As Integer

        akt_man = 0

        akt_zins = 0

        akt_kap = startkapital - (startkapital / 100 * ausgabeaufschl)

        For akt_mon = 1 To monate

            akt_zins += ((akt_kap / 100) * zins / 12)

            akt_man += ((akt_kap / 100) * management / 12)

            Select Case zinsart

                Case 1 'monatlich
                    akt_kap += akt_zins
                    akt_zins = 0
                    akt_kap -= akt_man
                    akt_man = 0

                Case 2 'vierteljährlich
                    If akt_mon Mod 3 = 0 Then
                        akt_kap += akt_zins
                        akt_zins = 0
                        akt_kap -= akt_man
                        akt_man = 0
                    End If

                Case 3 'halbjährlich
                    If akt_mon Mod 6 = 0 Then
                        akt_kap += akt_zins
                        akt_zins = 0
                        akt_kap -= akt_man
                        akt_man = 0
                    End If

                Case 4 'jährlich
                    If akt_mon Mod 12 = 0 Then
                        akt_kap += akt_zins
                        akt_zins = 0
                        akt_kap -= akt_man
                        akt_man = 0
                    End If

            End Select

        Next akt_mon

        ' Interest and fees still pending from a partial last period are settled here.
        akt_kap += akt_zins 'Rest-kapital aufschlagen
        akt_kap -= akt_man

        Return akt_kap

    End Function

    ''' <summary>
    ''' Savings-plan version of the above: each month's payment is reduced by the front-end charge
    ''' before it is added, and interest and fee accrue on the balance including that payment.
    ''' </summary>
    Public Function endkapital_monatlich_mit(ByVal rate As Double, ByVal zins As Double, ByVal monate As Double, ByVal ausgabeaufschl As Double, ByVal management As Double, ByVal zinsart As Integer) As Double
        Dim akt_kap, akt_zins, akt_man As Double
        Dim akt_mon As Integer

        akt_man = 0

        akt_zins = 0

        akt_kap = 0

        For akt_mon = 1 To monate

            akt_kap += rate - (rate / 100 * ausgabeaufschl)

            akt_zins += ((akt_kap / 100) * zins / 12)

            akt_man += ((akt_kap / 100) * management / 12)

            Select Case zinsart

                Case 1 'monatlich
                    akt_kap += akt_zins
                    akt_zins = 0
                    akt_kap -= akt_man
                    akt_man = 0

                Case 2 'vierteljährlich
                    If akt_mon Mod 3 = 0 Then
                        akt_kap += akt_zins
                        akt_zins = 0
                        akt_kap -= akt_man
                        akt_man = 0
                    End If

                Case 3 'halbjährlich
                    If akt_mon Mod 6 = 0 Then
                        akt_kap += akt_zins
                        akt_zins = 0
                        akt_kap -= akt_man
                        akt_man = 0
                    End If

                Case 4 'jährlich
                    If akt_mon Mod 12 = 0 Then
                        akt_kap += akt_zins
                        akt_zins = 0
                        akt_kap -= akt_man
                        akt_man = 0
                    End If

            End Select

        Next akt_mon

        akt_kap += akt_zins 'Rest-kapital aufschlagen
        akt_kap -= akt_man

        Return akt_kap


    End Function

    ''' <summary>
    ''' Scans rates from 0.001 to 100 percent in 0.001 steps, simulating a start capital plus a
    ''' monthly payment added before each month's interest, and returns the first rate whose end
    ''' value reaches endkapital, or 0. Unlike zinssatz_einmal, neither the rate nor the result is
    ''' rounded here.
    ''' </summary>
    Public Function rendite_einmal_monat(ByVal anfangskapital As Double, ByVal rate As Double, ByVal monate As Integer, ByVal endkapital As Double, ByVal zinsart As Integer) As Double

        Dim akt_kap, akt_zins, akt_rd As Double
        Dim akt_mon As Integer

        akt_rd = 0.001

        Do

            akt_kap = anfangskapital

            For akt_mon = 1 To monate

                akt_kap += rate

                akt_zins += ((akt_kap / 100) * akt_rd / 12)

                Select Case zinsart

                    Case 1

                        akt_kap += akt_zins
                        akt_zins = 0

                    Case 2

                        If akt_mon Mod 3 = 0 Then
                            akt_kap += akt_zins
                            akt_zins = 0
                        End If

                    Case 3

                        If akt_mon Mod 6 = 0 Then
                            akt_kap += akt_zins
                            akt_zins = 0
                        End If

                    Case 4

                        If akt_mon Mod 12 = 0 Then
                            akt_kap += akt_zins
                            akt_zins = 0
                        End If

                End Select

            Next akt_mon

            akt_kap += akt_zins
            ' Clearing the remainder gives the next rate a fresh pending amount.
            akt_zins = 0

            If akt_kap >= endkapital Then
                Return akt_rd
            End If

            akt_rd += 0.001
        Loop Until akt_rd > 100

        Return 0

    End Function
#End Region

#Region "Zinsen eines Kredits mit fester Rate berechnen"
    ''' <summary>
    ''' Sums the interest of a loan with a fixed monthly rate until it is repaid; gebuehren percent
    ''' is added to the principal once at the start. If the balance after a month is not below the
    ''' starting principal, e.g. 10000 at 12 percent with rate 100, a message box is shown and 0
    ''' returned.
    ''' </summary>
    Public Function zinsen_kredit(ByVal kreditsumme As Double, ByVal zins As Double, ByVal rate As Double, ByVal gebuehren As Double) As Double
        Dim akt_kr As Integer
        Dim akt_mon As Integer
        Dim akt_zinsen As Double = 0

        kreditsumme += (kreditsumme / 100 * gebuehren)

        ' CInt rounds the starting principal, and that rounded value is the bound for the check
        ' below.
        akt_kr = CInt(kreditsumme) 'Wert für doof-guard zwischen Float und gell-nie unden in der Berechnung :-)

        akt_mon = 0

        Do While 1 = 1

            akt_zinsen += ((kreditsumme / 100 * zins) / 12)

            kreditsumme += (kreditsumme / 100 * zins / 12)

            kreditsumme -= rate
            akt_mon += 1

            If akt_kr <= kreditsumme Then
                MsgBox("Die Kosten für den Kredit sind zu hoch für die Rate. Bitte erhöhen Sie die monatliche Rate.")
                Return 0
            End If

            If kreditsumme <= 0 Then
                ' On the month the balance drops to zero or below, subtracting the negative
                ' balance adds its amount to the total.
                akt_zinsen -= kreditsumme 'da kleiner 0, wieder aufschlagn
                Return akt_zinsen
            End If
        Loop

        Return 0
    End Function
#End Region

#Region "Zinsen bei Kredit mit fester Monatsrate und Laufzeit"
    ''' <summary>
    ''' Interest total over at most monate months. Each month interest is added, then a fee of
    ''' gebuehren percent per year on the balance including that interest, then the rate is taken
    ''' off. Only the interest is summed, not the fees. The loop ends early once the balance is zero
    ''' or below.
    ''' </summary>
    Public Function zinsen_kredit(ByVal kreditsumme As Double, ByVal zins As Double, ByVal rate As Double, ByVal gebuehren As Double, ByVal monate As Integer) As Double
        Dim akt_mon As Integer
        Dim akt_zinsen As Double = 0

        For akt_mon = 1 To monate

            akt_zinsen += ((kreditsumme / 100 * zins) / 12)

            kreditsumme += (kreditsumme / 100 * zins / 12)
            kreditsumme += (kreditsumme / 100 * gebuehren / 12)
            kreditsumme -= rate

            If kreditsumme <= 0 Then
                akt_zinsen -= kreditsumme 'da kleiner 0, wieder aufschlagn
                Exit For
            End If
        Next akt_mon

        Return akt_zinsen

    End Function
#End Region

End Module
