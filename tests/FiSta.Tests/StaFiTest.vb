''' <summary>
''' Jeder Test beginnt wie eine neue Installation: StaFis Ordner unter CommonApplicationData ist
''' geleert, und ein frischer Arbeitsordner ist das aktuelle Verzeichnis.
''' </summary>
Public MustInherit Class StaFiTest
    Implements IDisposable

    Protected ReadOnly ordner As String
    Private ReadOnly offen As New List(Of Form)

    Protected Sub New()
        Dim umland As New was.util.CUmland("StaFi")
        If IO.Directory.Exists(umland.Pfad & "StaFi") Then IO.Directory.Delete(umland.Pfad & "StaFi", True)
        ordner = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(ordner)
        ChDir(ordner)
        Microsoft.Office.Interop.Excel.Application.Protokoll.Clear()
    End Sub

    ''' <summary>Startet StaFi mit Form1 und wartet, bis Timer2 Sicherung und Mitteilungen erledigt hat.</summary>
    Protected Function Starten() As Form1
        Dim f As New Form1
        offen.Add(f)
        f.Show()
        Warten(Function() Not f.Timer2.Enabled)
        Return f
    End Function

    ''' <summary>Schreibt im Arbeitsordner die erste Zeile der Einstellungen, wie StaFi sie speichert.</summary>
    Protected Sub Einstellungen(ByVal ParamArray werte() As Object)
        Dim ds As DataSet = Nothing
        ds_erstell_einstellungen(ds)
        ds.Tables(0).Rows.Add(werte)
        daten_schreiben(ds, "einstellungen.zenbenor", 1)
    End Sub

    ''' <summary>Liest die erste Zeile der Einstellungen, wie StaFi beim Start.</summary>
    Protected Function Gespeichert() As DataRow
        Dim ds As DataSet = Nothing
        daten_lesen(ds, "einstellungen.zenbenor", 1)
        Return ds.Tables(0).Rows(0)
    End Function

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        offen.ForEach(Sub(f) f.Dispose())
    End Sub
End Class
