''' <summary>
''' Tests of the start window. Each test empties StaFi's Umland folder and points DatenPfad at a
''' fresh folder, so hauptmenue_Load reads its settings from there. Bedienen catches every window
''' that opens during the start, and Dispose empties the folder again.
''' </summary>
Public Class HauptmenueTests
    Implements IDisposable

    Private ReadOnly daten As String
    Private ReadOnly umland As New was.util.CUmland("StaFi")

    ''' <summary>Leert StaFis Umland und lässt es auf einen frischen Datenordner zeigen.</summary>
    Public Sub New()
        If IO.Directory.Exists(umland.Pfad & "StaFi") Then IO.Directory.Delete(umland.Pfad & "StaFi", True)
        ' Ends with a backslash because the loader appends the file name directly to DatenPfad.
        daten = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName()) & "\"
        IO.Directory.CreateDirectory(daten)
        umland.schreib_wert("DatenPfad", daten)
    End Sub

    ''' <summary>Leert StaFis Umland wieder, damit kein Start nach den Tests den Datenordner des Tests nimmt.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(umland.Pfad & "StaFi", True)
    End Sub

    <Fact>
    Public Sub Start_liest_StaFis_Einstellungen_und_oeffnet_den_gewaehlten_Rechner()
        Dim ds As DataSet = Nothing
        ds_erstell_einstellungen(ds)
        ' The settings are written and encrypted the way StaFi stores them. Column 10 is "Ja", so
        ' no nachladen dialog opens and geoeffnet stays Nothing.
        ds.Tables(0).Rows.Add(" ", " ", " ", " ", " ", " ", "3.4.07", " ", " ", " ", "Ja")
        ds.WriteXml(daten & "einstellungen.zenbenor")
        datei_verschluesseln(daten & "einstellungen.zenbenor")

        Dim geoeffnet As Form = Nothing
        Dim merken As Action(Of Form) = Sub(f)
                                            geoeffnet = f
                                            f.Close()
                                        End Sub
        Dim menue As New hauptmenue
        Bedienen(Sub() menue.Show(), merken)
        Assert.Null(geoeffnet)
        ' pfad is the assembly's folder with a trailing separator, and the start has created
        ' "data" inside it.
        Assert.Equal(IO.Path.GetDirectoryName(GetType(hauptmenue).Assembly.Location) & "\", pfad)
        Assert.True(IO.Directory.Exists(pfad & "data"))
        Assert.Equal("StaFi", Umfeld.Anwendung)
        Assert.Equal("Ja", ds_einstellungen.Tables(0).Rows(0).Item(10))

        ' Index 10 maps to 10 - 7 = 3 in the loan calculator's range.
        menue.ListBox1.SelectedIndex = 10
        Bedienen(Sub() menue.Button1.PerformClick(), merken)
        Assert.IsType(Of kredite_darlehen_und_hypotheken)(geoeffnet)
        Assert.Equal(3, parameter)
        menue.Close()
    End Sub

    <Fact>
    Public Sub Ohne_StaFi_bietet_der_Start_das_Nachladen_an()
        Dim geoeffnet As Form = Nothing
        Dim menue As New hauptmenue
        ' Without a settings file, ReadXml fails and the freshly built table has no rows, so
        ' Rows.Count < 1 opens nachladen.
        Bedienen(Sub() menue.Show(), Sub(f)
                                         geoeffnet = f
                                         f.Close()
                                     End Sub)
        Assert.IsType(Of nachladen)(geoeffnet)
        menue.Close()
    End Sub

    <Fact>
    Public Sub Unlesbare_Einstellungen_bleiben_beim_Start_erhalten()
        ' Even when the settings cannot be read, the start must leave the file unchanged.
        IO.File.WriteAllText(daten & "einstellungen.zenbenor.wcf", "kaputt")
        Dim menue As New hauptmenue
        Bedienen(Sub() menue.Show(), Sub(f) f.Close())
        Assert.Equal("kaputt", IO.File.ReadAllText(daten & "einstellungen.zenbenor.wcf"))
        menue.Close()
    End Sub
End Class
