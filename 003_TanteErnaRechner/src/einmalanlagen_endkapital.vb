''' <summary>
''' Solves one of four single-deposit compound-interest questions on a form: final capital, required
''' starting capital, required rate, or required term (entered as years plus months). The mode radio
''' buttons record in gesucht_wird which value is sought, then lock and clear that result field and
''' show a matching example text. Button1 then dispatches on gesucht_wird to one of the four ber_
''' routines. Each routine validates the other fields, turns years and months into a month count
''' where it needs one, reads the interval radio buttons, calls a calculation function and writes
''' the formatted result. The Leave handlers check and reformat money and rate entries as soon as
''' the user tabs out.
''' </summary>
Public Class einmalanlagen_endkapital

    ''' <summary>
    ''' Which value is computed: 1 starting capital (TextBox1), 2 rate (TextBox2), 3 term (TextBox3
    ''' years, TextBox5 months), 4 final capital (TextBox4). It stays 0 until the radio button
    ''' handler runs, and Button1 does nothing for 0.
    ''' </summary>
    Public gesucht_wird As Integer
    Private Sub einmalanlagen_endkapital_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The numbering of parameter differs from gesucht_wird: parameter 1 checks RadioButton4
        ' and so ends in mode 4, parameter 2 ends in mode 1, 3 in mode 2 and 4 in mode 3. Checking
        ' a radio button that was unchecked raises CheckedChanged, so the handler below sets
        ' gesucht_wird and locks the result field; the BackColor lines here mark that field as the
        ' result.
        Select Case parameter
            Case 1
                Label1.Text = " " & Chr(13) & "Endkapital einer Einmalanlage gesucht:" & Chr(13) & Chr(13) & "Tante Erna legt 900 Euro vier Jahre und sechs Monate zu 7% an. " & _
                "Wie hoch ist ihr Endkapital mit Zinseszins?"
                RadioButton4.Checked = True
                TextBox4.BackColor = Color.DarkSeaGreen
            Case 2
                Label1.Text = " " & Chr(13) & "Notwendiges Anfangskapital einer Einmalanlage gesucht:" & Chr(13) & Chr(13) & "Tante Erna möchte in 5 Jahren (mit Zinseszins) ein " & _
                "Endkapital in Höhe von 10.000 Euro besitzen. Wie viel muss sie bei einem Zinssatz von 6,125% heute anlegen?"
                RadioButton1.Checked = True
                TextBox1.BackColor = Color.DarkSeaGreen
            Case 3
                Label1.Text = " " & Chr(13) & "Welchen Zinssatz benötige ich für Einmalanlagen?" & Chr(13) & Chr(13) & "Tante Erna möchte ihr Anfangskapital von 1.000 Euro innerhalb von 9 Jahren " & _
                "und 3 Monaten gerne verdoppeln. Welchen Zinssatz muss sie erhalten?"
                RadioButton2.Checked = True
                TextBox2.BackColor = Color.DarkSeaGreen
            Case 4
                Label1.Text = " " & Chr(13) & "Notwendige Laufzeit einer Einmalanlage gesucht:" & Chr(13) & Chr(13) & "Tante Erna möchte gerne wissen, wie lange es dauert, bis ihr Anfangskapital " & _
                "bei 6,5% Zins auf einen Betrag von 15.000 Euro anwächst."
                RadioButton3.Checked = True
                TextBox3.BackColor = Color.DarkSeaGreen
                TextBox5.BackColor = Color.DarkSeaGreen
        End Select

    End Sub

    Private Sub einmalanlagen_endkapital_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Dim halbe_breite As Integer = CInt(Me.Width / 2)
        Dim halbe_hoehe As Integer = CInt((Me.Height - 34) / 2)
        ' Centers Panel1. Example: an 800 x 634 form gives halves 400 and (634 - 34) / 2 = 300, so
        ' a 600 x 400 panel is placed at (100, 100).
        Panel1.Location = New Point(CInt(halbe_breite - Panel1.Width / 2), CInt(halbe_hoehe - Panel1.Height / 2))
        ' Runs on every resize, passing Hintergrund and the new size to hintergrund_setzen.
        hintergrund_setzen(Hintergrund, Me.Width, Me.Height)
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' Calls ende_gelaende, whereas PictureBox1 below only closes this form.
        ende_gelaende()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Closes only this form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Computes the final capital from TextBox1 (start), TextBox2 (rate) and the term. The checks
    ''' run in a fixed order. The first one that fails shows a message, greys its field with Silver
    ''' and leaves without touching the result.
    ''' </summary>
    Private Sub ber_endkapital()
        Dim Kapital As Double
        Dim Laufzeit_Jahre, Laufzeit_Monate, Laufzeit As Integer
        Dim Zinssatz As Double
        Dim Intervall As Integer

        ' Trim makes an entry of only spaces count as missing too.
        If Trim(TextBox1.Text) = "" Then
            MsgBox("Anfangskapital fehlt !")
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
            Exit Sub
        End If

        If Trim(TextBox2.Text) = "" Then
            MsgBox("Zinssatz fehlt !")
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
            Exit Sub
        End If

        ' The term needs at least one of years or months; it is an error only when both are empty.
        If Trim(TextBox3.Text) = "" And Trim(TextBox5.Text) = "" Then
            MsgBox("Laufzeit fehlt !")
            TextBox3.BackColor = Color.Silver
            TextBox5.BackColor = Color.Silver
            TextBox3.Focus()
            Exit Sub
        End If

        ' A single blank part counts as zero, so 3 years with empty months becomes 3 years 0
        ' months. Writing "0" into the box lets the numeric checks below and the later CInt calls
        ' work on it.
        If Trim(TextBox3.Text) = "" Then
            TextBox3.Text = "0"
        End If

        If Trim(TextBox5.Text) = "" Then
            TextBox5.Text = "0"
        End If

        ' Years and months are checked with mode 1, whose failure message asks for whole numbers;
        ' amounts and the rate use mode 2 in the Leave handlers.
        If pruef_auf_num(TextBox3.Text, 1) = False Then
            MsgBox("Bitte nur numerische und ganzzahlige Werte eingeben !")
            TextBox3.BackColor = Color.Silver
            Exit Sub
        End If

        If CInt(TextBox3.Text) < 0 Then
            MsgBox("Negative Jahre macht nicht direkt Sinn !")
            TextBox3.BackColor = Color.Silver
            Exit Sub
        End If

        If pruef_auf_num(TextBox5.Text, 1) = False Then
            MsgBox("keine nummerische Eingabe bei Monate !")
            TextBox5.BackColor = Color.Silver
            TextBox5.Focus()
            Exit Sub
        End If

        ' Months are held to 0 through 11, so every term has exactly one years-plus-months form;
        ' 14 months must be entered as 1 year 2 months.
        If CInt(TextBox5.Text) < 0 Or CInt(TextBox5.Text) > 11 Then
            MsgBox("Sinnige Monate eingeben !")
            TextBox5.BackColor = Color.Silver
            TextBox5.Focus()
            Exit Sub
        End If

        ' A rate of zero passes; only negative rates are refused.
        If CDbl(TextBox2.Text) < 0 Then
            MsgBox("Negativer Zinssatz !")
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
            Exit Sub
        End If

        ' Writes the converted integers back, so the boxes show exactly the values used in the
        ' calculation.
        TextBox3.Text = Format(CInt(TextBox3.Text))
        TextBox5.Text = Format(CInt(TextBox5.Text))

        Kapital = CDbl(TextBox1.Text)
        Zinssatz = CDbl(TextBox2.Text)
        Laufzeit_Jahre = CInt(TextBox3.Text)
        Laufzeit_Monate = CInt(TextBox5.Text)
        ' Term in months, e.g. 4 years 6 months gives 6 + 12 * 4 = 54.
        Laufzeit = Laufzeit_Monate + 12 * Laufzeit_Jahre

        ' Intervall is 4, 3 or 2 for RadioButton5, 6 or 7, and 1 when none of those is checked.
        ' The same mapping appears in all four ber_ routines and is passed unchanged to the
        ' calculation.
        If RadioButton5.Checked = True Then
            Intervall = 4
        ElseIf RadioButton6.Checked = True Then
            Intervall = 3
        ElseIf RadioButton7.Checked = True Then
            Intervall = 2
        Else
            Intervall = 1
        End If

        ' Only the input fields get AliceBlue back; TextBox4, the result, keeps the color set when
        ' the mode was chosen.
        TextBox4.Text = Format(endkapital_einmal(Kapital, Laufzeit, Zinssatz, Intervall), "#,##0.00")
        TextBox1.BackColor = Color.AliceBlue
        TextBox2.BackColor = Color.AliceBlue
        TextBox3.BackColor = Color.AliceBlue
        TextBox5.BackColor = Color.AliceBlue
    End Sub

    ''' <summary>
    ''' Same flow as ber_endkapital, but here the final capital in TextBox4 is given and the result
    ''' goes to TextBox1.
    ''' </summary>
    Private Sub ber_anfangskapital()
        Dim Kapital As Double
        Dim Laufzeit_Jahre, Laufzeit_Monate, Laufzeit As Integer
        Dim Zinssatz As Double
        Dim Intervall As Integer

        If Trim(TextBox4.Text) = "" Then
            MsgBox("Endkapital fehlt !")
            TextBox4.BackColor = Color.Silver
            TextBox4.Focus()
            Exit Sub
        End If

        If Trim(TextBox2.Text) = "" Then
            MsgBox("Zinssatz fehlt !")
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
            Exit Sub
        End If

        If Trim(TextBox3.Text) = "" And Trim(TextBox5.Text) = "" Then
            MsgBox("Laufzeit fehlt !")
            TextBox3.BackColor = Color.Silver
            TextBox5.BackColor = Color.Silver
            TextBox3.Focus()
            Exit Sub
        End If

        If Trim(TextBox3.Text) = "" Then
            TextBox3.Text = "0"
        End If

        If Trim(TextBox5.Text) = "" Then
            TextBox5.Text = "0"
        End If

        If pruef_auf_num(TextBox3.Text, 1) = False Then
            MsgBox("Bitte nur numerische und ganzzahlige Werte eingeben !")
            TextBox3.BackColor = Color.Silver
            Exit Sub
        End If

        If CInt(TextBox3.Text) < 0 Then
            MsgBox("Negative Jahre macht gar keinen Sinn !")
            TextBox3.BackColor = Color.Silver
            Exit Sub
        End If

        If pruef_auf_num(TextBox5.Text, 1) = False Then
            MsgBox("keine nummerische Eingabe bei Monate !")
            TextBox5.BackColor = Color.Silver
            TextBox5.Focus()
            Exit Sub
        End If

        If CInt(TextBox5.Text) < 0 Or CInt(TextBox5.Text) > 11 Then
            MsgBox("Sinnige Monate eingeben !")
            TextBox5.BackColor = Color.Silver
            TextBox5.Focus()
            Exit Sub
        End If

        ' Negative amounts are refused here as well as in the Leave handler, so this routine does
        ' not depend on that handler having run.
        If CDbl(TextBox4.Text) < 0 Then
            MsgBox("Negatives Endkapital !")
            TextBox4.BackColor = Color.Silver
            TextBox4.Focus()
            Exit Sub
        End If

        If CDbl(TextBox2.Text) < 0 Then
            MsgBox("Negativer Zinssatz !")
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
            Exit Sub
        End If

        TextBox3.Text = Format(CInt(TextBox3.Text))
        TextBox5.Text = Format(CInt(TextBox5.Text))

        Zinssatz = CDbl(TextBox2.Text)
        Laufzeit_Jahre = CInt(TextBox3.Text)
        Kapital = CDbl(TextBox4.Text)
        Laufzeit_Monate = CInt(TextBox5.Text)
        Laufzeit = Laufzeit_Monate + 12 * Laufzeit_Jahre

        If RadioButton5.Checked = True Then
            Intervall = 4
        ElseIf RadioButton6.Checked = True Then
            Intervall = 3
        ElseIf RadioButton7.Checked = True Then
            Intervall = 2
        Else
            Intervall = 1
        End If

        ' The result uses the same money format that TextBox1_Leave applies to typed entries.
        TextBox1.Text = Format(anfkapital_einmal(Kapital, Laufzeit, Zinssatz, Intervall), "#,##0.00")
        TextBox2.BackColor = Color.AliceBlue
        TextBox3.BackColor = Color.AliceBlue
        TextBox4.BackColor = Color.AliceBlue
        TextBox5.BackColor = Color.AliceBlue
    End Sub

    ''' <summary>
    ''' Solves for the rate from both capitals and the term. It needs the same year and month
    ''' handling as the other routines, plus a check that the capitals are in order.
    ''' </summary>
    Private Sub ber_zinssatz()
        Dim Anfangskapital, Endkapital As Double
        Dim Laufzeit_Jahre, Laufzeit_Monate, Laufzeit As Integer
        Dim Intervall As Integer

        If Trim(TextBox4.Text) = "" Then
            MsgBox("Endkapital fehlt !")
            TextBox4.BackColor = Color.Silver
            TextBox4.Focus()
            Exit Sub
        End If

        If Trim(TextBox1.Text) = "" Then
            MsgBox("Anfangskapital fehlt !")
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
            Exit Sub
        End If

        If Trim(TextBox3.Text) = "" And Trim(TextBox5.Text) = "" Then
            MsgBox("Laufzeit fehlt !")
            TextBox3.BackColor = Color.Silver
            TextBox5.BackColor = Color.Silver
            TextBox3.Focus()
            Exit Sub
        End If

        If Trim(TextBox3.Text) = "" Then
            TextBox3.Text = "0"
        End If

        If Trim(TextBox5.Text) = "" Then
            TextBox5.Text = "0"
        End If

        If pruef_auf_num(TextBox3.Text, 1) = False Then
            MsgBox("Bitte nur numerische und ganzzahlige Werte eingeben !")
            TextBox3.BackColor = Color.Silver
            Exit Sub
        End If

        If CInt(TextBox3.Text) < 0 Then
            MsgBox("Negative Jahre macht gar keinen Sinn !")
            TextBox3.BackColor = Color.Silver
            Exit Sub
        End If

        If pruef_auf_num(TextBox5.Text, 1) = False Then
            MsgBox("keine nummerische Eingabe bei Monate !")
            TextBox5.BackColor = Color.Silver
            TextBox5.Focus()
            Exit Sub
        End If

        If CInt(TextBox5.Text) < 0 Or CInt(TextBox5.Text) > 11 Then
            MsgBox("Sinnige Monate eingeben !")
            TextBox5.BackColor = Color.Silver
            TextBox5.Focus()
            Exit Sub
        End If

        If CDbl(TextBox1.Text) < 0 Then
            MsgBox("Negatives Anfangskapital !")
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
            Exit Sub
        End If

        If CDbl(TextBox4.Text) < 0 Then
            MsgBox("Negatives Endkapital !")
            TextBox4.BackColor = Color.Silver
            TextBox4.Focus()
            Exit Sub
        End If

        ' Equal capitals pass; only a final capital below the starting capital is refused. Both
        ' fields are greyed because either could hold the wrong value.
        If CDbl(TextBox4.Text) < CDbl(TextBox1.Text) Then
            MsgBox("Das Endkapital darf nicht kleiner als das Anfangskapital sein.")
            TextBox1.BackColor = Color.Silver
            TextBox4.BackColor = Color.Silver
            Exit Sub
        End If

        TextBox3.Text = Format(CInt(TextBox3.Text))
        TextBox5.Text = Format(CInt(TextBox5.Text))

        Anfangskapital = CDbl(TextBox1.Text)
        Laufzeit_Jahre = CInt(TextBox3.Text)
        Endkapital = CDbl(TextBox4.Text)
        Laufzeit_Monate = CInt(TextBox5.Text)
        Laufzeit = Laufzeit_Monate + 12 * Laufzeit_Jahre

        If RadioButton5.Checked = True Then
            Intervall = 4
        ElseIf RadioButton6.Checked = True Then
            Intervall = 3
        ElseIf RadioButton7.Checked = True Then
            Intervall = 2
        Else
            Intervall = 1
        End If

        ' Three decimals, the same precision TextBox2_Leave gives a typed rate.
        TextBox2.Text = Format(zinssatz_einmal(Anfangskapital, Endkapital, Laufzeit, Intervall), "##0.000")
        TextBox1.BackColor = Color.AliceBlue
        TextBox3.BackColor = Color.AliceBlue
        TextBox4.BackColor = Color.AliceBlue
        TextBox5.BackColor = Color.AliceBlue
    End Sub

    ''' <summary>
    ''' Solves for the term from both capitals and the rate. Years and months are the outputs here,
    ''' so they are neither read nor validated.
    ''' </summary>
    Private Sub ber_laufzeit()
        Dim anz_monate As Double
        Dim gen_monate As String
        Dim Intervall As Integer

        If Trim(TextBox1.Text) = "" Then
            MsgBox("Anfangskapital fehlt !")
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
            Exit Sub
        End If

        If Trim(TextBox2.Text) = "" Then
            MsgBox("Zinssatz fehlt !")
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
            Exit Sub
        End If

        If Trim(TextBox4.Text) = "" Then
            MsgBox("Endkapital fehlt !")
            TextBox4.BackColor = Color.Silver
            TextBox4.Focus()
            Exit Sub
        End If

        If CDbl(TextBox1.Text) < 0 Then
            MsgBox("Negatives Anfangskapital!")
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
            Exit Sub
        End If

        If CDbl(TextBox4.Text) < 0 Then
            MsgBox("Negatives Endkapital!")
            TextBox4.BackColor = Color.Silver
            TextBox4.Focus()
            Exit Sub
        End If

        If CDbl(TextBox2.Text) < 0 Then
            MsgBox("Negativer Zinssatz !")
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
            Exit Sub
        End If

        If RadioButton5.Checked = True Then
            Intervall = 4
        ElseIf RadioButton6.Checked = True Then
            Intervall = 3
        ElseIf RadioButton7.Checked = True Then
            Intervall = 2
        Else
            Intervall = 1
        End If

        ' Same rule as in ber_zinssatz: equal capitals are allowed.
        If CDbl(TextBox4.Text) < CDbl(TextBox1.Text) Then
            MsgBox("Das Endkapital darf nicht kleiner als das Anfangskapital sein.")
            TextBox1.BackColor = Color.Silver
            TextBox4.BackColor = Color.Silver
            Exit Sub
        End If

        ' The result is treated as a month count and is split into whole years and remaining
        ' months below.
        anz_monate = laufzeit_einmal(CDbl(TextBox1.Text), CDbl(TextBox2.Text), CDbl(TextBox4.Text), Intervall)
        gen_monate = Format(anz_monate / 12, "#0.00")

        ' Years: the quotient is formatted with two decimals, then those two digits are cut off,
        ' leaving the whole-year part and its separator for CInt. Example: 66.4 months gives
        ' 5.5333, formatted with two decimals and cut back to 5, so 5 years.
        TextBox3.Text = Format(CInt(Mid(gen_monate, 1, Len(gen_monate) - 2)), "#0")
        ' Months: the remainder after whole years, rounded by CInt. In the example, 66.4 Mod 12 is
        ' 6.4, shown as 6, so the result reads 5 years 6 months.
        TextBox5.Text = Format(CInt(anz_monate Mod 12), "#0")
        ' TextBox3 and TextBox5 are outputs, so they keep their result color.
        TextBox1.BackColor = Color.AliceBlue
        TextBox2.BackColor = Color.AliceBlue
        TextBox4.BackColor = Color.AliceBlue
    End Sub

    ''' <summary>
    ''' Runs the routine for the current mode. The case order is not the order of the routines
    ''' above: 1 is starting capital and 4 is final capital.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Select Case gesucht_wird
            Case 1
                ber_anfangskapital()
            Case 2
                ber_zinssatz()
            Case 3
                ber_laufzeit()
            Case 4
                ber_endkapital()
        End Select
    End Sub

    ''' <summary>
    ''' Shared by the four mode buttons. A switch raises CheckedChanged for the button losing the
    ''' check and for the one gaining it, so this can run more than once per switch. Because it
    ''' works only from the current Checked states, the last run decides the result.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, _
                                                                                                                RadioButton2.CheckedChanged, _
                                                                                                                RadioButton3.CheckedChanged, _
                                                                                                                RadioButton4.CheckedChanged
        ' Mode 4 is the fallback, taken when RadioButton4 is checked or, in the middle of a
        ' switch, when none is.
        If RadioButton1.Checked = True Then
            gesucht_wird = 1
        ElseIf RadioButton2.Checked = True Then
            gesucht_wird = 2
        ElseIf RadioButton3.Checked = True Then
            gesucht_wird = 3
        Else
            gesucht_wird = 4
        End If

        ' First unlocks all five fields and resets their colors, so a field locked in the previous
        ' mode becomes an input again. The Select below then locks only the new result field.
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

        ' The new result field is cleared so no old output remains. It is made read-only and taken
        ' out of the tab order, and focus goes to the first input the user must fill.
        Select Case gesucht_wird
            Case 1
                Label1.Text = " " & Chr(13) & "Notwendiges Anfangskapital einer Einmalanlage gesucht:" & Chr(13) & Chr(13) & "Tante Erna möchte in 5 Jahren (mit Zinseszins) ein " & _
                "Endkapital in Höhe von 10.000 Euro besitzen. Wie viel muss sie bei einem Zinssatz von 6,125% heute anlegen?"
                TextBox1.Text = ""
                TextBox1.ReadOnly = True
                TextBox1.TabStop = False
                TextBox1.BackColor = Color.DarkSeaGreen
                TextBox2.Focus()
            Case 2
                Label1.Text = " " & Chr(13) & "Welchen Zinssatz benötige ich für Einmalanlagen?" & Chr(13) & Chr(13) & "Tante Erna möchte ihr Anfangskapital von 1.000 Euro innerhalb von 9 Jahren " & _
                "und 3 Monaten gerne verdoppeln. Welchen Zinssatz muss sie erhalten?"
                TextBox2.Text = ""
                TextBox2.ReadOnly = True
                TextBox2.TabStop = False
                TextBox2.BackColor = Color.DarkSeaGreen
                TextBox1.Focus()
            Case 3
                Label1.Text = " " & Chr(13) & "Notwendige Laufzeit einer Einmalanlage gesucht:" & Chr(13) & Chr(13) & "Tante Erna möchte gerne wissen, wie lange es dauert, bis ihr Anfangskapital " & _
                "bei 6,5% Zins auf einen Betrag von 15.000 Euro anwächst."
                ' Years and months are both outputs of ber_laufzeit, so both boxes are locked.
                TextBox3.Text = ""
                TextBox3.ReadOnly = True
                TextBox3.TabStop = False
                TextBox3.BackColor = Color.DarkSeaGreen
                TextBox5.Text = ""
                TextBox5.ReadOnly = True
                TextBox5.TabStop = False
                TextBox5.BackColor = Color.DarkSeaGreen
                TextBox1.Focus()
            Case 4
                Label1.Text = " " & Chr(13) & "Endkapital einer Einmalanlage gesucht:" & Chr(13) & Chr(13) & "Tante Erna legt 900 Euro vier Jahre und sechs Monate zu 7% an. " & _
                "Wie hoch ist ihr Endkapital mit Zinseszins?"
                TextBox4.Text = ""
                TextBox4.ReadOnly = True
                TextBox4.TabStop = False
                TextBox4.BackColor = Color.DarkSeaGreen
                TextBox1.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Checks and formats the starting capital when focus leaves. A read-only box is currently the
    ''' result and is skipped. An empty box is also left alone, so the user can tab past it.
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        If TextBox1.ReadOnly = True Then Exit Sub

        If Trim(TextBox1.Text) = "" Then Exit Sub

        ' On an invalid entry focus returns to the box and the text is kept, so the user can
        ' correct it.
        If pruef_auf_num(TextBox1.Text, 2) = False Then
            MsgBox("Bitte nur Zahlenwerte, ohne Währungskennzeichen !")
            TextBox1.Focus()
            Exit Sub
        End If

        If CDbl(TextBox1.Text) < 0 Then
            MsgBox("Negatives Anfangskapital !")
            TextBox1.Focus()
            Exit Sub
        End If
        ' Reformats with thousands grouping and two decimals, using the current culture's
        ' separators; the ber_ routines later read this text back with CDbl.
        TextBox1.Text = Format(CDbl(TextBox1.Text), "#,##0.00")
        TextBox1.BackColor = Color.AliceBlue
    End Sub

    ''' <summary>
    ''' Same checks as TextBox1_Leave, applied to the rate, but formatted with three decimals.
    ''' </summary>
    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        If TextBox2.ReadOnly = True Then Exit Sub

        If Trim(TextBox2.Text) = "" Then Exit Sub

        If pruef_auf_num(TextBox2.Text, 2) = False Then
            MsgBox("Bitte nur Zahlenwerte!")
            TextBox2.Focus()
            Exit Sub
        End If

        If CDbl(TextBox2.Text) < 0 Then
            MsgBox("Negativer Zinssatz !")
            TextBox2.Focus()
            Exit Sub
        End If
        TextBox2.Text = Format(CDbl(TextBox2.Text), "#,##0.000")
        TextBox2.BackColor = Color.AliceBlue
    End Sub

    ''' <summary>
    ''' Same as TextBox1_Leave, for the final capital. TextBox3 and TextBox5 have no Leave handler;
    ''' their checks are done in the ber_ routines.
    ''' </summary>
    Private Sub TextBox4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Leave
        If TextBox4.ReadOnly = True Then Exit Sub

        If Trim(TextBox4.Text) = "" Then Exit Sub

        If pruef_auf_num(TextBox4.Text, 2) = False Then
            MsgBox("Bitte nur Zahlenwerte, ohne Währungskennzeichen !")
            TextBox4.Focus()
            Exit Sub
        End If

        If CDbl(TextBox4.Text) < 0 Then
            MsgBox("Negatives Endkapital !")
            TextBox4.Focus()
            Exit Sub
        End If
        TextBox4.Text = Format(CDbl(TextBox4.Text), "#,##0.00")
        TextBox4.BackColor = Color.AliceBlue
    End Sub


    ''' <summary>
    ''' Passes the file name to video_anzeigen.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        video_anzeigen("te-einmalanlagen.exe")
    End Sub
End Class
