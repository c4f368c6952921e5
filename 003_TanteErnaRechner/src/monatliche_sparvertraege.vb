''' <summary>
''' A savings-plan calculator form with four quantities: the monthly rate (TextBox1), the interest
''' rate (TextBox2), the term in years plus months (TextBox3/TextBox5) and the final capital
''' (TextBox4). Whichever of the four is unknown is chosen with RadioButton1–4 and stored in
''' gesucht_wird. RadioButton1_CheckedChanged then locks the unknown field, colours it and shows a
''' sample task in Label1. Button1_Click validates the editable fields with the tbN_check functions,
''' reads the payment interval and parses the inputs, then hands them to one of four calculation
''' functions chosen by gesucht_wird and writes the result into the locked field.
''' </summary>
Public Class monatliche_sparvertraege
    ''' <summary>
    ''' Selects the unknown: 1 rate, 2 interest rate, 3 term, 4 final capital; 0 until Load or a
    ''' radio button sets it. The Select Case in Button1_Click reads it to pick the calculation.
    ''' </summary>
    Public gesucht_wird As Integer

    ''' <summary>
    ''' Preselects the unknown from the external value parameter. Setting a radio button's Checked
    ''' raises CheckedChanged when the value changes, which runs RadioButton1_CheckedChanged. A
    ''' parameter outside 1–4 leaves gesucht_wird at 0, so Button1_Click then computes nothing.
    ''' </summary>
    Private Sub monatliche_sparvertraege_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        Select Case parameter
            Case 1
                RadioButton1.Checked = True
                gesucht_wird = 1
                TextBox1.BackColor = Color.DarkSeaGreen

            Case 2
                RadioButton2.Checked = True
                gesucht_wird = 2
                TextBox2.BackColor = Color.DarkSeaGreen

            Case 3
                RadioButton3.Checked = True
                gesucht_wird = 3
                TextBox3.BackColor = Color.DarkSeaGreen
                TextBox5.BackColor = Color.DarkSeaGreen

            Case 4
                RadioButton4.Checked = True
                gesucht_wird = 4
                TextBox4.BackColor = Color.DarkSeaGreen

        End Select
    End Sub

    ''' <summary>
    ''' Keeps Panel1 centred. With Width 800 and Height 634, x = 400 and y = (634 - 34) / 2 = 300,
    ''' so the panel's top-left corner lands half its size up and left of that point.
    ''' </summary>
    Private Sub monatliche_sparvertraege_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Dim x As Integer
        Dim y As Integer

        x = Width / 2
        y = (Height - 34) / 2
        Panel1.Location = New Point(x - Panel1.Width / 2, y - Panel1.Height / 2)

        ' Passes the new size on so the background is redrawn after each resize.
        hintergrund_setzen(Hintergrund, Width, Height)
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ende_gelaende()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Closes only this form, unlike PictureBox2, which calls ende_gelaende.
        Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Laufzeit As Integer
        Dim Zinssatz As Double
        Dim rate As Double
        Dim Endkapital As Double
        Dim jahre As Integer
        Dim monate As Integer
        Dim intervall As Integer

        ' Each check returns True at once for the locked unknown field, so only user-supplied
        ' values can stop the calculation. The first failing check has already shown its message
        ' and focused its box.
        If tb1_check() = False Then
            Exit Sub
        ElseIf tb2_check() = False Then
            Exit Sub
        ElseIf tb4_check() = False Then
            Exit Sub

        ElseIf tb5_check() = False Then
            Exit Sub
        End If

        '*** Ermitteln des Intervalls
        If RadioButton8.Checked Then
            ' The interval code passed to every calculation function; any state other than
            ' RadioButton8, 7 or 6 yields 4.
            intervall = 1
        ElseIf RadioButton7.Checked Then
            intervall = 2
        ElseIf RadioButton6.Checked Then
            intervall = 3
        Else
            intervall = 4
        End If

        ' The unknown stays 0 because its block below is skipped, so the calculation function
        ' receives 0 in that argument.
        Laufzeit = 0
        rate = 0
        Zinssatz = 0
        Endkapital = 0

        If RadioButton3.Checked = False Then
            If TextBox3.Text = "" And TextBox5.Text = "" Then
                MsgBox("Die Laufzeit darf nicht Null sein")
                TextBox3.BackColor = Color.Silver
                TextBox3.Focus()
                Exit Sub
            End If
        End If

        If RadioButton3.Checked = False Then
            ' Term in months: 6 years and 3 months give 6 * 12 + 3 = 75. Months above 12 or below
            ' 0 are rejected first. tb5_check has already filled an empty box with "0" and
            ' confirmed both boxes are numeric, so the CInt calls have text to convert.
            If TextBox3.ReadOnly = False Then
                If Trim(TextBox5.Text) = "" Then TextBox5.Text = 0

                If CInt(TextBox5.Text) > 12 Or CInt(TextBox5.Text) < 0 Then
                    MsgBox("Bitte geben Sie sinnvolle Werte bei den Monaten ein !", MsgBoxStyle.Critical)
                    TextBox5.BackColor = Color.Silver
                    TextBox5.Focus()
                    Exit Sub
                End If

                Laufzeit = CInt(TextBox3.Text) * 12 + CInt(TextBox5.Text)
            End If
        End If

        '**** Raten
        If TextBox1.ReadOnly = False Then
            If Trim(TextBox1.Text) = "" Then
                MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
                TextBox1.BackColor = Color.Silver
                TextBox1.Focus()
                Exit Sub
            Else
                rate = CDbl(TextBox1.Text)
            End If
        End If

        '*** Zinssatz
        If TextBox2.ReadOnly = False Then
            If Trim(TextBox2.Text) = "" Then
                MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
                TextBox2.BackColor = Color.Silver
                TextBox2.Focus()
                Exit Sub
            Else
                Zinssatz = CDbl(TextBox2.Text)
            End If
        End If

        '*** Endkapital
        If TextBox4.ReadOnly = False Then
            If Trim(TextBox4.Text) = "" Then
                MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
                TextBox4.BackColor = Color.Silver
                TextBox4.Focus()
                Exit Sub
            Else
                Endkapital = CDbl(TextBox4.Text)
            End If
        End If

        ' Writes the result into the unknown's box and resets the other boxes to AliceBlue, which
        ' clears any Silver error marking left by the checks.
        Select Case gesucht_wird
            Case 1
                'Monatliche Sparrate
                TextBox1.Text = Format(rate_monatlich(Zinssatz, intervall, Laufzeit, Endkapital), "")
                TextBox2.BackColor = Color.AliceBlue
                TextBox3.BackColor = Color.AliceBlue
                TextBox4.BackColor = Color.AliceBlue
                TextBox5.BackColor = Color.AliceBlue

            Case 2
                'Zinssatz
                TextBox2.Text = Format(zinssatz_monatlich(rate, intervall, Laufzeit, Endkapital), "0.000")
                TextBox1.BackColor = Color.AliceBlue
                TextBox3.BackColor = Color.AliceBlue
                TextBox4.BackColor = Color.AliceBlue
                TextBox5.BackColor = Color.AliceBlue

            Case 3
                'Laufzeit
                Laufzeit = laufzeit_monatlich(rate, Zinssatz, intervall, Endkapital)

                ' Splits the returned month count back into years and months. For 75 months, jahre
                ' = 75 - 3 = 72, so TextBox3 shows 72 / 12 = 6 and TextBox5 shows 3.
                jahre = Laufzeit - (Laufzeit Mod 12)
                monate = Laufzeit Mod 12

                TextBox3.Text = Format(jahre / 12, "")
                TextBox5.Text = Format(monate, "")
                TextBox1.BackColor = Color.AliceBlue
                TextBox2.BackColor = Color.AliceBlue
                TextBox4.BackColor = Color.AliceBlue

            Case 4
                'Endkapital
                TextBox4.Text = Format(endkapital_monatlich(rate, Zinssatz, intervall, Laufzeit), "#,##0.00")
                TextBox1.BackColor = Color.AliceBlue
                TextBox2.BackColor = Color.AliceBlue
                TextBox3.BackColor = Color.AliceBlue
                TextBox5.BackColor = Color.AliceBlue

        End Select
    End Sub

    ''' <summary>
    ''' Shared by all four radio buttons. One switch can raise it for both the old and the new
    ''' button, but each run recomputes from the current Checked states, so the last run decides. An
    ''' intermediate run with nothing checked falls to 4.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged, RadioButton4.CheckedChanged
        Dim i As Integer

        If RadioButton1.Checked Then
            gesucht_wird = 1
        ElseIf RadioButton2.Checked Then
            gesucht_wird = 2
        ElseIf RadioButton3.Checked Then
            gesucht_wird = 3
        Else
            gesucht_wird = 4
        End If

        '*** Freischalten aller Eingabefelder
        TextBox1.ReadOnly = False
        TextBox2.ReadOnly = False
        TextBox3.ReadOnly = False
        TextBox4.ReadOnly = False
        TextBox5.ReadOnly = False

        TextBox1.TabStop = True
        TextBox2.TabStop = True
        TextBox3.TabStop = True
        TextBox4.TabStop = True
        TextBox5.TabStop = True

        TextBox1.BackColor = Color.AliceBlue
        TextBox2.BackColor = Color.AliceBlue
        TextBox3.BackColor = Color.AliceBlue
        TextBox4.BackColor = Color.AliceBlue
        TextBox5.BackColor = Color.AliceBlue

        Select Case gesucht_wird
            ' The unknown field is cleared, made read-only, removed from the tab order and
            ' coloured DarkSeaGreen. Focus moves to the first field the user must fill in.
            Case 1
                TextBox1.Text = ""
                TextBox1.ReadOnly = True
                TextBox1.TabStop = False
                TextBox1.BackColor = Color.DarkSeaGreen
                TextBox2.Focus()
                Label1.Text = vbCr & "Monatlicher Sparvertrag – Sparrate gesucht:" & _
                              vbCr & vbCr & "Tante Erna möchte nach 6 Jahren ein Kapital von 43.000 Euro angespart haben." & _
                              vbCr & vbCr & "Wie viel Euro muss sie jeden Monat bei 6% auf die Seite legen, " & _
                              "um Ihr Ziel zu erreichen?"

            Case 2
                TextBox2.Text = ""
                TextBox2.ReadOnly = True
                TextBox2.TabStop = False
                TextBox2.BackColor = Color.DarkSeaGreen
                TextBox1.Focus()

                Label1.Text = vbCr & "Monatlicher Sparvertrag – Zinssatz gesucht:" & _
                              vbCr & vbCr & "Tante Erna bekommt Besuch von ihrer kleinen Nichte, die bald 18 Jahre alt wird." & _
                              vbCr & vbCr & "Sie möchte von Tante Erna gerne wissen, wie viel Prozent Zins sie von der Bank bekommen muss, damit " & _
                              "sie sich bei einer Sparrate von monatlich 200 Euro Ihr Traumauto in 5 Jahren leisten kann. " & _
                              "Ihr Traumauto Auto kostet 13.600 Euro."

            Case 3
                ' The term is split across two boxes, so both years and months are locked
                ' together. tb5_check skips them by testing RadioButton3 rather than ReadOnly.
                TextBox3.Text = ""
                TextBox3.ReadOnly = True
                TextBox3.TabStop = False
                TextBox3.BackColor = Color.DarkSeaGreen

                TextBox5.Text = ""
                TextBox5.ReadOnly = True
                TextBox5.TabStop = False
                TextBox5.BackColor = Color.DarkSeaGreen

                TextBox1.Focus()
                Label1.Text = vbCr & "Monatlicher Sparvertrag – Laufzeit gesucht:" & _
                              vbCr & vbCr & "Tante Erna würde sich gerne ein Gartenhäuschen im Wert von 25.000 Euro zulegen. " & _
                              vbCr & vbCr & "Monatlich könnte sie dafür 500 Euro auf die Seite sparen. " & _
                              "Sie hat ein Angebot über einen Sparvertrag, der 6% Zins geben würde. Nun ist die Frage, " & _
                              "wie viele Jahre muss sie für das Gartenhäuschen ansparen?"

            Case 4
                TextBox4.Text = ""
                TextBox4.ReadOnly = True
                TextBox4.TabStop = False
                TextBox4.BackColor = Color.DarkSeaGreen
                TextBox1.Focus()

                Label1.Text = vbCr & "Monatlicher Sparvertrag – Endkapital gesucht:" & _
                              vbCr & vbCr & "Tante Erna kann monatlich 500 Euro auf die Seite sparen." & vbCr & _
                              "Dafür erhält sie 6% Zinsen. Wie viel Kapital hat sie nach 6 Jahren ansparen können?"

        End Select
    End Sub

    '***** Sparrate
    Private Function tb1_check() As Boolean
        ' Defaults to False. Only a read-only box or input that passes every test returns True;
        ' each failing branch marks the box Silver and focuses it.
        tb1_check = False

        If TextBox1.ReadOnly Then
            tb1_check = True
        ElseIf Trim(TextBox1.Text) = "" Then
            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
        ElseIf pruef_auf_num(TextBox1.Text, 2) = False Then
            MsgBox("Bitte nur Zahlenwerte, ohne Währungskennzeichen !")
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
        ElseIf CDbl(TextBox1.Text) < 0 Then
            MsgBox("Negative Sparrate ?")
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
        Else
            ' Rewrites valid input with two decimals and thousands separators, e.g. 1234.5 becomes
            ' 1,234.50 under an English number format.
            TextBox1.Text = Format(CDbl(TextBox1.Text), "#,##0.00")
            tb1_check = True
        End If
    End Function

    '**** Zinssatz
    Private Function tb2_check() As Boolean
        tb2_check = False

        If TextBox2.ReadOnly Then
            tb2_check = True
        ElseIf Trim(TextBox2.Text) = "" Then
            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
        ElseIf pruef_auf_num(TextBox2.Text, 2) = False Then
            MsgBox("Bitte nur Zahlenwerte!")
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
        ElseIf CDbl(TextBox2.Text) < 0 Then
            MsgBox("Negativer Zinssatz ?")
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
        Else
            ' Stored with three decimals, matching how a computed rate is displayed.
            TextBox2.Text = Format(CDbl(TextBox2.Text), "#,##0.000")
            tb2_check = True
        End If
    End Function

    '***** Endkapital
    Private Function tb4_check() As Boolean
        ' Same pattern as tb1_check: a read-only box means this value is the unknown and passes
        ' unchecked.
        If TextBox4.ReadOnly Then
            tb4_check = True
        Else
            tb4_check = False

            If Trim(TextBox4.Text) = "" Then
                MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
                TextBox4.BackColor = Color.Silver
                TextBox4.Focus()
            ElseIf pruef_auf_num(TextBox4.Text, 2) = False Then
                MsgBox("Bitte nur Zahlenwerte, ohne Währungskennzeichen !")
                TextBox4.BackColor = Color.Silver
                TextBox4.Focus()
            ElseIf CDbl(TextBox4.Text) < 0 Then
                MsgBox("Negatives Anfangskapital ?")
                TextBox4.BackColor = Color.Silver
                TextBox4.Focus()
            Else
                TextBox4.Text = Format(CDbl(TextBox4.Text), "#,##0.00")
                tb4_check = True
            End If
        End If
    End Function

    '*** Laufzeit
    Private Function tb5_check() As Boolean
        ' Passes when the term is the unknown. Otherwise at least one of the years and months
        ' boxes must be filled.
        If RadioButton3.Checked Then
            tb5_check = True
        Else
            tb5_check = False

            If Trim(TextBox3.Text) = "" And Trim(TextBox5.Text) = "" Then
                MsgBox("Bitte die Laufzeit eintragen !", MsgBoxStyle.Critical)
                TextBox3.BackColor = Color.Silver
                TextBox5.BackColor = Color.Silver
                TextBox3.Focus()
            Else
                ' A single empty box becomes "0": entering only 8 months gives 0 years and 8
                ' months. The 0–12 month range is checked later in Button1_Click.
                If Trim(TextBox3.Text) = "" Then TextBox3.Text = "0"
                If Trim(TextBox5.Text) = "" Then TextBox5.Text = "0"

                If pruef_auf_num(TextBox3.Text, 1) = False Then
                    MsgBox("Bitte sinnvolle Eingaben !")
                    TextBox3.BackColor = Color.Silver
                    TextBox3.Focus()
                ElseIf pruef_auf_num(TextBox5.Text, 1) = False Then
                    MsgBox("Bitte sinnvolle Eingaben !")
                    TextBox5.BackColor = Color.Silver
                    TextBox5.Focus()
                Else
                    ' Clears earlier Silver marking once both parts are numeric.
                    TextBox3.BackColor = Color.AliceBlue
                    TextBox5.BackColor = Color.AliceBlue
                    tb5_check = True
                End If
            End If
        End If
    End Function

    ' *** Beispielvideo
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' Passes the fixed file name of this form's example video to video_anzeigen.
        video_anzeigen("te-monatlich-sparen.exe")
    End Sub

End Class
