''' <summary>
''' bundesschatzbrief_b_rendite.vb
''' </summary>
Public Class bundesschatzbrief_b_rendite

    ''' <summary>
    ''' Sub zum Arrangieren der Form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub bundesschatzbrief_b_rendite_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        'Variablendefinition
        Dim breite As Integer = CInt(Me.Width() / 2) ' Breite 
        ' The form is centred on half its width and on half of its height minus 34. For example, a
        ' width of 800 and a height of 634 give the centre point 400/300. CInt rounds halves to
        ' the nearest even number.
        Dim hoehe As Integer = CInt((Me.Height() - 34) / 2) ' Hoehe

        ' This centres Panel1 on that point. A 300×200 panel on an 800×634 form lands at 250/200.
        ' The panel is moved again on every resize, so it stays centred.
        Panel1.Location = New Point(CInt(breite - (Panel1.Width() / 2)), CInt(hoehe - (Panel1.Height() / 2)))
        ' The background is redrawn with the new width and height each time, so it always matches
        ' the current form size.
        funktionen.hintergrund_setzen(Me.Hintergrund, Me.Width, Me.Height)

    End Sub



    '********************************************
    '**   Button und PicBox
    '********************************************


    ''' <summary>
    ''' Sub zur "Ende"-Box
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' The close box hands over to funktionen.ende_gelaende rather than closing only this form.
        funktionen.ende_gelaende()
    End Sub

    ''' <summary>
    ''' Procedure zum Betätigen der Pfeil-Box, schließt die Form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' The arrow box closes this form only.
        Me.Close()
    End Sub



    ''' <summary>
    ''' Procedure zum Berechnen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>-</remarks>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Variablendefinition
        Dim rendite, anlagesumme, endkapital As Double
        ' There is one nominal rate per year, seven years in all. Each is applied in turn in the
        ' calculation below.
        Dim jahr1, jahr2, jahr3, jahr4, jahr5, jahr6, jahr7 As Double

        'Eingaben=Felder leer ?!
        If Trim(TextBox1.Text) = "" Then
            ' Only emptiness is checked here, one field at a time in order. The first empty field
            ' is marked Silver and focused, and nothing is calculated. Numeric and sign checks
            ' happen in the Leave handlers.
            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
            Exit Sub
        ElseIf Trim(Jahr_1_Nominalzins.Text) = "" Then
            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            Jahr_1_Nominalzins.BackColor = Color.Silver
            Jahr_1_Nominalzins.Focus()
            Exit Sub
        ElseIf Trim(Jahr_2_Nominalzins.Text) = "" Then
            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            Jahr_2_Nominalzins.BackColor = Color.Silver
            Jahr_2_Nominalzins.Focus()
            Exit Sub
        ElseIf Trim(Jahr_3_Nominalzins.Text) = "" Then
            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            Jahr_3_Nominalzins.BackColor = Color.Silver
            Jahr_3_Nominalzins.Focus()
            Exit Sub
        ElseIf Trim(Jahr_4_Nominalzins.Text) = "" Then
            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            Jahr_4_Nominalzins.BackColor = Color.Silver
            Jahr_4_Nominalzins.Focus()
            Exit Sub
        ElseIf Trim(Jahr_5_Nominalzins.Text) = "" Then
            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            Jahr_5_Nominalzins.BackColor = Color.Silver
            Jahr_5_Nominalzins.Focus()
            Exit Sub
        ElseIf Trim(Jahr_6_Nominalzins.Text) = "" Then
            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            Jahr_6_Nominalzins.BackColor = Color.Silver
            Jahr_6_Nominalzins.Focus()
            Exit Sub
        ElseIf Trim(Jahr_7_Nominalzins.Text) = "" Then
            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            Jahr_7_Nominalzins.BackColor = Color.Silver
            Jahr_7_Nominalzins.Focus()
            Exit Sub
        Else

            '   Wertzuweisung

            anlagesumme = CDbl(TextBox1.Text)

            ' The rate fields have already been rewritten by Nominalzins_Leave, and TextBox1
            ' carries group separators from TextBox1_Leave. CDbl reads these back with the current
            ' culture.
            jahr1 = CDbl(Jahr_1_Nominalzins.Text)
            jahr2 = CDbl(Jahr_2_Nominalzins.Text)
            jahr3 = CDbl(Jahr_3_Nominalzins.Text)
            jahr4 = CDbl(Jahr_4_Nominalzins.Text)
            jahr5 = CDbl(Jahr_5_Nominalzins.Text)
            jahr6 = CDbl(Jahr_6_Nominalzins.Text)
            jahr7 = CDbl(Jahr_7_Nominalzins.Text)

            endkapital = 0 : rendite = 0

            '   Endkapitalberechnung
            endkapital = funktionen.endkapital_einmal(anlagesumme, 12, jahr1, 4)
            ' The result of each call is the input of the next call. So the rate for year n works
            ' on the capital left after years 1 to n−1, and the seven years compound in this
            ' order.
            endkapital = funktionen.endkapital_einmal(endkapital, 12, jahr2, 4)
            endkapital = funktionen.endkapital_einmal(endkapital, 12, jahr3, 4)
            endkapital = funktionen.endkapital_einmal(endkapital, 12, jahr4, 4)
            endkapital = funktionen.endkapital_einmal(endkapital, 12, jahr5, 4)
            endkapital = funktionen.endkapital_einmal(endkapital, 12, jahr6, 4)
            endkapital = funktionen.endkapital_einmal(endkapital, 12, jahr7, 4)

            ' The span 84 equals seven times the 12 passed in each yearly call. The whole period
            ' is measured from the starting sum to the final capital.
            rendite = funktionen.zinssatz_einmal(anlagesumme, endkapital, 84, 4)

            'Werte in die Ausgabefelder eintragen
            TextBox4.Text = Format(endkapital, "#,##0.00")
            ' The final capital is shown with group separators and two decimals. The yield is
            ' shown with three decimals.
            TextBox10.Text = Format(rendite, "0.000")
            'Hintergrund nach Berechnung NOrmal (Weiß)
            TextBox1.BackColor = Color.AliceBlue
            ' After a successful run, every input is reset to AliceBlue. This clears any Silver
            ' marker left by an earlier failed check.
            Jahr_1_Nominalzins.BackColor = Color.AliceBlue
            Jahr_2_Nominalzins.BackColor = Color.AliceBlue
            Jahr_3_Nominalzins.BackColor = Color.AliceBlue
            Jahr_4_Nominalzins.BackColor = Color.AliceBlue
            Jahr_5_Nominalzins.BackColor = Color.AliceBlue
            Jahr_6_Nominalzins.BackColor = Color.AliceBlue
            Jahr_7_Nominalzins.BackColor = Color.AliceBlue

        End If

    End Sub

    '********************************************
    '**    Value leave
    '********************************************


    ''' <summary>
    ''' Procedure für TextBox1
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>-</remarks>
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave

        'Eingaben auf Plausibilität prüfen
        If Trim(TextBox1.Text) = "" Then
            ' The checks run in this order: empty, then numeric through funktionen.pruef_auf_num
            ' with argument 2, then negative. Zero passes. On any failure, Focus returns the
            ' cursor to this field.
            MsgBox("Bitte die Anlagesumme eingeben !", MsgBoxStyle.Critical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
            Exit Sub
        ElseIf funktionen.pruef_auf_num(TextBox1.Text, 2) = False Then
            ' A failed numeric check returns before CDbl is ever applied to the text.
            MsgBox("Bitte nummerische Werte eingeben !", MsgBoxStyle.Critical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
            Exit Sub
        ElseIf CDbl(TextBox1.Text) < 0 Then
            ' A negative starting sum is rejected. Anything accepted is rewritten as "#,##0.00",
            ' so 1234.5 becomes 1.234,50 under a German culture.
            MsgBox("Bitte sinnvolle Werte eingeben !", MsgBoxStyle.Critical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
            Exit Sub
        Else
            'Daten umwandeln
            TextBox1.Text = Format(CDbl(TextBox1.Text), "#,##0.00")
            'Hintergrund nach Berechnung NOrmal (Weiß)
            TextBox1.BackColor = Color.AliceBlue
        End If

    End Sub

    ''' <summary>
    ''' Sub, um alle Nominalzins-Felder abzufangen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Nominalzins_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Jahr_7_Nominalzins.Leave, _
                               Jahr_6_Nominalzins.Leave, Jahr_5_Nominalzins.Leave, Jahr_4_Nominalzins.Leave, Jahr_3_Nominalzins.Leave, _
                               Jahr_2_Nominalzins.Leave, Jahr_1_Nominalzins.Leave

        ' One handler serves all seven rate fields. It builds the field label for the empty-field
        ' message from the control name.
        Dim tmp_string_name As String = ""
        Dim tmp_textbox As System.Windows.Forms.TextBox
        ' Each control listed in Handles is cast to TextBox. Its text and colour are then changed
        ' through that reference.
        tmp_textbox = CType(sender, System.Windows.Forms.TextBox)

        ' This takes the single character at position 6. For "Jahr_3_Nominalzins" that is "3", so
        ' it relies on the year being one digit.
        tmp_string_name = Mid(tmp_textbox.Name, 6, 1) & ". "
        tmp_string_name = tmp_string_name & Mid(tmp_textbox.Name, 1, 4) & " "
        ' From position 8 onward the name gives "Nominalzins". The finished label reads "3. Jahr
        ' Nominalzins".
        tmp_string_name = tmp_string_name & Mid(tmp_textbox.Name, 8)

        'Eingaben auf Plausibilität prüfen
        If Trim(tmp_textbox.Text) = "" Then
            ' The message names the field through the label built above.
            MsgBox("Bitte geben Sie einen Wert für " & tmp_string_name & " ein !", MsgBoxStyle.Critical)
            tmp_textbox.BackColor = Color.Silver
            tmp_textbox.Focus()
            Exit Sub
        ElseIf funktionen.pruef_auf_num(tmp_textbox.Text, 2) = False Then
            ' The same numeric test as for the starting sum is used, with argument 2.
            MsgBox("Bitte geben Sie nummerische Werte ein !", MsgBoxStyle.Critical)
            tmp_textbox.BackColor = Color.Silver
            tmp_textbox.Focus()
            Exit Sub
        ElseIf CDbl(tmp_textbox.Text) < 0 Then
            ' Negative rates are rejected and zero is accepted. An accepted rate is rewritten with
            ' three decimals, so 2.5 becomes 2.500 in an English culture.
            MsgBox("Bitte geben Sie sinnvolle Werte ein !", MsgBoxStyle.Critical)
            tmp_textbox.BackColor = Color.Silver
            tmp_textbox.Focus()
            Exit Sub
        Else
            'Daten umwandeln
            tmp_textbox.Text = Format(CDbl(tmp_textbox.Text), "0.000")
            'Hintergrund nach Berechnung NOrmal (Weiß)
            tmp_textbox.BackColor = Color.AliceBlue
        End If
    End Sub

End Class
