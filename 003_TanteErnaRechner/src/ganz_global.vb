Imports TanteErnaRechner.funktionen
Imports System.Net
Imports System.IO
Imports System.Security.Cryptography

Module ganz_global

    ''' <summary>
    ''' Compared as exact text with the first cell of the downloaded version file in
    ''' internet_update, so any difference (e.g. "3.4.07" against "3.4.7") counts as a new update,
    ''' even when the server version is older.
    ''' </summary>
    Public Const version As String = "3.4.07"
    Public Const fp_name As String = "fp_aktuell.xls"
    Public Umfeld As was.util.CUmland
    Public Const meldungen_pfad As String = "/download/stafi/meldungen/"
    Public Const stafi_pfad As String = "/download/stafi/stafi/"
    Public Const tanteerna_pfad As String = "/download/stafi/tanteerna/"

    Public Const meldung_url As String = "http://downloads.example/download/stafi/meldungen/"
    Public Const TanteErna_url As String = "http://downloads.example/download/stafi/tanteerna/"
    Public Const StaFi_url As String = "http://downloads.example/download/stafi/stafi/"
    Public Const FinanzPlan_url As String = "http://downloads.example/download/stafi/finanzplan/"

    Public Const me_zusatz As String = ""


    'es müssen beide Programme dieselben Schlüssel nutzen

    Public Const crypt_key As String = "REPLACEWITHBASE64TRIPLEDESKEY000"
    ''' <summary>
    ''' Both key and IV are Base64 text decoded on every call; if the decoded key length is not one
    ''' TripleDES accepts or the IV is not 8 bytes, the property setter throws and the call only
    ''' logs an internal error.
    ''' </summary>
    Public Const crypt_iv As String = "REPLACEIVAA="
    ''' <summary>
    ''' Only datei_entschluesseln checks this flag; datei_verschluesseln always encrypts.
    ''' </summary>
    Public Const verschluesseln As Boolean = True

    ''' <summary>
    ''' Filled by internet_update from the downloaded version file; the server version is read from
    ''' the first cell of the first row of the first table.
    ''' </summary>
    Public ds_version As DataSet

    ''' <summary>
    ''' Restores the plain file from its encrypted twin, e.g. "daten.xml" is rebuilt from
    ''' "daten.xml.wcf". The .wcf file is kept. If it is missing, the method returns without logging
    ''' and leaves any existing plain file untouched.
    ''' </summary>
    Public Sub datei_entschluesseln(ByVal dateiname As String)

        If verschluesseln Then
            Dim dateiname_crypt As String = dateiname + ".wcf"
            If System.IO.File.Exists(dateiname_crypt) = False Then Exit Sub
            Dim daten() As Byte
            Try
                daten = System.IO.File.ReadAllBytes(dateiname_crypt)
            Catch ex As Exception
                historie("Fehler beim Einlesen der verschlüsselten Datei : " + dateiname_crypt)
                historie("Beschreibung : " + ex.Message)
                Exit Sub
            End Try

            Dim cryptoTransform As System.Security.Cryptography.ICryptoTransform
            Dim ms As System.IO.MemoryStream
            Dim cs As System.Security.Cryptography.CryptoStream
            Dim tripleDes As System.Security.Cryptography.SymmetricAlgorithm

            Try
                tripleDes = New System.Security.Cryptography.TripleDESCryptoServiceProvider
                tripleDes.Key = System.Convert.FromBase64String(crypt_key)
                '64 bit initialisations key
                tripleDes.IV = System.Convert.FromBase64String(crypt_iv)

                ' The CryptoStream writes into the MemoryStream, so ciphertext pushed into cs
                ' arrives in ms as plaintext.
                cryptoTransform = tripleDes.CreateDecryptor(tripleDes.Key, tripleDes.IV)

                ms = New System.IO.MemoryStream
                'Code Startet
                cs = New System.Security.Cryptography.CryptoStream(ms, cryptoTransform, System.Security.Cryptography.CryptoStreamMode.Write)
                cs.Write(daten, 0, daten.Length)

                ' Schluß
                cs.FlushFinalBlock()

                cs.Close()

            Catch ex As Exception
                historie("Interner Fehler beim Entschlüsseln : " + ex.Message)
                Exit Sub
            End Try

            ' The old plain file is removed only after decryption succeeded; a failed Kill is
            ' ignored because WriteAllBytes overwrites the file anyway.
            If System.IO.File.Exists(dateiname) = True Then
                Try
                    Kill(dateiname)
                Catch ex As Exception

                End Try
            End If

            ' ToArray still returns the buffered bytes after the CryptoStream has closed the
            ' MemoryStream.
            System.IO.File.WriteAllBytes(dateiname, ms.ToArray)


        End If
    End Sub


    ''' <summary>
    ''' Inverse of datei_entschluesseln: reads "x" and writes "x.wcf" with the same key and IV, then
    ''' deletes "x". If the plain file cannot be read, nothing changes.
    ''' </summary>
    Public Sub datei_verschluesseln(ByVal dateiname As String)
        Dim dateiname_crypt As String = dateiname + ".wcf"

        Dim daten() As Byte
        Try

            daten = System.IO.File.ReadAllBytes(dateiname)

        Catch ex As Exception
            historie("Fehler beim Verschlüsseln der Datei : " + dateiname)
            historie("Fehlermeldung : " + ex.Message)
            Exit Sub
        End Try

        Try
            ' Kill throws when no old .wcf exists, which the empty catch absorbs; note the old
            ' encrypted copy is already gone if encryption below then fails.
            Kill(dateiname_crypt)
        Catch ex As Exception

        End Try


        Dim cryptoTransform As System.Security.Cryptography.ICryptoTransform
        Dim ms As System.IO.MemoryStream
        Dim cs As System.Security.Cryptography.CryptoStream
        Dim tripleDes As System.Security.Cryptography.SymmetricAlgorithm

        Try
            tripleDes = New System.Security.Cryptography.TripleDESCryptoServiceProvider
            tripleDes.Key = System.Convert.FromBase64String(crypt_key)
            '64 bit initialisations key
            tripleDes.IV = System.Convert.FromBase64String(crypt_iv)

            cryptoTransform = tripleDes.CreateEncryptor(tripleDes.Key, tripleDes.IV)

            ms = New System.IO.MemoryStream
            'Code Startet
            cs = New System.Security.Cryptography.CryptoStream(ms, cryptoTransform, System.Security.Cryptography.CryptoStreamMode.Write)
            cs.Write(daten, 0, daten.Length)

            ' Schluß
            cs.FlushFinalBlock()

            ' FlushFinalBlock added the default PKCS7 padding, so the output is the next multiple
            ' of 8 bytes: 20 plain bytes give 24, and 16 also give 24 because a full pad block is
            ' appended.
            cs.Close()

        Catch ex As Exception
            historie("Interner Fehler beim Verschlüsseln : " + ex.Message)
            Exit Sub
        End Try

        ' The encrypted file is written before the plain one is deleted, so an interruption
        ' between the two leaves both copies rather than neither.
        System.IO.File.WriteAllBytes(dateiname_crypt, ms.ToArray)

        Try
            Kill(dateiname)
        Catch ex As Exception
            historie("Unverschlüsselte Datei " + dateiname + " kann nicht gelöscht werden: " + ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' With was = 2 the version check and the question to the user are skipped and the StaFi
    ''' installer is fetched at once; 0 and other values first download the version file and only
    ''' continue if it differs and the user agrees.
    ''' </summary>
    Public Sub internet_update(ByVal was As Integer)
        '0, 2 = StaFi
        'sonst = Tante Erna

        Dim ok As Boolean
        Dim fehlermeldung As String = ""
        Dim msi_name As String
        Dim quelle As String

        If was <> 2 Then
            If was <> 0 Then
                quelle = TanteErna_url
                msi_name = "TanteErnaRechnerInstall.msi"
            Else
                quelle = StaFi_url
                msi_name = "Install_StaFi.msi"

            End If
            Try
                Dim wcl_version As New WebClient
                ' The relative target path puts the version file in the current working directory,
                ' which is also where ReadXml looks for it.
                wcl_version.DownloadFile(quelle + "version.zenbenor", "version.zenbenor")
                ok = True
            Catch ex As Exception
                ok = False
            End Try

            If ok = True Then
                ds_version = New DataSet
                Try
                    ds_version.ReadXml("version.zenbenor")

                    ' Any read error, a missing table or an empty row lands in the catch and ends
                    ' the update silently.
                    If ds_version.Tables(0).Rows(0).Item(0) = version Then
                        Exit Sub
                    Else
                        historie("neues Update gefunden : " + ds_version.Tables(0).Rows(0).Item(0))
                        If MsgBox("Es steht ein neues Update zur Verfügung !" + vbCr + vbCr + "Wollen Sie dieses laden und installieren ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                Catch ex As Exception
                    Exit Sub
                End Try
            Else
                Exit Sub
            End If
        Else
            quelle = StaFi_url
            msi_name = "Install_StaFi.msi"
        End If





        Try
            ' File.Move throws when its destination exists, so a leftover installer from an
            ' earlier run must be removed first.
            Kill(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\install.msi")
        Catch ex As Exception

        End Try


        Try
            Dim wcl As New WebClient
            ' The download goes to a temporary name in the working directory and is then moved
            ' into the Personal folder.
            wcl.DownloadFile(quelle + msi_name, "neu.zenbenor")
            ok = True
        Catch ex As Exception
            ok = False
            historie("Download - Fehler : " + ex.Message)
            fehlermeldung = ex.Message
        End Try
        Try
            ' Runs even after a failed download; then the source is missing, Move throws and a
            ' second message is shown besides the download error.
            System.IO.File.Move("neu.zenbenor", Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\install.msi")
        Catch ex As Exception
            ok = False
            MsgBox("das hat jetzt mal nicht geklappt" + vbCr + ex.Message)
        End Try


        historie("Internet Update durchführen")

        'neue Videos löschen
        Try
            ' Kill throws on a missing file, so the first absent video ends this block and the
            ' deletes after it are skipped.
            Kill(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\zenbenor_videos\te-bausparen.exe")
            Kill(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\zenbenor_videos\te-bestand-klv.exe")
            Kill(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\zenbenor_videos\te-darlehen.exe")
            Kill(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\zenbenor_videos\te-einmalanlagen.exe")
            Kill(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\zenbenor_videos\te-fonds-etfs.exe")
            Kill(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\zenbenor_videos\te-inflation.exe")
            Kill(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\zenbenor_videos\te-kleinkredite.exe")
            Kill(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\zenbenor_videos\te-klv-rv-vs-rlv-etf.exe")
            Kill(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\zenbenor_videos\te-kredite-darlehen-hypotheken.exe")
            Kill(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\zenbenor_videos\te-lebensversicherung.exe")
            Kill(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\zenbenor_videos\te-monatlich-sparen.exe")
            Kill(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\zenbenor_videos\te-rentensparen.exe")
            Kill(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\zenbenor_videos\te-skonto.exe")
            Kill(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\zenbenor_videos\te-wertpapiere.exe")
        Catch ex As Exception

        End Try


        ' ok is True only when both the download and the move succeeded. The .msi is started
        ' through its shell file association.
        If ok = True Then
            Dim info As New ProcessStartInfo(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\install.msi")

            Try
                Process.Start(info)
            Catch ex As Exception
                fehlermeldung += " " + ex.Message
            End Try
        Else
            MsgBox("Es ist ein Fehler beim Update aufgetreten !" + vbCr + fehlermeldung, MsgBoxStyle.Critical)
        End If

        ' Reached after every attempted download, whether it succeeded or failed, so the
        ' application always closes at this point.
        Application.Exit()

    End Sub

    ''' <summary>
    ''' Removes the ".zenbenor" entries under the user's Explorer FileExts and RecentDocs keys and
    ''' the class key under ClassesRoot. If any key on the path is missing, OpenSubKey returns
    ''' Nothing or DeleteSubKey throws; the single catch then skips all remaining steps.
    ''' </summary>
    Public Sub entferne_zenbenor_verknuepfung()
        Try
            Dim key As Microsoft.Win32.RegistryKey


            key = Microsoft.Win32.Registry.CurrentUser
            key = key.OpenSubKey("Software")
            key = key.OpenSubKey("Microsoft")
            key = key.OpenSubKey("Windows")
            key = key.OpenSubKey("CurrentVersion")
            key = key.OpenSubKey("Explorer")
            key = key.OpenSubKey("FileExts")
            ' Opened for writing because deleting child keys needs write access to the parent.
            key = key.OpenSubKey(".zenbenor", True)
            ' DeleteSubKey refuses a key that still has subkeys, so these two children must be
            ' removed before ".zenbenor" itself is deleted below.
            key.DeleteSubKey("OpenWithList")
            key.DeleteSubKey("OpenWithProgids")

            'Klasse entfernen
            key = Microsoft.Win32.Registry.CurrentUser
            key = key.OpenSubKey("Software")
            key = key.OpenSubKey("Microsoft")
            key = key.OpenSubKey("Windows")
            key = key.OpenSubKey("CurrentVersion")
            key = key.OpenSubKey("Explorer")
            key = key.OpenSubKey("FileExts", True)
            key.DeleteSubKey(".zenbenor")

            key = Microsoft.Win32.Registry.CurrentUser
            key = key.OpenSubKey("Software")
            key = key.OpenSubKey("Microsoft")
            key = key.OpenSubKey("Windows")
            key = key.OpenSubKey("CurrentVersion")
            key = key.OpenSubKey("Explorer")
            key = key.OpenSubKey("RecentDocs", True)
            key.DeleteSubKey(".zenbenor")


            ' ClassesRoot merges per-user and machine entries; a delete without the needed rights
            ' throws and is absorbed by the catch.
            Microsoft.Win32.Registry.ClassesRoot.DeleteSubKey(".zenbenor")
        Catch ex As Exception

        End Try
    End Sub

End Module
