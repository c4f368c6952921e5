''' <summary>
''' Computes a simple annual yield in percent for a security from its purchase price, nominal
''' interest, term in years and months, and redemption price, and writes it to TextBox6. Each input
''' box is checked when the user leaves it: an empty, non-numeric or out-of-range entry shows a
''' message, turns the box silver and sends focus back, while a valid entry is reformatted and
''' turned AliceBlue. Button1 repeats only the empty check before converting and computing, so
''' numeric values, ranges and a non-zero term rest on the Leave handlers having run. The
''' SizeChanged handler keeps Panel1 centred and the background fitted to the form.
''' </summary>
Public Class wertpapierrendite_berechnen

    Private Sub wertpapierrendite_berechnen_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        Dim cx As Integer
        Dim cy As Integer
        ' Integer division results are rounded on assignment; for an 800 by 600 form, cx is 400
        ' and cy is 283, so a 400 by 300 panel lands at (200, 133), 17 pixels above the true
        ' vertical centre.
        cx = Me.Width / 2
        cy = (Me.Height - 34) / 2
        Panel1.Location = New Point(cx - Panel1.Width / 2, cy - Panel1.Height / 2)

        ' Runs after the panel is moved, so the background always matches the current form size.
        funktionen.hintergrund_setzen(Hintergrund, Me.Width, Me.Height)

    End Sub

    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        If Trim(TextBox1.Text) = "" Then
            MsgBox("Bitte einen Anschaffungskurs eingeben !", MsgBoxStyle.Critical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
            Exit Sub
        End If
        If funktionen.pruef_auf_num(TextBox1.Text, 2) = False Then
            MsgBox("Bitte nummerische Werte eingeben !", MsgBoxStyle.Critical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
            Exit Sub
        End If
        ' Prices are entered as a quote, not as a euro amount, so only above 0 up to 200 is accepted.
        If CDbl(TextBox1.Text) <= 0 Or CDbl(TextBox1.Text) > 200 Then
            MsgBox("Bitte sinnvolle Werte eingeben !", MsgBoxStyle.Critical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
            Exit Sub
        Else
            ' Reformatting to three decimals also normalises the entry, so an input of 95 is shown
            ' as 95.000.
            TextBox1.Text = Format(CDbl(TextBox1.Text), "0.000")
            TextBox1.BackColor = Color.AliceBlue
        End If
    End Sub

    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        If Trim(TextBox2.Text) = "" Then
            MsgBox("Bitte einen Nominalzins eingeben !", MsgBoxStyle.Critical)
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
            Exit Sub
        End If
        If funktionen.pruef_auf_num(TextBox2.Text, 2) = False Then
            MsgBox("Bitte nummerische Werte eingeben !", MsgBoxStyle.Critical)
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
            Exit Sub
        End If
        ' Only negatives are refused here; a nominal interest of zero is allowed and there is no
        ' upper limit.
        If CDbl(TextBox2.Text) < 0 Then
            MsgBox("Bitte sinnvolle Werte eingeben !", MsgBoxStyle.Critical)
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
            Exit Sub
        Else
            TextBox2.Text = Format(CDbl(TextBox2.Text), "0.000")
            TextBox2.BackColor = Color.AliceBlue
        End If
    End Sub

    Private Sub TextBox4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Leave
        If Trim(TextBox4.Text) = "" Then
            MsgBox("Bitte einen Rückzahlungskurs eingeben !", MsgBoxStyle.Critical)
            TextBox4.BackColor = Color.Silver
            TextBox4.Focus()
            Exit Sub
        End If
        If funktionen.pruef_auf_num(TextBox4.Text, 2) = False Then
            MsgBox("Bitte nummerische Werte eingeben !", MsgBoxStyle.Critical)
            TextBox4.BackColor = Color.Silver
            TextBox4.Focus()
            Exit Sub
        End If
        ' Unlike the purchase price, a redemption price of exactly 0 passes, so the accepted range
        ' is 0 to 200 inclusive.
        If CDbl(TextBox4.Text) < 0 Or CDbl(TextBox4.Text) > 200 Then
            MsgBox("Bitte sinnvolle Werte eingeben !", MsgBoxStyle.Critical)
            TextBox4.BackColor = Color.Silver
            TextBox4.Focus()
            Exit Sub
        Else
            TextBox4.Text = Format(CDbl(TextBox4.Text), "0.000")
            TextBox4.BackColor = Color.AliceBlue
        End If
    End Sub


    ''' <summary>
    ''' Years and months are checked together, and an error is raised when both are empty or the term
    ''' is zero. An empty partner is set to "0", so the term may be entered in years only or in months
    ''' only.
    ''' </summary>
    Private Sub TextBox5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.Leave, TextBox3.Leave
        If Trim(TextBox3.Text) = "" And Trim(TextBox5.Text) = "" Then
            MsgBox("Bitte eine Laufzeit eingeben !", MsgBoxStyle.Critical)
            TextBox3.BackColor = Color.Silver
            TextBox5.BackColor = Color.Silver
            TextBox3.Focus()
            Exit Sub
        End If
        ' Filling the empty partner with "0" lets the numeric and sum checks below treat both
        ' boxes as numbers.
        If Trim(TextBox3.Text) = "" Then
            TextBox3.Text = "0"
        End If
        If Trim(TextBox5.Text) = "" Then
            TextBox5.Text = "0"
        End If
        If funktionen.pruef_auf_num(TextBox3.Text, 1) = False Then
            MsgBox("Bitte nummerische Werte eingeben !", MsgBoxStyle.Critical)
            TextBox3.BackColor = Color.Silver
            TextBox3.Focus()
            Exit Sub
        End If
        If funktionen.pruef_auf_num(TextBox5.Text, 1) = False Then
            MsgBox("Bitte nummerische Werte eingeben !", MsgBoxStyle.Critical)
            TextBox5.BackColor = Color.Silver
            TextBox5.Focus()
            Exit Sub
        End If
        ' Years are checked before months, so a negative year value is reported on TextBox3 even
        ' when the months are also wrong.
        If CInt(TextBox3.Text) < 0 Then
            MsgBox("Bitte sinnvolle Werte eingeben !", MsgBoxStyle.Critical)
            TextBox3.BackColor = Color.Silver
            TextBox3.Focus()
            Exit Sub
        End If
        ' The sum check keeps the term from being zero, which Button1 divides by; with years 0 and
        ' months 0 focus goes to TextBox5.
        If CInt(TextBox5.Text) < 0 Or CInt(TextBox3.Text) + CInt(TextBox5.Text) = 0 Then
            MsgBox("Bitte sinnvolle Werte eingeben !", MsgBoxStyle.Critical)
            TextBox5.BackColor = Color.Silver
            TextBox5.Focus()
            Exit Sub
        Else
            ' The empty format string yields the plain integer text, so an entry such as 03 is
            ' shown as 3.
            TextBox3.Text = Format(CInt(TextBox3.Text), "")
            TextBox5.Text = Format(CInt(TextBox5.Text), "")
            TextBox3.BackColor = Color.AliceBlue
            TextBox5.BackColor = Color.AliceBlue
        End If

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        funktionen.ende_gelaende()

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Closes only this form, unlike PictureBox2, which hands off to funktionen.ende_gelaende.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Only emptiness is rechecked; the conversions below assume the Leave handlers have already
    ''' accepted each value.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Variablen deklarieren und definieren
        Dim anschaffungskurs As Double
        Dim laufzeit As Double
        Dim nominalzins As Double
        Dim rueckzahlungskurs As Double
        Dim ergebnis As Double

        'Ueberpruefung der Eingaben
        If Trim(TextBox1.Text) = "" Then
            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
            Exit Sub
        End If
        If Trim(TextBox2.Text) = "" Then
            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
            Exit Sub
        End If
        If Trim(TextBox3.Text) = "" Then
            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            TextBox3.BackColor = Color.Silver
            TextBox3.Focus()
            Exit Sub
        End If
        If Trim(TextBox4.Text) = "" Then
            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            TextBox4.BackColor = Color.Silver
            TextBox4.Focus()
            Exit Sub
        End If
        If Trim(TextBox5.Text) = "" Then
            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            TextBox5.BackColor = Color.Silver
            TextBox5.Focus()
            Exit Sub
        End If

        anschaffungskurs = CDbl(TextBox1.Text)
        nominalzins = CDbl(TextBox2.Text)
        ' The "/" operator gives a fractional result, so 2 years and 6 months become a term of
        ' 2.5.
        laufzeit = CInt(TextBox3.Text) + (CInt(TextBox5.Text) / 12)
        rueckzahlungskurs = CDbl(TextBox4.Text)

        ergebnis = 0
        ' The price gain spread over the term is added to the nominal interest and related to the
        ' purchase price; with price 95, interest 5, redemption 100 and term 2.5, (100 - 95) / 2.5
        ' = 2, 5 + 2 = 7, 7 / 95 * 100 = 7.368.
        ergebnis = ((nominalzins + ((rueckzahlungskurs - anschaffungskurs) / laufzeit)) / anschaffungskurs) * 100
        TextBox6.Text = Format(ergebnis, "0.000")

        ' After a successful calculation every input box is reset to AliceBlue, clearing any
        ' silver error marking left from earlier checks.
        TextBox1.BackColor = Color.AliceBlue
        TextBox2.BackColor = Color.AliceBlue
        TextBox3.BackColor = Color.AliceBlue
        TextBox4.BackColor = Color.AliceBlue
        TextBox5.BackColor = Color.AliceBlue

    End Sub

    Private Sub PictureBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        funktionen.video_anzeigen("te-wertpapiere.exe")
    End Sub
End Class
