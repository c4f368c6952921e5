''' <summary>
''' Works out the nominal amount needed after a given time so that it still buys what an amount buys
''' today, by compounding the entered purchasing power with a yearly inflation rate over years plus
''' months. Each input box is checked when it loses focus: a rejected value shows a message, turns
''' the box silver and pulls focus back, and an accepted value turns it AliceBlue and may be
''' reformatted. Button1 checks again for empty fields, reads the boxes back as numbers and writes
''' the result to TextBox4. Resizing recentres Panel1 and passes the new size to hintergrund_setzen.
''' </summary>
Public Class kaufkraftziel_ermitteln
    Private Sub kaufkraftziel_ermitteln_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Dim mitte_bildschirm_breite,mitte_bildschirm_hoehe As Integer
        ' Assigning the division result to an Integer rounds it, so a width of 801 gives 400. The
        ' height is reduced by 34 before halving, which places the panel's centre above the true
        ' middle.
        mitte_bildschirm_breite = Me.Width / 2
        mitte_bildschirm_hoehe = (Me.Height - 34) / 2

        ' Subtracting half the panel's size from the midpoint puts the panel's centre, not its
        ' corner, at that point.
        Me.Panel1.Location = New System.Drawing.Point(mitte_bildschirm_breite - (Me.Panel1.Width) / 2, mitte_bildschirm_hoehe - (Me.Panel1.Height) / 2)


        Call hintergrund_setzen(Me.Hintergrund, Me.Width, Me.Height)
    End Sub


    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Call ende_gelaende()
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub

    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        If Trim(Me.TextBox1.Text) = "" Then
            MsgBox("Bitte geben Sie die gewünschte Kaufkraft zum Zeitpunkt ein !", MsgBoxStyle.Critical)
            Me.TextBox1.BackColor = Color.Silver
            Me.TextBox1.Focus()
        Else

            ' Only text accepted by pruef_auf_num gets as far as the sign check, so the implicit
            ' string-to-number comparison below works on text that has already passed that check.
            If pruef_auf_num(Me.TextBox1.Text, 2) = False Then
                MsgBox("Bitte nummerische Werte eingeben !", MsgBoxStyle.Critical)
                Me.TextBox1.BackColor = Color.Silver
                Me.TextBox1.Focus()
            Else


                If Me.TextBox1.Text < 0 Then
                    MsgBox("Bitte sinnvolle Werte eingeben !", MsgBoxStyle.Critical)
                    Me.TextBox1.BackColor = Color.Silver
                    Me.TextBox1.Focus()
                Else
                    ' Reformatting with group separators and two decimals changes what Button1
                    ' later converts back with an implicit conversion, so the two must stay
                    ' compatible.
                    Me.TextBox1.Text = Format(CDbl(Me.TextBox1.Text), "#,##0.00")
                    Me.TextBox1.BackColor = Color.AliceBlue
                End If
            End If
        End If

    End Sub

    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        If Trim(Me.TextBox2.Text) = "" Then
            MsgBox("Bitte geben Sie die Inflation pro Jahr ein !", MsgBoxStyle.Critical)
            Me.TextBox2.BackColor = Color.Silver
            Me.TextBox2.Focus()
        Else

            If pruef_auf_num(Me.TextBox2.Text, 2) = False Then
                MsgBox("Bitte nummerische Werte eingeben !", MsgBoxStyle.Critical)
                Me.TextBox2.BackColor = Color.Silver
                Me.TextBox2.Focus()
            Else


                If Me.TextBox2.Text < 0 Then
                    MsgBox("Bitte sinnvolle Werte eingeben !", MsgBoxStyle.Critical)
                    Me.TextBox2.BackColor = Color.Silver
                    Me.TextBox2.Focus()
                Else

                    ' Three decimals are kept for the rate, so an input of 2 becomes 2.000 before
                    ' it is used as a percentage.
                    Me.TextBox2.Text = Format(CDbl(Me.TextBox2.Text), "0.000")
                    Me.TextBox2.BackColor = Color.AliceBlue
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' One handler serves both duration boxes, so leaving either one validates both. The message
    ''' appears only when both are empty; if only one is empty, it is filled with 0, so a duration
    ''' can be given in years alone or in months alone.
    ''' </summary>
    Private Sub TextBox5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Leave, TextBox5.Leave
        If Trim(TextBox3.Text) = "" And Trim(TextBox5.Text) = "" Then
            MsgBox("Bitte geben Sie die Laufzeit ein !", MsgBoxStyle.Critical)
            Me.TextBox3.BackColor = Color.Silver
            Me.TextBox5.BackColor = Color.Silver
            Me.TextBox3.Focus()
        Else
            If Trim(TextBox3.Text) = "" Then
                Me.TextBox3.Text = "0"
            End If

            If Trim(TextBox5.Text) = "" Then
                Me.TextBox5.Text = "0"
            End If

            ' The years box is checked first, and any failure stops at the first bad box, so only
            ' one message appears and focus moves to one box at a time.
            If pruef_auf_num(TextBox3.Text, 1) = False Then
                MsgBox("Bitte nummerische Werte eingeben !", MsgBoxStyle.Critical)
                Me.TextBox3.BackColor = Color.Silver
                Me.TextBox3.Focus()
            Else

                If pruef_auf_num(TextBox5.Text, 1) = False Then
                    MsgBox("Bitte nummerische Werte eingeben !", MsgBoxStyle.Critical)
                    Me.TextBox5.BackColor = Color.Silver
                    Me.TextBox5.Focus()
                Else

                    If TextBox3.Text < 0 Then
                        MsgBox("Bitte geben Sie sinnvolle Werte ein !", MsgBoxStyle.Critical)
                        Me.TextBox3.BackColor = Color.Silver
                        Me.TextBox3.Focus()
                    Else
                        If TextBox5.Text < 0 Then
                            MsgBox("Bitte geben Sie sinnvolle Werte ein !", MsgBoxStyle.Critical)
                            Me.TextBox5.BackColor = Color.Silver
                            Me.TextBox5.Focus()
                        Else
                            Me.TextBox3.BackColor = Color.AliceBlue
                            Me.TextBox5.BackColor = Color.AliceBlue
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim kapital_spaeter, kaufkraft_spaeter, inflation As Double
        Dim laufzeit_jahre As Double

        If Trim(Me.TextBox1.Text) = "" Then
            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            Me.TextBox1.BackColor = Color.Silver
            Me.TextBox1.Focus()
        Else
            If Trim(Me.TextBox2.Text) = "" Then
                MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
                Me.TextBox2.BackColor = Color.Silver
                Me.TextBox2.Focus()
            Else
                ' Only the years box is checked for emptiness here, which relies on the Leave
                ' handler having put 0 into an empty box.
                If Trim(Me.TextBox3.Text) = "" Then
                    MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
                    Me.TextBox3.BackColor = Color.Silver
                    Me.TextBox3.Focus()
                Else

                    kaufkraft_spaeter = Me.TextBox1.Text
                    inflation = Me.TextBox2.Text
                    ' Months become a fraction of a year: 3 years and 6 months give 3 + 6/12 =
                    ' 3.5.
                    laufzeit_jahre = (CInt(Me.TextBox3.Text)) + (CInt(Me.TextBox5.Text) / 12)
                    kapital_spaeter = 0

                    ' Compound growth with a fractional exponent: 10,000 at 2% for 3.5 years gives
                    ' 10,000 × 1.02^3.5, about 10,717.7, which appears in TextBox4 as 10,717.68.
                    kapital_spaeter = kaufkraft_spaeter * ((1 + inflation / 100) ^ laufzeit_jahre)
                    Me.TextBox4.Text = Format(kapital_spaeter, "#,##0.00")

                    ' After a successful calculation, all input boxes are set back to AliceBlue,
                    ' which clears any silver marks left by earlier failed checks.
                    Me.TextBox1.BackColor = Color.AliceBlue
                    Me.TextBox2.BackColor = Color.AliceBlue
                    Me.TextBox3.BackColor = Color.AliceBlue
                    Me.TextBox5.BackColor = Color.AliceBlue


                End If
            End If
        End If

    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' The name of the executable to play is fixed here and passed unchanged to video_anzeigen.
        Call video_anzeigen("te-inflation.exe")
    End Sub
End Class
