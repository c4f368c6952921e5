''' <summary>
''' Checks the calculation rules directly and through the forms: endkapital_einmal for each
''' crediting interval, that the search in kapital_rente finishes with a capital that matches, and
''' that bad input returns one message, leaves the result empty and turns the offending field
''' Silver. The forms here are opened with Rechner and closed by each test itself.
''' </summary>
Public Class RegelnTests

    <Fact>
    Public Sub Endkapital_einmal_schreibt_die_Zinsen_im_gewaehlten_Intervall_gut()
        ' monatlich, vierteljährlich, halbjährlich, jährlich
        Assert.Equal({"1126,83", "1125,51", "1123,60", "1120,00"},
                     {1, 2, 3, 4}.Select(Function(intervall) Format(endkapital_einmal(1000, 12, 12, intervall), "0.00")))
    End Sub

    <Fact>
    Public Sub Kapital_fuer_eine_Rente_wird_gefunden()
        Dim suche = Task.Run(Function() kapital_rente(500, 5, 1))
        ' The timeout turns a search that never ends into a failure instead of a hung run.
        Assert.True(suche.Wait(TimeSpan.FromSeconds(20)))
        ' Das Kapital wirft im Jahr die Rente von 12 * 500 ab.
        Assert.Equal(6000, endkapital_einmal(suche.Result, 12, 5, 1) - suche.Result, 2)
    End Sub

    <Fact>
    Public Sub Falsche_Eingaben_zeigen_ihre_Meldung_und_berechnen_nichts()
        Dim f = Rechner(Of einmalanlagen_endkapital)(1)
        Assert.Equal({"Sinnige Monate eingeben !"}, Rechnen(f, "TextBox1", "900", "TextBox2", "7", "TextBox3", "4", "TextBox5", "12"))
        Assert.Equal("", f.TextBox4.Text)
        Assert.Equal(Color.Silver, f.TextBox5.BackColor)
        f.Close()

        ' Anfangskapital (Fall 2) und Zinssatz (Fall 3) prüfen die Jahre wie das Endkapital.
        For Each fall In {2, 3}
            f = Rechner(Of einmalanlagen_endkapital)(fall)
            Assert.Equal({"Bitte nur numerische und ganzzahlige Werte eingeben !"},
                         Rechnen(f, "TextBox1", "1000", "TextBox2", "5", "TextBox4", "2000", "TextBox3", "vier", "TextBox5", "0"))
            Assert.Equal(Color.Silver, f.TextBox3.BackColor)
            f.Close()
        Next
    End Sub

    <Fact>
    Public Sub Negative_Jahre_markieren_das_Jahresfeld()
        Dim f = Rechner(Of wert_geld_in_x_jahren)()
        f.TextBox1.Text = "1000"
        f.TextBox2.Text = "2"
        f.TextBox3.Text = "-1"
        f.TextBox5.Text = "0"
        ' Fires the year field's Leave handler instead of clicking Button1; the month field keeps
        ' AliceBlue.
        Assert.Equal({"Bitte geben Sie sinnvolle Werte ein !"}, Bedienen(Sub() Ausloesen(f.TextBox3, "Leave")))
        Assert.Equal(Color.Silver, f.TextBox3.BackColor)
        Assert.Equal(Color.AliceBlue, f.TextBox5.BackColor)
        f.Close()
    End Sub
End Class
