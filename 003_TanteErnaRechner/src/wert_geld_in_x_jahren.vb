' Computes what an amount of money held today is still worth after a given number of years and
' months of yearly inflation. Each input box checks itself when it loses focus: empty or invalid
' input turns it silver, shows a message and takes the focus back, and valid input is reformatted
' and turns it light blue. Button1 reads the same boxes again, runs the calculation and writes the
' result into TextBox4. Resizing the form keeps Panel1 centred.
Imports System.Windows.Forms
Public Class wert_geld_in_x_jahren

    Private Sub wert_geld_in_x_jahren_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Dim breite As Integer
        Dim hoehe As Integer
        ' Centres Panel1 on the form, using the height less 34 pixels, then passes the new size to
        ' hintergrund_setzen.
        breite = Me.Width / 2
        hoehe = (Me.Height - 34) / 2
        Panel1.Location = New System.Drawing.Point(breite - (Panel1.Width / 2), hoehe - (Panel1.Height / 2))
        hintergrund_setzen(Hintergrund, Me.Width, Me.Height)

    End Sub


    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ende_gelaende()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub

    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        If Trim(TextBox1.Text) = "" Then
            MsgBox("Bitte geben Sie das heutige Kapital ein !", vbCritical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
            Exit Sub
        End If

        If pruef_auf_num(TextBox1.Text, 2) = False Then
            MsgBox("Bitte nummerische Werte eingeben !", vbCritical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
            Exit Sub
        End If

        ' The text is turned into a number for this check, which runs only after pruef_auf_num has
        ' accepted it.
        If TextBox1.Text < 0 Then
            MsgBox("Bitte sinnvolle Werte eingeben !", vbCritical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
            Exit Sub
        End If

        ' The text is rewritten with thousands grouping and two decimals, and Button1 later reads
        ' this formatted text back as the capital.
        TextBox1.Text = Format(CDbl(TextBox1.Text), "#,##0.00")
        TextBox1.BackColor = Color.AliceBlue

    End Sub

    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        If Trim(TextBox2.Text) = "" Then
            MsgBox("Bitte geben Sie die Inflation pro Jahr ein !", vbCritical)
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
            Exit Sub
        End If

        If pruef_auf_num(TextBox2.Text, 2) = False Then
            MsgBox("Bitte nummerische Werte eingeben !", vbCritical)
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
            Exit Sub
        End If

        If TextBox2.Text < 0 Then
            MsgBox("Bitte sinnvolle Werte eingeben !", vbCritical)
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
            Exit Sub
        End If

        ' Inflation is kept with three decimals, as a percentage per year.
        TextBox2.Text = Format(CDbl(TextBox2.Text), "0.000")
        TextBox2.BackColor = Color.AliceBlue
    End Sub

    ''' <summary>
    ''' Handles both the years box (TextBox3) and the months box (TextBox5), so leaving either one
    ''' checks the pair together.
    ''' </summary>
    Private Sub TextBox5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.Leave, TextBox3.Leave

        If Trim(TextBox3.Text) = "" And Trim(TextBox5.Text) = "" Then
            MsgBox("Bitte geben Sie die Laufzeit ein !", vbCritical)
            TextBox3.BackColor = Color.Silver
            TextBox5.BackColor = Color.Silver
            TextBox3.Focus()
            Exit Sub
        End If


        ' If one box is filled, an empty partner becomes "0", so that years alone or months alone
        ' count as a valid term.
        If Trim(TextBox3.Text) = "" Then TextBox3.Text = "0"
        If Trim(TextBox5.Text) = "" Then TextBox5.Text = "0"
        If pruef_auf_num(TextBox3.Text, 1) = False Then
            MsgBox("Bitte nummerische Werte eingeben !", vbCritical)
            TextBox3.BackColor = Color.Silver
            TextBox3.Focus()
            Exit Sub
        End If

        If pruef_auf_num(TextBox5.Text, 1) = False Then
            MsgBox("Bitte nummerische Werte eingeben !", vbCritical)
            TextBox5.BackColor = Color.Silver
            TextBox5.Focus()
            Exit Sub
        End If

        If TextBox3.Text < 0 Then
            MsgBox("Bitte geben Sie sinnvolle Werte ein !", vbCritical)

            TextBox3.BackColor = Color.Silver
            TextBox3.Focus()
            Exit Sub
        End If

        If TextBox5.Text < 0 Then
            MsgBox("Bitte geben Sie sinnvolle Werte ein !", vbCritical)
            TextBox5.BackColor = Color.Silver
            TextBox5.Focus()
            Exit Sub
        End If

        TextBox3.BackColor = Color.AliceBlue
        TextBox5.BackColor = Color.AliceBlue
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only j is an Integer. The other values are Doubles and take the box texts through
        ' implicit conversion.
        Dim kapital, inflation, jahre, eff_wert, i As Double, j As Integer


        If Trim(TextBox1.Text) = "" Then
            MsgBox("Eingabe erforderlich !", vbCritical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
            Exit Sub
        End If

        If Trim(TextBox2.Text) = "" Then
            MsgBox("Eingabe erforderlich !", vbCritical)
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
            Exit Sub
        End If

        If Trim(TextBox3.Text) = "" Then
            MsgBox("Eingabe erforderlich !", vbCritical)
            TextBox3.BackColor = Color.Silver
            TextBox3.Focus()
            Exit Sub
        End If

        kapital = TextBox1.Text
        inflation = TextBox2.Text
        ' CInt rounds, so a fractional year count becomes a whole number of loop passes.
        jahre = CInt(TextBox3.Text)

        ' Each pass takes away one year of inflation. For example, 1000 at 2 % over 1 year gives
        ' 1000 × 100 / 102 ≈ 980.39.
        For j = 1 To jahre
            kapital = kapital * 100 / (100 + inflation)
        Next

        ' The loss that one more year would cause: 980.39 − 980.39 × 100 / 102 ≈ 19.22.
        eff_wert = kapital - kapital * 100 / (100 + inflation)

        ' That loss is scaled linearly by months / 12. With 6 months, 19.22 × 0.5 ≈ 9.61, so the
        ' result is 980.39 − 9.61 ≈ 970.78.
        eff_wert = eff_wert * (CInt(TextBox5.Text) / 12)

        kapital = kapital - eff_wert
        TextBox4.Text = Format(kapital, "#,##0.00")

        ' A successful calculation marks all four input boxes as valid again.
        TextBox1.BackColor = Color.AliceBlue
        TextBox2.BackColor = Color.AliceBlue
        TextBox3.BackColor = Color.AliceBlue
        TextBox5.BackColor = Color.AliceBlue
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        video_anzeigen("te-inflation.exe")
    End Sub
End Class
