''' <summary>
''' Jeder Rechner wie vom Hauptmenü geöffnet: Werte eintragen, Berechnen klicken, Ergebnis lesen.
''' </summary>
Public Class RechnerTests
    Implements IDisposable

    ''' <summary>
    ''' Forms opened by the current test; xUnit creates a fresh instance per test and calls Dispose
    ''' after it, so each test's forms get closed.
    ''' </summary>
    Private offen As New List(Of Form)

    ''' <summary>
    ''' Goes through Rechner, which stores fall in parameter before constructing the form, and
    ''' registers the form for Dispose.
    ''' </summary>
    Private Function Oeffnen(Of T As {Form, New})(Optional ByVal fall As Integer = 0) As T
        Dim f = Rechner(Of T)(fall)
        offen.Add(f)
        Return f
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        offen.ForEach(Sub(f) f.Close())
    End Sub

    <Fact>
    Public Sub Einmalanlagen_in_allen_vier_Faellen()
        ' 900 at 7 % over 4 years and 6 months: 900 · (1 + 0,07/12)^54 ≈ 1.232,11.
        Dim f = Oeffnen(Of einmalanlagen_endkapital)(1)
        Assert.Empty(Rechnen(f, "TextBox1", "900", "TextBox2", "7", "TextBox3", "4", "TextBox5", "6"))
        Assert.Equal("1.232,11", f.TextBox4.Text)

        ' Case 2 discounts: 10000 / (1 + 0,06125/12)^60 ≈ 7.367,77.
        f = Oeffnen(Of einmalanlagen_endkapital)(2)
        Assert.Empty(Rechnen(f, "TextBox4", "10000", "TextBox2", "6,125", "TextBox3", "5"))
        Assert.Equal("7.367,77", f.TextBox1.Text)
        ' Reusing the form overwrites the inputs: 1000000 / (1 + 0,05/12)^120 ≈ 607.161,04.
        Assert.Empty(Rechnen(f, "TextBox4", "1000000", "TextBox2", "5", "TextBox3", "10"))
        Assert.Equal("607.161,04", f.TextBox1.Text)

        f = Oeffnen(Of einmalanlagen_endkapital)(3)
        Assert.Empty(Rechnen(f, "TextBox1", "1000", "TextBox4", "2000", "TextBox3", "9", "TextBox5", "3"))
        ' Solving (1 + r/12)^111 = 2 for 9 years 3 months gives r ≈ 7,517 %.
        Assert.Equal("7,517", f.TextBox2.Text)

        f = Oeffnen(Of einmalanlagen_endkapital)(4)
        Assert.Empty(Rechnen(f, "TextBox1", "10000", "TextBox2", "6,5", "TextBox4", "15000"))
        ' ln 1,5 / ln(1 + 0,065/12) ≈ 75,06 months; the expected 6 years 4 months is 76, the next
        ' whole month.
        Assert.Equal({"6", "4"}, {f.TextBox3.Text, f.TextBox5.Text})
    End Sub

    <Fact>
    Public Sub Monatliche_Sparvertraege_in_allen_vier_Faellen()
        Dim f = Oeffnen(Of monatliche_sparvertraege)(1)
        Assert.Empty(Rechnen(f, "TextBox2", "6", "TextBox3", "6", "TextBox4", "43000"))
        ' 43.420,45 / 500 ≈ 86,84 (case 4) is the 6 % six-year factor, and 43000 / 86,84 ≈ 495,16.
        Assert.Equal("495,16", f.TextBox1.Text)

        f = Oeffnen(Of monatliche_sparvertraege)(2)
        Assert.Empty(Rechnen(f, "TextBox1", "200", "TextBox3", "5", "TextBox4", "13600"))
        Assert.Equal("4,839", f.TextBox2.Text)

        f = Oeffnen(Of monatliche_sparvertraege)(3)
        Assert.Empty(Rechnen(f, "TextBox1", "500", "TextBox2", "6", "TextBox4", "25000"))
        ' 44 months reach about 24.662 and 45 about 25.288, so 3 years 9 months is the first month
        ' past 25000.
        Assert.Equal({"3", "9"}, {f.TextBox3.Text, f.TextBox5.Text})

        f = Oeffnen(Of monatliche_sparvertraege)(4)
        Assert.Empty(Rechnen(f, "TextBox1", "500", "TextBox2", "6", "TextBox3", "6"))
        Assert.Equal("43.420,45", f.TextBox4.Text)
    End Sub

    <Fact>
    Public Sub Kredite_in_allen_vier_Faellen()
        Dim f = Oeffnen(Of kredite_darlehen_und_hypotheken)(1)
        Assert.Empty(Rechnen(f, "TextBox1", "600000", "TextBox2", "6,25", "TextBox3", "8", "TextBox5", "0"))
        ' TextBox6 is the annuity rate minus the interest rate: 95.994,55 / 600000 = 15,999 %,
        ' less 6,25 gives 9,749.
        Assert.Equal({"95.994,55", "9,749"}, {f.TextBox7.Text, f.TextBox6.Text})

        f = Oeffnen(Of kredite_darlehen_und_hypotheken)(2)
        Assert.Empty(Rechnen(f, "TextBox1", "250000", "TextBox2", "7,25", "TextBox3", "25", "TextBox5", "0"))
        ' TextBox4 is close to 25 × 21.815,21 = 545.380,25.
        Assert.Equal({"21.815,21", "545.380,35"}, {f.TextBox7.Text, f.TextBox4.Text})

        f = Oeffnen(Of kredite_darlehen_und_hypotheken)(3)
        Assert.Empty(Rechnen(f, "TextBox1", "180000", "TextBox2", "5,75", "TextBox6", "1,75"))
        ' 180000 · (5,75 + 1,75) % = 13.500,00; the term comes out as 25 years 9 months.
        Assert.Equal({"13.500,00", "25", "9"}, {f.TextBox7.Text, f.TextBox3.Text, f.TextBox5.Text})

        f = Oeffnen(Of kredite_darlehen_und_hypotheken)(4)
        Assert.Empty(Rechnen(f, "TextBox1", "180000", "TextBox2", "5,75", "TextBox3", "10", "TextBox5", "0", "TextBox6", "1,75"))
        Assert.Equal({"13.500,00", "137.560,36"}, {f.TextBox7.Text, f.TextBox4.Text})
    End Sub

    <Fact>
    Public Sub Einmalanlage_und_Sparplan()
        Dim f = Oeffnen(Of einmalanlage_und_sparplan)()
        Assert.Empty(Rechnen(f, "TextBox7", "100", "TextBox6", "3", "TextBox3", "10", "TextBox1", "5000", "TextBox2", "4"))
        ' TextBox9 is 5000 · (1 + 0,04/12)^120 ≈ 7.454,16, TextBox8 is the monthly plan, and
        ' TextBox4 is their sum.
        Assert.Equal({"14.009,08", "7.454,16", "21.463,24"}, {f.TextBox8.Text, f.TextBox9.Text, f.TextBox4.Text})
    End Sub

    <Fact>
    Public Sub Bauspardarlehen()
        Dim f = Oeffnen(Of bauspar_darlehen)()
        Assert.Empty(Rechnen(f, "TextBox7", "50000", "TextBox1", "60", "TextBox2", "4,5", "TextBox8", "6"))
        Assert.Equal({"3.150,00", "12", "8", "39.900,00"}, {f.TextBox4.Text, f.TextBox3.Text, f.TextBox5.Text, f.TextBox6.Text})
    End Sub

    <Fact>
    Public Sub Bundesschatzbrief_B_Rendite()
        Dim f = Oeffnen(Of bundesschatzbrief_b_rendite)()
        Assert.Empty(Rechnen(f, "TextBox1", "1000", "Jahr_1_Nominalzins", "1", "Jahr_2_Nominalzins", "2", "Jahr_3_Nominalzins", "3",
                             "Jahr_4_Nominalzins", "4", "Jahr_5_Nominalzins", "5", "Jahr_6_Nominalzins", "6", "Jahr_7_Nominalzins", "7"))
        ' 1000 · 1,01 · 1,02 · … · 1,07 ≈ 1.314,23, and 1,31423^(1/7) − 1 ≈ 3,981 %.
        Assert.Equal({"1.314,23", "3,981"}, {f.TextBox4.Text, f.TextBox10.Text})
    End Sub

    <Fact>
    Public Sub Kaufkraftziel()
        Dim f = Oeffnen(Of kaufkraftziel_ermitteln)()
        Assert.Empty(Rechnen(f, "TextBox1", "1000", "TextBox2", "2", "TextBox3", "2", "TextBox5", "6"))
        ' 1000 · 1,02^2,5 ≈ 1.050,75, which is 2 years and 6 months at 2 %.
        Assert.Equal("1.050,75", f.TextBox4.Text)
    End Sub

    <Fact>
    Public Sub Skonto_als_Jahreszins()
        Dim f = Oeffnen(Of skonto_jahreszins)()
        Assert.Empty(Rechnen(f, "TextBox1", "1000", "TextBox2", "2", "TextBox3", "30", "TextBox5", "10"))
        ' 2 % of 1000 is 20,00, and 2 · 365 / (30 − 10) = 36,5 % a year.
        Assert.Equal({"20,00", "36,500"}, {f.TextBox6.Text, f.TextBox4.Text})
    End Sub

    <Fact>
    Public Sub Wert_des_Geldes_in_x_Jahren()
        Dim f = Oeffnen(Of wert_geld_in_x_jahren)()
        Assert.Empty(Rechnen(f, "TextBox1", "1000", "TextBox2", "2", "TextBox3", "1", "TextBox5", "6"))
        Assert.Equal("970,78", f.TextBox4.Text)
    End Sub

    <Fact>
    Public Sub Wertpapierrendite()
        Dim f = Oeffnen(Of wertpapierrendite_berechnen)()
        Assert.Empty(Rechnen(f, "TextBox1", "95", "TextBox2", "5", "TextBox3", "2", "TextBox5", "6", "TextBox4", "100"))
        ' (5 + (100 − 95) / 2,5) / 95 ≈ 7,368 %: the coupon plus the gain spread over 2 years 6
        ' months.
        Assert.Equal("7,368", f.TextBox6.Text)
    End Sub
End Class
