' Solves one of four loan exercises on a single form, chosen by the value of parameter when the
' form loads. The Load handler shows the exercise text and decides which boxes are inputs and
' which are results, marking result boxes DarkSeaGreen and making read-only ones skip the tab
' order. The Leave handlers check each input as the user leaves it, marking bad entries Silver and
' pulling focus back, and reformatting good ones in AliceBlue. Button1 reads the boxes, converts
' years and months into a month count, and passes the figures to rechne_annuitaet, laufzeit_kredit
' or restschuld_kredit depending on the mode.
Imports was.util
Public Class kredite_darlehen_und_hypotheken

    Private Sub kredite_darlehen_und_hypotheken_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The Select has no Case Else, so any value of parameter other than 1 to 4 leaves the form
        ' in its designer layout with no exercise text.
        Select Case parameter
            Case 1
                ' Tilungsrechnung – Laufzeit gesucht
                TextBox4.Visible = False
                ' TextBox6 (repayment rate) is an output in this mode, so it is read-only and
                ' skipped by Tab, and TextBox6_Leave exits at once because of the ReadOnly flag.
                TextBox6.ReadOnly = True
                TextBox6.TabStop = False
                Label5.Visible = False
                Label1.Text = Chr(13) + "Tilgungsrechnung – Laufzeit gesucht:" + Chr(13) + Chr(13) _
                    + "Tante Ernas Bruder ist Geschäftsmann. Er möchte einen Kredit über 600.000 Euro zu 6,25% Zins aufnehmen und diesen innerhalb von 8 Jahren vollständig zurückbezahlen." + Chr(13) + Chr(13) _
                    + "Wie hoch ist seine Annuität, also seine Zins- und Tilgungsbelastung pro Jahr?"
                TextBox6.BackColor = Color.DarkSeaGreen
                TextBox7.BackColor = Color.DarkSeaGreen

            Case 2
                ' Tilungsrechnung – Darlehens- bzw. Hypothekenkosten gesucht
                Label5.Text = " Gesamtbetrag an Raten der Hypothek"
                ' TextBox4 is kept visible here because Button1 writes the total of all payments
                ' into it for this mode.
                TextBox6.ReadOnly = True
                TextBox6.TabStop = False
                Label1.Text = Chr(13) + "Tilgungsrechnung – Darlehens- bzw. Hypothekenkosten gesucht:" + Chr(13) + Chr(13) _
                    + "Diesmal fragt Tante Ernas Schwester sie um Rat. Sie möchte sich ein Häuschen für 250.000 Euro kaufen, das Sie in 25 Jahren abbezahlen möchte. Die Bank verlangt einen Hypothekenzins von 7,25% pro Jahr." + Chr(13) + Chr(13) _
                    + "Die Frage ist nun, wie hoch ist die Zins- und Tilgungsrate pro Jahr (Annuität) und wie viel muss sie insgesamt an die Bank zurück bezahlen ?"
                TextBox6.BackColor = Color.DarkSeaGreen
                TextBox7.BackColor = Color.DarkSeaGreen
                TextBox4.BackColor = Color.DarkSeaGreen

            Case 3
                ' Tilungsrechnung – Laufzeit und jährliche Belastung gesucht
                TextBox3.ReadOnly = True
                TextBox3.TabStop = False
                TextBox5.ReadOnly = True
                TextBox5.TabStop = False
                TextBox4.Visible = False
                Label5.Visible = False

                Label1.Text = Chr(13) + "Tilgungsrechnung – Laufzeit und jährliche Belastung gesucht:" + Chr(13) + Chr(13) _
                    + "Eine Freundin von Tante Erna möchte sich eine Wohnung kaufen. Sie möchte gerne wissen, wie hoch ihre jährliche Annuität (Zins und Tilgung) ist und wie lange sie die Hypothek abbezahlen muss." + Chr(13) + Chr(13) _
                    + "Sie benötigt eine Hypothek über 180.000 Euro und die Bank verlangt dafür einen Zins von 5,75%. Als Tilgung würde sie 1,75% vereinbaren."
                TextBox3.BackColor = Color.DarkSeaGreen
                TextBox5.BackColor = Color.DarkSeaGreen
                TextBox7.BackColor = Color.DarkSeaGreen

            ' Every input stays editable in this mode, including term and repayment rate; only the
            ' annuity and remaining debt boxes are marked as results.
            Case 4
                ' Restschuld gesucht
                Label1.Text = Chr(13) + "Tilgungsrechnung – Restschuld gesucht:" + Chr(13) + Chr(13) _
                + "Tante Erna muss jetzt richtig zum Rechengenie werden, denn Ihre Freundin möchte jetzt noch gerne wissen, wie hoch Ihre Restschuld im 10. Jahr für die folgende Hypothek ist:" + Chr(13) + Chr(13) _
                + "Sie hat eine Hypothek über 180.000 Euro und die Bank verlangt dafür einen Zins von 5,75%. Als Tilgung hat sie 1,75% vereinbart. Im 10. Jahr würde sie das Darlehen gerne komplett ablösen."
                TextBox7.BackColor = Color.DarkSeaGreen
                TextBox4.BackColor = Color.DarkSeaGreen

        End Select
    End Sub

    Private Sub kredite_darlehen_und_hypotheken_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Summenpanel platzieren und Hintergrund anpassen
        Dim bildbreite As Integer = Me.Width / 2
        ' The 34 pixels are taken off the height before halving, so the panel is centred on the
        ' form height less that strip.
        Dim bildhoehe As Integer = (Me.Height - 34) / 2
        Panel1.Location = New Point(bildbreite - Panel1.Width / 2, bildhoehe - Panel1.Height / 2)
        ' The background is redrawn at the new form size on every resize, not only when the form
        ' first appears.
        hintergrund_setzen(Hintergrund, Me.Width, Me.Height)
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ende_gelaende()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Closes only this form and returns to whatever opened it, unlike PictureBox2.
        Me.Close()
    End Sub

    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        ' Each check sets Focus back to the box, so the user cannot leave the loan amount until it
        ' is filled, numeric and not negative.
        If Trim(TextBox1.Text) = "" Then
            MsgBox("Bitte die Höhe des Kredits eintragen !", MsgBoxStyle.Critical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
        ElseIf Not pruef_auf_num(TextBox1.Text, 2) Then
            MsgBox("Bitte nur Zahlenwerte, ohne Währungskennzeichen !")
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
        ElseIf CDbl(TextBox1.Text) < 0 Then
            MsgBox("Negativer Kredit !")
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
        Else
            ' Reformatting uses the current culture's separators, so the text read again later by
            ' CDbl is the formatted number.
            TextBox1.Text = Format(CDbl(TextBox1.Text), "#,##0.00")
            TextBox1.BackColor = Color.AliceBlue
        End If
    End Sub

    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        If Trim(TextBox2.Text) = "" Then
            MsgBox("Bitte Zinssatz eintragen !", MsgBoxStyle.Critical)
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
        ElseIf Not pruef_auf_num(TextBox2.Text, 2) Then
            MsgBox("Bitte nur Zahlenwerte!")
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
        ElseIf CDbl(TextBox2.Text) < 0 Then
            MsgBox("Negativer Zinssatz !")
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
        Else
            ' The rate keeps three decimals, so a value such as 6.25 shows as 6.250.
            TextBox2.Text = Format(CDbl(TextBox2.Text), "#,##0.000")
            TextBox2.BackColor = Color.AliceBlue
        End If
    End Sub

    Private Sub TextBox6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.Leave
        ' In modes 1 and 2 this box only shows a computed value, so there is nothing to validate.
        If TextBox6.ReadOnly = True Then
            Exit Sub
        End If
        If Trim(TextBox6.Text) = "" Then
            MsgBox("Bitte Tilgungssatz eintragen !", MsgBoxStyle.Critical)
            TextBox6.BackColor = Color.Silver
            TextBox6.Focus()
        ElseIf Not pruef_auf_num(TextBox6.Text, 2) Then
            MsgBox("Bitte nur Zahlenwerte!")
            TextBox6.BackColor = Color.Silver
            TextBox6.Focus()
        ElseIf CDbl(TextBox6.Text) < 0 Then
            MsgBox("Negativer Tilgungssatz!")
            TextBox6.BackColor = Color.Silver
            TextBox6.Focus()
        Else
            TextBox6.Text = Format(CDbl(TextBox6.Text), "#,##0.000")
            TextBox6.BackColor = Color.AliceBlue
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both the years box and the months box, and each time it checks the pair
    ''' together.
    ''' </summary>
    Private Sub TextBox5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.Leave, TextBox3.Leave
        If TextBox5.ReadOnly = True Then
            Exit Sub
        End If
        ' Only both boxes empty counts as a missing term; a single empty box is taken as zero in
        ' the next steps.
        If Trim(TextBox3.Text) = "" And Trim(TextBox5.Text) = "" Then
            MsgBox("Bitte die Laufzeit eintragen !", MsgBoxStyle.Critical)
            TextBox3.BackColor = Color.Silver
            TextBox5.BackColor = Color.Silver
            TextBox3.Focus()
        Else
            If Trim(TextBox3.Text) = "" Then
                ' Writing "0" into an empty half makes sure the later CInt calls in Button1 get a
                ' number from both boxes.
                TextBox3.Text = "0"
            End If
            If Trim(TextBox5.Text) = "" Then
                TextBox5.Text = "0"
            End If

            If Not pruef_auf_num(TextBox3.Text, 1) Then
                MsgBox("Bitte sinnvolle Eingaben !")
                TextBox3.BackColor = Color.Silver
                TextBox3.Focus()
            ElseIf Not pruef_auf_num(TextBox5.Text, 1) Then
                MsgBox("Bitte sinnvolle Eingaben !")
                TextBox5.BackColor = Color.Silver
                TextBox5.Focus()
            Else
                ' The term shows as whole numbers, so a fractional entry is rounded for display.
                TextBox3.Text = Format(CDbl(TextBox3.Text), "#,##0")
                TextBox5.Text = Format(CDbl(TextBox5.Text), "#,##0")
                TextBox3.BackColor = Color.AliceBlue
                TextBox5.BackColor = Color.AliceBlue
            End If
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        'Annuität
        Dim annuitaet As Double
        Dim annuitaet2 As Double
        Dim tilgungssatz As Double
        'Laufzeit
        Dim laufzeit As Integer

        ' Button1 rechecks only whether amount and rate are empty, relying on the Leave handlers
        ' for the numeric checks, and then branches on parameter.
        If Trim(TextBox1.Text) = "" Then
            MsgBox("Bitte die Höhe des Kredits eintragen !", MsgBoxStyle.Critical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()
        ElseIf Trim(TextBox2.Text) = "" Then
            MsgBox("Bitte die Höhe des Zinssatzes eintragen !", MsgBoxStyle.Critical)
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()
        Else
            Dim kreditbetrag As Double = CDbl(TextBox1.Text)
            Dim zinssatz As Double = CDbl(TextBox2.Text)
            'Restschuld Tilgung
            Dim restschuld As Double = 0
            'Annuität
            annuitaet = 0
            annuitaet2 = 0
            'Laufzeit
            laufzeit = 0
            tilgungssatz = 0

            Select Case parameter
                Case 1
                    ' Tilungsrechnung – Laufzeit gesucht
                    ' kreditbetrag,  zinssatz, laufzeit , annuitaet

                    If Trim(TextBox3.Text) = "" And Trim(TextBox5.Text) = "" Then
                        MsgBox("Bitte die Laufzeit eintragen !", MsgBoxStyle.Critical)
                        TextBox3.BackColor = Color.Silver
                        TextBox5.BackColor = Color.Silver
                        TextBox3.Focus()
                    Else
                        ' The term is counted in months: 8 years and 0 months give 8 * 12 + 0 =
                        ' 96.
                        laufzeit = CInt(TextBox3.Text) * 12 + CInt(TextBox5.Text)
                        ' This is the four-argument form of rechne_annuitaet; tilgungssatz is 0
                        ' going in, and TextBox6 then shows whatever value it holds after the
                        ' call.
                        annuitaet = rechne_annuitaet(zinssatz, laufzeit, kreditbetrag, tilgungssatz)
                        TextBox7.Text = Format(annuitaet, "#,##0.00")
                        TextBox6.Text = Format(tilgungssatz, "##0.000")
                        TextBox1.BackColor = Color.AliceBlue
                        TextBox2.BackColor = Color.AliceBlue
                        TextBox3.BackColor = Color.AliceBlue
                        TextBox4.BackColor = Color.AliceBlue
                        TextBox5.BackColor = Color.AliceBlue
                    End If

                Case 2
                    ' Tilungsrechnung – Darlehens- bzw. Hypothekenkosten gesucht
                    ' kreditbetrag,   zinssatz, laufzeit      -> annuitaet  , restschuld
                    If Trim(TextBox3.Text) = "" And Trim(TextBox5.Text) = "" Then
                        MsgBox("Bitte die Laufzeit eintragen !", MsgBoxStyle.Critical)
                        TextBox3.BackColor = Color.Silver
                        TextBox5.BackColor = Color.Silver
                        TextBox3.Focus()
                    Else
                        laufzeit = CInt(TextBox3.Text) * 12 + CInt(TextBox5.Text)
                        annuitaet = rechne_annuitaet(zinssatz, laufzeit, kreditbetrag, tilgungssatz)
                        TextBox7.Text = Format(annuitaet, "#,##0.00")
                        TextBox6.Text = Format(tilgungssatz, "##0.000")
                        ' The total paid is the annual annuity spread over the months: for 25
                        ' years (300 months) and an annuity of 22,000 this gives 22,000 / 12 * 300
                        ' = 550,000.
                        TextBox4.Text = Format((annuitaet / 12) * (laufzeit), "#,##0.00")
                        TextBox1.BackColor = Color.AliceBlue
                        TextBox2.BackColor = Color.AliceBlue
                        TextBox3.BackColor = Color.AliceBlue
                        TextBox5.BackColor = Color.AliceBlue
                    End If

                Case 3
                    ' Tilungsrechnung – Laufzeit und jährliche Belastung gesucht
                    ' kreditbetrag, zinssatz, tilgungssatz -> annuitaet, laufzeit

                    If Trim(TextBox6.Text) = "" Then
                        MsgBox("Bitte die Tilgung eintragen !", MsgBoxStyle.Critical)
                        TextBox6.BackColor = Color.Silver
                        TextBox6.Focus()
                    Else
                        ' Here the repayment rate is an input, and the three-argument form of
                        ' rechne_annuitaet computes the annuity from rate, repayment rate and
                        ' amount.
                        tilgungssatz = CDbl(TextBox6.Text)
                        annuitaet = rechne_annuitaet(zinssatz, tilgungssatz, kreditbetrag)
                        TextBox7.Text = Format(annuitaet, "#,##0.00")
                        ' The annuity just computed is passed on to laufzeit_kredit, so the term
                        ' depends on the rounded rate values typed into the boxes.
                        laufzeit = laufzeit_kredit(annuitaet, kreditbetrag, zinssatz)

                        ' A term of 0 is taken as no result: the handler leaves without filling
                        ' the term boxes or resetting any colours.
                        If laufzeit = 0 Then
                            Exit Sub
                        Else
                            ' Months are split back into years and the remainder: 317 months give
                            ' (317 - 5) / 12 = 26 years and 5 months.
                            TextBox3.Text = Format((laufzeit - (laufzeit Mod 12)) / 12, "")
                            TextBox5.Text = Format(laufzeit Mod 12, "")
                        End If
                        TextBox1.BackColor = Color.AliceBlue
                        TextBox2.BackColor = Color.AliceBlue
                        TextBox4.BackColor = Color.AliceBlue
                        TextBox6.BackColor = Color.AliceBlue
                    End If

                Case 4
                    ' Restschuld gesucht
                    'kreditbetrag, zinssatz, annutaet laufzeit
                    'tilgungssatz wird eingegeben

                    If Trim(TextBox3.Text) = "" And Trim(TextBox5.Text) = "" Then
                        MsgBox("Bitte die Laufzeit eintragen !", MsgBoxStyle.Critical)
                        TextBox3.BackColor = Color.Silver
                        TextBox5.BackColor = Color.Silver
                        TextBox3.Focus()

                    ElseIf Trim(TextBox6.Text) = "" Then
                        MsgBox("Bitte die Tilgung eintragen !", MsgBoxStyle.Critical)
                        TextBox6.BackColor = Color.Silver
                        TextBox6.Focus()
                    Else
                        ' Term and repayment rate are both inputs here; the annuity comes from the
                        ' repayment rate, and the term only sets how far restschuld_kredit runs.
                        laufzeit = CInt(TextBox3.Text) * 12 + CInt(TextBox5.Text)
                        tilgungssatz = CDbl(TextBox6.Text)

                        annuitaet = rechne_annuitaet(zinssatz, tilgungssatz, kreditbetrag)
                        TextBox7.Text = Format(annuitaet, "#,##0.00")

                        restschuld = restschuld_kredit(kreditbetrag, zinssatz, annuitaet, laufzeit)
                        ' A negative remaining debt is refused with a message; TextBox4 is then
                        ' cleared and the term stays marked.
                        If restschuld >= 0 Then
                            TextBox4.Text = Format(restschuld, "#,##0.00")
                        Else
                            MsgBox("Die Berechnug ist so nicht möglich, weil die Restschuld kleiner Null wäre. Bitte setzen Sie die Laufzeit herunter")
                            TextBox4.Text = ""
                            TextBox3.Focus()
                            TextBox3.BackColor = Color.Silver
                        End If

                        TextBox1.BackColor = Color.AliceBlue
                        TextBox2.BackColor = Color.AliceBlue
                        ' On a negative result TextBox3 is left Silver from the branch above, so
                        ' the term stays marked for correction while the other inputs are reset.
                        If restschuld >= 0 Then TextBox3.BackColor = Color.AliceBlue
                        TextBox5.BackColor = Color.AliceBlue
                        TextBox6.BackColor = Color.AliceBlue
                    End If
            End Select

        End If
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        'Video starten
        video_anzeigen("te-kredite-darlehen-hypotheken.exe")
    End Sub

End Class
