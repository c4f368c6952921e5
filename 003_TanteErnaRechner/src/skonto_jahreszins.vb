''' <summary>
''' Computes the annual interest rate implied by a cash discount: the discount amount is divided by
''' the days gained by paying early, scaled to 365 days and expressed as a percentage of the invoice
''' amount. Each input box checks itself when it loses focus, turns silver and takes focus back on
''' bad input, and reformats good input. Button1 repeats only the empty-field checks before
''' converting the texts and calculating. The form also keeps its panel centred when resized, and
''' its picture boxes close the form or call shared funktionen routines.
''' </summary>
Public Class skonto_jahreszins
    Private Sub skonto_jahreszins_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Dim x As Integer
        Dim y As Integer
        ' The Double results are assigned to Integer, so they are rounded. For example, a width of
        ' 801 gives 400.5, which becomes 400. The 34 pixels are taken off the height before
        ' halving.
        x = Me.Width / 2
        y = (Me.Height - 34) / 2
        ' Subtracting half the panel's own size from the centre point places the panel's midpoint
        ' at (x, y) rather than its top-left corner.
        Panel1.Location = New Point(x - Panel1.Width / 2, y - Panel1.Height / 2)
        funktionen.hintergrund_setzen(Hintergrund, Me.Width, Me.Height)
    End Sub
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' PictureBox2 calls the shared ende_gelaende routine, while PictureBox1 only closes this
        ' form.
        funktionen.ende_gelaende()
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        ' The checks run in order: empty, then numeric, then negative. Each failure leaves the box
        ' silver and pulls focus back, so later checks never see the rejected text.
        If Trim(TextBox1.Text) = "" Then
            MsgBox("Bitte geben Sie den Rechnungsbetrag ein !", MsgBoxStyle.Critical)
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
        ' The text is converted to a number for this comparison. Zero passes, so an amount of 0
        ' can reach Button1_Click.
        If TextBox1.Text < 0 Then
            MsgBox("Bitte sinnvolle Werte eingeben !", MsgBoxStyle.Critical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
            Exit Sub
        End If
        ' The amount is rewritten with grouping and two decimals. For example, 1234.5 becomes
        ' 1,234.50, with the separators following the current culture. The later conversions in
        ' Button1_Click parse this text back.
        TextBox1.Text = Format(CDbl(TextBox1.Text), "#,##0.00")
        TextBox1.BackColor = Color.AliceBlue
    End Sub
    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        If Trim(TextBox2.Text) = "" Then
            MsgBox("Bitte geben Sie den Skonto - Prozentsatz ein !", MsgBoxStyle.Critical)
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
        If TextBox2.Text < 0 Then
            MsgBox("Bitte sinnvolle Werte eingeben !", MsgBoxStyle.Critical)
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
            Exit Sub
        End If
        ' The percentage is shown with three decimals. For example, 2 becomes 2.000.
        TextBox2.Text = Format(CDbl(TextBox2.Text), "0.000")
        TextBox2.BackColor = Color.AliceBlue
    End Sub

    Private Sub TextBox3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        If Trim(TextBox3.Text) = "" Then
            MsgBox("Bitte geben Sie das Zahlungsziel ohne Skonto ein !", MsgBoxStyle.Critical)
            TextBox3.BackColor = Color.Silver
            TextBox3.Focus()
            Exit Sub
        End If
        If funktionen.pruef_auf_num(TextBox3.Text, 1) = False Then
            MsgBox("Bitte nummerische Werte eingeben !", MsgBoxStyle.Critical)
            TextBox3.BackColor = Color.Silver
            TextBox3.Focus()
            Exit Sub
        End If
        ' CInt rounds to the nearest whole number, so the text written back below is always a
        ' whole day count.
        If CInt(TextBox3.Text) < 0 Then
            MsgBox("Bitte sinnvolle Werte eingeben !", MsgBoxStyle.Critical)
            TextBox3.BackColor = Color.Silver
            TextBox3.Focus()
            Exit Sub
        End If
        TextBox3.Text = Format(CInt(TextBox3.Text), "0")
        TextBox3.BackColor = Color.AliceBlue
    End Sub

    Private Sub TextBox5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.Leave
        If Trim(TextBox5.Text) = "" Then
            MsgBox("Bitte geben Sie das Zahlungsziel mit Skonto ein !", MsgBoxStyle.Critical)
            TextBox5.BackColor = Color.Silver
            TextBox5.Focus()
            Exit Sub
        End If
        If funktionen.pruef_auf_num(TextBox5.Text, 1) = False Then
            MsgBox("Bitte nummerische Werte eingeben !", MsgBoxStyle.Critical)
            TextBox5.BackColor = Color.Silver
            TextBox5.Focus()
            Exit Sub
        End If
        If CInt(TextBox5.Text) < 0 Then
            MsgBox("Bitte sinnvolle Werte eingeben !", MsgBoxStyle.Critical)
            TextBox5.BackColor = Color.Silver
            TextBox5.Focus()
            Exit Sub
        End If
        TextBox5.Text = Format(CInt(TextBox5.Text), "0")
        TextBox5.BackColor = Color.AliceBlue
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only emptiness is checked here. The numeric and sign checks depend on the Leave handlers
        ' having already accepted each box.
        If Trim(TextBox1.Text) = "" Then                                     ' Bedienereingaben
            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)           ' genau anpruefen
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
        If Trim(TextBox5.Text) = "" Then
            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            TextBox5.BackColor = Color.Silver
            TextBox5.Focus()
            Exit Sub
        End If
        Dim Rech_Bet As Double                                               ' Variablen deklarieren
        Dim Skonto_P As Double
        Dim Zahlungsziel_o As Integer
        Dim Zahlungsziel_m As Integer
        Dim Skonto As Double
        Dim Jahreszins As Double
        Dim Zinsbetrag As Double
        Rech_Bet = TextBox1.Text                                             ' Inhalte uebernehmen
        Skonto_P = TextBox2.Text
        ' The discount is the amount times percent over 100. For example, 1,000.00 at 2.000 gives
        ' 20.00.
        Skonto = Rech_Bet / 100 * Skonto_P                                   ' Skonto ausrechnen
        TextBox6.Text = Format(Skonto, "#,##0.00")                           ' anzeigen
        Zahlungsziel_o = TextBox3.Text
        Zahlungsziel_m = TextBox5.Text
        ' The swap makes the term without discount the larger one, so the day difference is never
        ' negative. Equal terms would give a zero divisor and are refused.
        If Zahlungsziel_o < Zahlungsziel_m Then
            ' The swapped values are written back to the boxes so the display matches the order
            ' used. The variables are then read again from the boxes.
            TextBox3.Text = Format(Zahlungsziel_m, "0")
            TextBox5.Text = Format(Zahlungsziel_o, "0")
            Zahlungsziel_o = TextBox3.Text
            Zahlungsziel_m = TextBox5.Text
        End If
        If Zahlungsziel_o = Zahlungsziel_m Then
            MsgBox("Bitte unterschiedliche Zahlungsziele eingeben !", MsgBoxStyle.Critical)
            TextBox5.BackColor = Color.Silver
            TextBox5.Focus()
            Exit Sub
        End If
        Zinsbetrag = 0
        ' With terms of 30 and 10 days, the difference is 20 days. The 20.00 discount over 20 days
        ' is 1 per day, and times 365 that is 365. Divided by 1,000 and times 100, this shows
        ' 36.500.
        Zinsbetrag = Zahlungsziel_o - Zahlungsziel_m
        Zinsbetrag = Skonto / Zinsbetrag
        Zinsbetrag = Zinsbetrag * 365.0
        Jahreszins = Zinsbetrag / Rech_Bet * 100
        TextBox4.Text = Format(Jahreszins, "0.000")
        ' Earlier failed checks may have left boxes silver. A successful calculation restores all
        ' four input boxes to the normal colour.
        TextBox1.BackColor = Color.AliceBlue                                 ' Hintergruende normalisieren
        TextBox2.BackColor = Color.AliceBlue
        TextBox3.BackColor = Color.AliceBlue
        TextBox5.BackColor = Color.AliceBlue
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' PictureBox3 passes this fixed file name to the shared video_anzeigen routine.
        funktionen.video_anzeigen("te-skonto.exe")
    End Sub
End Class
