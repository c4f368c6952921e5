''' <summary>
''' Form that combines a one-time deposit with a monthly savings plan and shows the final balance of
''' each and their sum. Button1_Click drives the flow: it runs the field checks in a fixed order,
''' stops at the first one that fails, reads the reformatted texts back as numbers, turns years and
''' months into a month count and picks a mode number from four radio buttons. The savings plan and
''' the deposit are then computed by funktionen.endkapital_monatlich and
''' funktionen.endkapital_einmal, which get the same mode and duration. The resize handler keeps the
''' input panel centred and rescales the background, and the two picture boxes either close this
''' form or call funktionen.ende_gelaende.
''' </summary>
Public Class einmalanlage_und_sparplan
    ' investitionsrechner(Anlage - Typ2) --- setzt inv = 0 (Einmalanlage berechnen)
    '                                    --- setzt inv = 1 (Sparplan berechnen)
    '                                    --- setzt inv = 2 (Kombination berechnen)
    Private Sub einmalanlage_und_sparplan_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' The divisions below yield Double values that VB rounds to whole pixels when assigned to
        ' these Integers, e.g. a width of 801 gives 400.5, stored as 400.
        Dim hälfte_breite, hälfte_hoehe, adj_hoehe As Integer

        adj_hoehe = Me.Height - 34 ' aufgrund der Titelleiste des Formular-Fensters !!!
        hälfte_breite = Me.Width / 2
        hälfte_hoehe = adj_hoehe / 2

        ' Centres Panel1 in the usable area: with Height 634 the usable height is 600 and half is
        ' 300, so a 200-pixel-high panel gets y = 300 - 100 = 200.
        Panel1.Location = New Point(hälfte_breite - Panel1.Width / 2, hälfte_hoehe - Panel1.Height / 2)

        ' Hintergrund skalieren
        funktionen.hintergrund_setzen(Hintergrund, Me.Width, Me.Height)
    End Sub
    ''' <summary>
    ''' Delegates to funktionen.ende_gelaende, unlike PictureBox1, which only closes this form.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        funktionen.ende_gelaende()
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Validates the monthly savings rate. Each failure shows a message, marks the box Silver,
    ''' focuses it and returns False. Only an entry that is non-empty, passes pruef_auf_num and is
    ''' not negative is rewritten with two decimals and grouping and returns True, e.g. 1234.5
    ''' becomes 1,234.50 under an English culture.
    ''' </summary>
    Private Function tb7_chk() As Boolean
        Dim plausi_ok As Boolean = False

        If Trim(TextBox7.Text) = "" Then
            MsgBox("Bitte geben Sie die monatliche Sparrate ein !", MsgBoxStyle.Critical)
            TextBox7.BackColor = Color.Silver
            TextBox7.Focus()
        Else
            If funktionen.pruef_auf_num(TextBox7.Text, 2) = False Then ' Nur numerische Werte mit Kommata erlauben !
                MsgBox("Bitte nummerische Werte eingeben !", MsgBoxStyle.Critical)
                TextBox7.BackColor = Color.Silver
                TextBox7.Focus()
            Else
                ' The text is converted implicitly to a number for this comparison, so zero itself
                ' is accepted.
                If TextBox7.Text < 0 Then
                    MsgBox("Bitte geben Sie sinnvolle Werte ein !", MsgBoxStyle.Critical)
                    TextBox7.BackColor = Color.Silver
                    TextBox7.Focus()
                Else
                    TextBox7.Text = Format(CDbl(TextBox7.Text), "#,##0.00")
                    TextBox7.BackColor = Color.AliceBlue
                    plausi_ok = True
                End If
            End If
        End If
        Return plausi_ok
    End Function
    ''' <summary>
    ''' Same pattern as tb7_chk for the savings plan interest rate, except that the accepted value
    ''' is rewritten with three decimals, e.g. 3.5 becomes 3.500.
    ''' </summary>
    Private Function tb6_chk() As Boolean
        Dim plausi_ok As Boolean = False

        If Trim(TextBox6.Text) = "" Then
            MsgBox("Bitte geben Sie den Zinssatz des Sparvertrages ein !", MsgBoxStyle.Critical)
            TextBox6.BackColor = Color.Silver
            TextBox6.Focus()
        Else
            If funktionen.pruef_auf_num(TextBox6.Text, 2) = False Then ' Nur numerische Werte mit Kommata erlauben !
                MsgBox("Bitte nummerische Werte eingeben !", MsgBoxStyle.Critical)
                TextBox6.BackColor = Color.Silver
                TextBox6.Focus()
            Else
                If TextBox6.Text < 0 Then
                    MsgBox("Bitte geben Sie sinnvolle Werte ein !", MsgBoxStyle.Critical)
                    TextBox6.BackColor = Color.Silver
                    TextBox6.Focus()
                Else
                    TextBox6.Text = Format(CDbl(TextBox6.Text), "0.000")
                    TextBox6.BackColor = Color.AliceBlue
                    plausi_ok = True
                End If
            End If
        End If
        Return plausi_ok
    End Function
    ''' <summary>
    ''' Same checks for the starting capital of the one-time deposit; a value of 0 passes.
    ''' </summary>
    Private Function tb1_chk() As Boolean
        Dim plausi_ok As Boolean = False

        If Trim(TextBox1.Text) = "" Then
            MsgBox("Bitte geben Sie das Anfangskapital der Einmalanlage ein !", MsgBoxStyle.Critical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
        Else
            If funktionen.pruef_auf_num(TextBox1.Text, 2) = False Then ' Nur numerische Werte mit Kommata erlauben !
                MsgBox("Bitte nummerische Werte eingeben !", MsgBoxStyle.Critical)
                TextBox1.BackColor = Color.Silver
                TextBox1.Focus()
            Else
                If TextBox1.Text < 0 Then
                    MsgBox("Bitte geben Sie sinnvolle Werte ein !", MsgBoxStyle.Critical)
                    TextBox1.BackColor = Color.Silver
                    TextBox1.Focus()
                Else
                    TextBox1.Text = Format(CDbl(TextBox1.Text), "#,##0.00")
                    TextBox1.BackColor = Color.AliceBlue
                    plausi_ok = True
                End If
            End If
        End If
        Return plausi_ok
    End Function
    ''' <summary>
    ''' Same checks for the deposit's interest rate, formatted with three decimals like tb6_chk.
    ''' </summary>
    Private Function tb2_chk() As Boolean
        Dim plausi_ok As Boolean = False

        If Trim(TextBox2.Text) = "" Then
            MsgBox("Bitte geben Sie den Zinssatz für die Einmalanlage ein !", MsgBoxStyle.Critical)
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
        Else
            If funktionen.pruef_auf_num(TextBox2.Text, 2) = False Then ' Nur numerische Werte mit Kommata erlauben !
                MsgBox("Bitte nummerische Werte eingeben !", MsgBoxStyle.Critical)
                TextBox2.BackColor = Color.Silver
                TextBox2.Focus()
            Else
                If TextBox2.Text < 0 Then
                    MsgBox("Bitte geben Sie sinnvolle Werte ein !", MsgBoxStyle.Critical)
                    TextBox2.BackColor = Color.Silver
                    TextBox2.Focus()
                Else
                    TextBox2.Text = Format(CDbl(TextBox2.Text), "0.000")
                    TextBox2.BackColor = Color.AliceBlue
                    plausi_ok = True
                End If
            End If
        End If
        Return plausi_ok
    End Function
    ''' <summary>
    ''' Validates the duration, split into years (TextBox3) and months (TextBox5). It fails only
    ''' when both are empty; a single empty box is filled with 0 before the numeric checks, so 2
    ''' years with empty months become 2 and 0.
    ''' </summary>
    Private Function tb3_chk() As Boolean
        ' < 1 Jahr und Monate no Null --> weiter
        ' > 1 Jahr - Jahr und Monate Welt in Ordnung

        Dim plausi_ok As Boolean = False

        If Trim(TextBox3.Text) = "" And Trim(TextBox5.Text) = "" Then ' Eingebe prüfen
            MsgBox("Bitte geben Sie die Laufzeit ein !", MsgBoxStyle.Critical)
            TextBox3.BackColor = Color.Silver
            TextBox5.BackColor = Color.Silver
            TextBox3.Focus()
        Else
            If Trim(TextBox3.Text) = "" Then
                TextBox3.Text = "0"
            End If
            If Trim(TextBox5.Text) = "" Then
                TextBox5.Text = "0"
            End If
            ' Both duration fields use mode 1 of pruef_auf_num, while the amount and rate fields
            ' use mode 2.
            If funktionen.pruef_auf_num(TextBox3.Text, 1) = False Then
                MsgBox("Bitte nummerische Werte eingeben !", MsgBoxStyle.Critical)
                TextBox3.BackColor = Color.Silver
                TextBox3.Focus()
            Else
                If funktionen.pruef_auf_num(TextBox5.Text, 1) = False Then
                    MsgBox("Bitte nummerische Werte eingeben !", MsgBoxStyle.Critical)
                    TextBox5.BackColor = Color.Silver
                    TextBox5.Focus()
                Else
                    If TextBox3.Text < 0 Then
                        MsgBox("Bitte geben Sie sinnvolle Werte ein !", MsgBoxStyle.Critical)
                        TextBox3.BackColor = Color.Silver
                        TextBox3.Focus()
                    Else
                        If TextBox5.Text < 0 Then
                            MsgBox("Bitte geben Sie sinnvolle Werte ein !", MsgBoxStyle.Critical)
                            TextBox5.BackColor = Color.Silver
                            TextBox5.Focus()
                        Else
                            ' No upper bound on months is enforced, so 1 year and 14 months is
                            ' accepted and later counts as 26 months.
                            TextBox3.BackColor = Color.AliceBlue
                            TextBox5.BackColor = Color.AliceBlue
                            plausi_ok = True ' alles klar ?
                        End If
                    End If
                End If
            End If
        End If

        Return plausi_ok
    End Function
    ''' <summary>
    ''' Runs the checks in the order rate, savings interest, duration, deposit, deposit interest.
    ''' Each check focuses its own box, so stopping at the first failure leaves the cursor on the
    ''' first bad field and shows only one message.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim einmalanlage, zinssatz_einmalanlage As Double ' Parameter für die Einmalanlage
        Dim sparrate, zinssatz_sparvertrag As Double ' Parameter für den Sparvertrag
        Dim endkapital_risikofrei As Double ' Kapital in der "Konserve" (Einmalanlage)
        Dim endkapital_sparvertrag As Double ' Kapital des Sparvertrages
        Dim endguthaben As Double ' Endguthaben beider Anlagen

        Dim laufzeit As Integer ' Laufzeit in Monaten
        Dim num As Integer ' Index ---> ( ein Schreibkompromiss - nicht so lang ;-) )


        ' An invalid savings rate leads into the empty branch, so the method ends without
        ' computing anything or touching the result boxes.
        If tb7_chk() = False Then ' Monatliche Sparrate (ohne gültige Sparrate wird nichts berechnet)

        Else

            If tb6_chk() = False Then ' Zinssatz des Sparvertrages (der muss da sein! - sonst gibts Fehler !!!)
                Exit Sub ' Abbruch
            End If
            If tb3_chk() = False Then ' Laufzeit ( Monate oder Jahre oder beide)
                Exit Sub
            End If
            If tb1_chk() = False Then ' Einmalanlage
                Exit Sub
            End If

            If tb2_chk() = False Then ' Zinssatz der Einmalanlage
                Exit Sub
            End If

            ' Werte abfüllen
            ' Probleme wurden ausgeschaltet ( Kommas okay)
            sparrate = CDbl(TextBox7.Text) ' Monatsrate
            ' The checks rewrote these texts with grouping separators; CDbl parses them with the
            ' current culture, the same one Format used to write them.
            zinssatz_sparvertrag = CDbl(TextBox6.Text) ' Zinssatz (immer der gleiche)
            einmalanlage = CDbl(TextBox1.Text) ' anfangskapital der Einmalanlage
            zinssatz_einmalanlage = CDbl(TextBox2.Text) ' Zinssatz der Einmalanlage
            ' Berechnung der Laufzeit (in Monaten)
            laufzeit = CInt(TextBox3.Text) * 12 + CInt(TextBox5.Text) ' Monate gesamt - Prüfung vorher


            endkapital_sparvertrag = 0 ' Rücksetzen (bei jeder Berechnung)
            endkapital_risikofrei = 0  ' Rücksetzen (s.o.)
            endguthaben = 0            ' Rücksetzen (s.o.)

            ' The first checked of RadioButton8, 7 and 6 gives 1, 2 or 3; if none of them is
            ' checked the mode is 4. The same num goes to both calculations, so both parts use the
            ' same mode.
            If RadioButton8.Checked = True Then
                num = 1
            ElseIf RadioButton7.Checked = True Then
                num = 2
            ElseIf RadioButton6.Checked = True Then
                num = 3
            Else
                num = 4
            End If




            ' Berechnung der reinen Einmalanlage
            ' Berechnung des reinen Sparvertrages
            ' Gesamt Endkapital
            ' Prozedur 1 ---->  einmalanlage_und_sparplan --> parameter = inv 2 --> Kombination aus Einmalanlage und
            ' regelmäßiger Sparrate

            endkapital_sparvertrag = funktionen.endkapital_monatlich(sparrate, zinssatz_sparvertrag, num, laufzeit)
            ' The argument order differs between the two calls: here it is capital, months, rate,
            ' mode, while endkapital_monatlich takes rate, interest, mode, months.
            endkapital_risikofrei = funktionen.endkapital_einmal(einmalanlage, laufzeit, zinssatz_einmalanlage, num)
            ' Example: a plan ending at 7,500.00 and a deposit ending at 11,000.00 give a total of
            ' 18,500.00 in TextBox4.
            endguthaben = endkapital_sparvertrag + endkapital_risikofrei
            ' TextBox8 shows the savings plan result and TextBox9 the deposit result, both with
            ' two decimals and grouping.
            TextBox8.Text = Format(endkapital_sparvertrag, "#,##0.00")
            TextBox9.Text = Format(endkapital_risikofrei, "#,##0.00")
            TextBox4.Text = Format(endguthaben, "#,##0.00")

            ' Backcolor der Daten auf AliceBlue zurücksetzen
            TextBox1.BackColor = Color.AliceBlue
            ' All six inputs end AliceBlue after a successful run, matching what the checks
            ' already set.
            TextBox2.BackColor = Color.AliceBlue
            TextBox3.BackColor = Color.AliceBlue
            TextBox5.BackColor = Color.AliceBlue
            TextBox6.BackColor = Color.AliceBlue
            TextBox7.BackColor = Color.AliceBlue
        End If
    End Sub
End Class
