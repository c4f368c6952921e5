' Helper routines shared by the forms. They turn strings into hex text and back, and they load and
' save the settings DataSet as XML. They also build empty DataSets for settings and messages,
' append lines to a monthly history file, download a web page as text and compute an MD5 hex
' digest. The builder routines share the global dt_table and ds_spalte with one another, so after
' any builder runs, those globals point at the table and last column it created. daten_lesen falls
' back to ds_erstell_einstellungen when no file is found, so a caller always receives a DataSet
' with a "Daten" table.
Imports System.Security.Cryptography
Imports System.Text

Module funktionen

    ''' <summary>
    ''' Each character becomes its Asc code written as two or more uppercase hex digits, with no
    ''' separator. For example, "A" gives 65, which is "41", and a tab gives 9, which is padded to
    ''' "09". Codes of 16 and above are not padded, so the output can only be split back two digits
    ''' at a time while every code stays below 256. The counters are Short, so input longer than
    ''' 32767 characters overflows when its length is assigned.
    ''' </summary>
    Public Function crypt(ByVal eingabe As String) As String
        ' ************************************************************************************
        ' wandelt den mitgegebenen String in hexadezimale Zahlen um
        ' und speichert diese dann aneinandergereiht in
        ' einem neuen String-Objekt.
        ' Parameter: Klartext
        ' Result:    verschlüsselter Inhalt

        Dim Zeichen As Short
        Dim Zaehler As Short
        Dim Ausgabe As String
        Dim Laenge As Short

        Ausgabe = ""
        Laenge = Len(eingabe)

        For Zaehler = 1 To Laenge
            Zeichen = Asc(Mid(eingabe, Zaehler, 1))
            ' Hex(9) returns "9", and the leading zero keeps every such character two digits wide
            ' for decrypt.
            If Zeichen < 16 Then
                Ausgabe = Ausgabe + "0" + Hex(Zeichen)
            Else
                Ausgabe = Ausgabe + Hex(Zeichen)
            End If
        Next

        crypt = Ausgabe
    End Function

    ''' <summary>
    ''' Reverses crypt by reading the input in fixed pairs of hex digits and turning each pair into
    ''' a character with Chr. For example, "4142" gives 65 and 66, which is "AB". If the length is
    ''' odd, the final single digit is read as a high digit only, so "4" becomes 64.
    ''' </summary>
    Public Function decrypt(ByVal eingabe As String) As String
        ' ************************************************************************************
        ' wandelt den mitgegebenen verschlüsselten Inhalt in Klartext um.
        ' Parameter: verschlüsselter Inhalt
        ' Result:    String in Klartext

        Dim Zeichen As Short
        Dim Zaehler As Short
        Dim Ausgabe As String
        Dim Laenge As Short

        Ausgabe = ""
        Laenge = Len(eingabe)

        ' Step 2 assumes the two-digit layout that crypt produces.
        For Zaehler = 1 To Laenge Step 2
            Zeichen = aus_hex(Mid(eingabe, Zaehler, 2))
            Ausgabe = Ausgabe + Chr(Zeichen)
        Next

        decrypt = Ausgabe
    End Function

    ''' <summary>
    ''' Converts a two-character hex string to a number from 0 to 255: the first character's value
    ''' times 16, plus the second character's value. For example, "7F" gives 7 * 16 + 15 = 127. Only
    ''' the digits 0 to 9 and the uppercase letters A to F are matched, which are the characters Hex
    ''' emits in crypt. Any other character, or a missing one, adds nothing.
    ''' </summary>
    Public Function aus_hex(ByVal eingabe As String) As Short
        ' ************************************************************************************
        ' wandelt eine Hexadezimale Zahl in eine Dezimale um
        ' Parameter: Hexadezimale Zahl
        ' Result:    Dezimale Zahl

        Dim Ausgabe As Short
        Dim Zahl As String

        Ausgabe = 0
        ' The first character is the high digit, so each letter branch adds its value already
        ' multiplied by 16, as in B = 11 * 16 = 176.
        Zahl = Mid(eingabe, 1, 1)
        If Zahl >= "0" And Zahl <= "9" Then
            Ausgabe = Ausgabe + CInt(Mid(eingabe, 1, 1)) * 16
        ElseIf Zahl = "A" Then
            Ausgabe = Ausgabe + 160
        ElseIf Zahl = "B" Then
            Ausgabe = Ausgabe + 176
        ElseIf Zahl = "C" Then
            Ausgabe = Ausgabe + 192
        ElseIf Zahl = "D" Then
            Ausgabe = Ausgabe + 208
        ElseIf Zahl = "E" Then
            Ausgabe = Ausgabe + 224
        ElseIf Zahl = "F" Then
            Ausgabe = Ausgabe + 240
        End If

        ' The second character is the low digit and adds its plain value. If the input has only
        ' one character, Mid returns an empty string and no branch matches.
        Zahl = Mid(eingabe, 2, 1)
        If Zahl >= "0" And Zahl <= "9" Then
            Ausgabe = Ausgabe + CInt(Mid(eingabe, 2, 1))
        ElseIf Zahl = "A" Then
            Ausgabe = Ausgabe + 10
        ElseIf Zahl = "B" Then
            Ausgabe = Ausgabe + 11
        ElseIf Zahl = "C" Then
            Ausgabe = Ausgabe + 12
        ElseIf Zahl = "D" Then
            Ausgabe = Ausgabe + 13
        ElseIf Zahl = "E" Then
            Ausgabe = Ausgabe + 14
        ElseIf Zahl = "F" Then
            Ausgabe = Ausgabe + 15
        End If

        aus_hex = Ausgabe
    End Function

    ''' <summary>
    ''' Because ds_daten is ByRef, the caller's variable is replaced by a new DataSet. The caller
    ''' never gets its old instance back, even if reading fails.
    ''' </summary>
    Public Sub daten_lesen(ByRef ds_daten As DataSet, ByVal dateiname As String, ByVal art As Integer)
        ' ************************************************************************************
        ' liest die Daten aus der xml - Datei dateiname
        ' Parameter: 1 ds_data , 2 dateiname, 3 art
        ' Result:    nichts


        ds_daten = New DataSet

        ' ReadXml only sees the file after datei_entschluesseln. datei_verschluesseln runs after
        ' the Try, so it is called when reading succeeded or the file is missing.
        datei_entschluesseln(dateiname)

        ' Only a missing file replaces ds_daten with the empty settings layout, which also
        ' overwrites the global dt_table and ds_spalte. A file that is there but cannot be read
        ' raises its error, so that no later save overwrites it.
        Try
            ' datei einlesen
            ds_daten.ReadXml(dateiname)

        Catch ex As Exception When Not IO.File.Exists(dateiname) And Not IO.File.Exists(dateiname + ".wcf")
            ' Datei ist nicht vorhanden - Dataset kreieren
            ds_erstell_einstellungen(ds_daten)
        End Try

        datei_verschluesseln(dateiname)
    End Sub

    ''' <summary>
    ''' When the first table has no rows, the file is deleted instead of written. ds_daten must
    ''' therefore contain at least one table, because Tables(0) is read before anything else.
    ''' </summary>
    Public Sub daten_schreiben(ByRef ds_daten As DataSet, ByVal dateiname As String, ByVal art As Integer)
        ' ************************************************************************************
        ' beschreibt die Datei dateiname mit Daten
        ' Parameter: 1 ds_daten 2 dateiname  3 art
        ' Result:    nichts

        If ds_daten.Tables(0).Rows.Count < 1 Then
            ' Datensätze in der Schreibdatei unzureichend --> Datei löschen

            Try
                ' If Kill fails, for example because the file does not exist, the Catch swallows
                ' the error and Exit Sub is skipped. Execution then falls through and writes the
                ' empty table to the file.
                Kill(dateiname)
                Exit Sub
            Catch ex As Exception

            End Try
        End If

        ' The XML is written in plain form first, and datei_verschluesseln is then run on that
        ' same path.
        ds_daten.WriteXml(dateiname)
        datei_verschluesseln(dateiname)
    End Sub

    ''' <summary>
    ''' Builds a new DataSet with one table named "Daten" and eleven string columns, none of them
    ''' unique or read-only. The column names are the XML element names that ReadXml and WriteXml
    ''' use for the settings. Afterwards, the global dt_table is this table and ds_spalte is its
    ''' last column.
    ''' </summary>
    Public Sub ds_erstell_einstellungen(ByRef ds_daten As DataSet)
        ' ************************************************************************************
        ' kreiert das Dataset für die Einstellungs- und Abonnementdaten
        ' Parameter: ds_daten
        ' Result: das Dataset sowie die globalen Datatable und Datacolumn

        If Not ds_daten Is Nothing Then
            ' Inhalt löschen
            ds_daten = Nothing
        End If

        ' The caller receives a new instance through ByRef, so other references to the previous
        ' DataSet keep their old contents.
        ds_daten = New DataSet
        dt_table = New DataTable("Daten")

        ' ds_spalte is reused for every column; each New replaces the global reference before the
        ' column is set up and added.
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

        ' The table is added to the DataSet only after all of its columns exist.
        ds_daten.Tables.Add(dt_table)
    End Sub

    ''' <summary>
    ''' Appends one timestamped line to a history file for the current month. The file name is
    ''' daten_pfad followed by "hist", a four-digit year, a two-digit month and ".txt". daten_pfad
    ''' must end with a path separator, because the parts are joined without one.
    ''' </summary>
    Public Sub historie(ByVal meldung As String)
        ' ************************************************************************************
        ' schreibt eine Historiendatei
        ' Parameter 1) Text
        ' Result: keine
        Dim historie_pfad As String
        Dim fehlerbehandlung As Exception

        historie_pfad = daten_pfad + "hist" + _
            Format(Now.Year, "0000") + Format(Now.Month, "00") + ".txt"

        ' Append mode creates the file when it is missing, so both branches open it the same way.
        ' The routine always uses file number 1, so if that number is already open elsewhere,
        ' FileOpen throws and the Catch drops the message without writing it.
        Try
            If IO.File.Exists(historie_pfad) Then
                ' öffne die Datei um sie zu ergänzen
                FileOpen(1, historie_pfad, OpenMode.Append, OpenAccess.Write, OpenShare.LockWrite)
            Else
                FileOpen(1, historie_pfad, OpenMode.Append, OpenAccess.Write, OpenShare.LockWrite)
            End If
        Catch fehlerbehandlung
            Exit Sub
        End Try

        ' Inhalte schreiben
        PrintLine(1, Format(Now, "dd.MMM.yyyy HH:mm") + "(StaFi3.4.07): " + meldung)

        ' Datei schreiben
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Downloads the page at the given address with a GET request and returns the whole response
    ''' body. The body is decoded as UTF-7 whatever the server declares. Any failure, such as a bad
    ''' address, the 120000-millisecond timeout expiring or an HTTP error, makes the function return
    ''' an empty string.
    ''' </summary>
    Public Function seite_einlesen(ByVal seite As String) As String
        ' ************************************************************************************
        ' liest von seite die Daten
        ' Parameter seite
        ' Result Inhalt als String
        Dim anforderung As Net.WebRequest
        Dim antwort As Net.WebResponse = Nothing
        Dim inhalt As String

        Try
            anforderung = Net.WebRequest.Create(seite)
            'Abrufmethode "GET" festlegen
            anforderung.Method = "GET"
            'Abrufen wird nach 2 Minuten abgebrochen
            anforderung.Timeout = 120000
            'Request abschicken und Response besorgen
            antwort = anforderung.GetResponse()
            Dim reader As New IO.StreamReader(antwort.GetResponseStream(), System.Text.Encoding.UTF7)

            'Ergebnis einlesen
            inhalt = reader.ReadToEnd()
            'Aufräumen
            reader.Close()
            antwort.Close()
            seite_einlesen = inhalt
        Catch ex As Exception
            antwort = Nothing
            anforderung = Nothing
            GoTo fehler
        End Try
        ' Leaves the function on success so that execution does not run into the fehler label and
        ' replace the result with an empty string.
        Exit Function
fehler:
        seite_einlesen = ""
    End Function

    ''' <summary>
    ''' Returns the MD5 digest of the input as 32 uppercase hex characters, two per byte of the
    ''' 16-byte hash. For example, a byte of 10 is appended as "0A". The input is encoded as ASCII
    ''' first, so any character outside ASCII is replaced by "?" before hashing, and different
    ''' non-ASCII inputs of the same length can hash alike.
    ''' </summary>
    Public Function hash_errechnen(ByVal eingabe As String) As String
        ' ************************************************************************************
        'errechnet Hashwert zu eingabe
        'Parameter: Eingabe
        'result:    Hashwert

        Dim ByteSrc() As Byte = Encoding.ASCII.GetBytes(eingabe)
        Dim ByteHash() As Byte = New MD5CryptoServiceProvider() _
            .ComputeHash(ByteSrc)
        ' The starting capacity of 16 is only a hint; the StringBuilder grows to hold the 32
        ' characters.
        Dim sb As New StringBuilder(ByteHash.Length)
        Dim i As Integer
        For i = 0 To ByteHash.Length - 1
            sb.Append(ByteHash(i).ToString("X2"))
        Next
        hash_errechnen = sb.ToString
    End Function

    ''' <summary>
    ''' Replaces the global ds_mitteilungen with an empty DataSet whose "Daten" table has four
    ''' string columns, including a GUID column. It also leaves the global dt_table and ds_spalte
    ''' pointing at this table and its last column, "gelesen".
    ''' </summary>
    Public Sub ds_erstell_mitteilungen()
        ' erzeugt das Messagedataset ohne Inhalt

        ds_mitteilungen = New DataSet
        dt_table = New DataTable("Daten")

        ds_spalte = New DataColumn
        With ds_spalte
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "Datum"
            .ReadOnly = False
            .Unique = False
        End With
        dt_table.Columns.Add(ds_spalte)

        ds_spalte = New DataColumn
        With ds_spalte
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "Überschrift"
            .ReadOnly = False
            .Unique = False
        End With
        dt_table.Columns.Add(ds_spalte)

        ds_spalte = New DataColumn
        With ds_spalte
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "GUID"
            .ReadOnly = False
            .Unique = False
        End With
        dt_table.Columns.Add(ds_spalte)

        ds_spalte = New DataColumn
        With ds_spalte
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "gelesen"
            .ReadOnly = False
            .Unique = False
        End With
        dt_table.Columns.Add(ds_spalte)

        ' einfügen des Tableninhaltes
        ds_mitteilungen.Tables.Add(dt_table)

    End Sub

    ''' <summary>
    ''' Builds the same layout as ds_erstell_mitteilungen but without the GUID column, and stores it
    ''' in the global ds_Lmitteilungen. The global dt_table and ds_spalte are overwritten in the
    ''' same way.
    ''' </summary>
    Public Sub ds_erstell_Lmitteilungen()
        ' erzeugt das lokale Messagedataset ohne Inhalt

        ds_Lmitteilungen = New DataSet
        dt_table = New DataTable("Daten")

        ds_spalte = New DataColumn
        With ds_spalte
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "Datum"
            .ReadOnly = False
            .Unique = False
        End With
        dt_table.Columns.Add(ds_spalte)

        ds_spalte = New DataColumn
        With ds_spalte
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "Überschrift"
            .ReadOnly = False
            .Unique = False
        End With
        dt_table.Columns.Add(ds_spalte)

        ds_spalte = New DataColumn
        With ds_spalte
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "gelesen"
            .ReadOnly = False
            .Unique = False
        End With
        dt_table.Columns.Add(ds_spalte)

        ' einfügen des Tableninhaltes
        ds_Lmitteilungen.Tables.Add(dt_table)

    End Sub

End Module
