' A form for a building-savings loan: the four input boxes are checked and reformatted when they
' lose focus, turning Silver when rejected and AliceBlue when accepted. The button reads them,
' takes the given percentage of the contract sum as the loan, and gets the annuity and the term in
' months from funktionen.rechne_annuitaet and funktionen.laufzeit_kredit. From these it fills in
' the annuity, years, leftover months and total paid. Resizing recentres Panel1 and redraws the
' background, and the picture boxes close the form, call funktionen.ende_gelaende or start a
' video.
Option Explicit On

Public Class bauspar_darlehen

    Private Sub bauspar_darlehen_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        Dim x1 As Integer
        Dim y1 As Integer

        ' Assigning the Double quotient to an Integer rounds it, so a width of 801 gives 400.5 and
        ' then 400 (to even); the vertical centre leaves 34 off the height first.
        x1 = Me.Width / 2
        y1 = (Me.Height - 34) / 2

        ' Subtracting half the panel's size from the centre point puts the panel's middle, not its
        ' corner, on that point.
        Panel1.Location = New Point((x1 - Panel1.Width / 2), (y1 - Panel1.Height / 2))

        ' Runs after the panel is moved so the background is sized to the new form width and
        ' height.
        Call funktionen.hintergrund_setzen(Hintergrund, Me.Width, Me.Height)

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Call funktionen.ende_gelaende()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        'zurüch zum Hauptmenü oder Programm 

        Me.Close()

    End Sub

    Private Sub TextBox7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.Leave

        'Datenfeld auf Plausibilität überprüfen und Daten formatieren

        If Trim(TextBox7.Text) = "" Then

            ' The checks run in order, so CDbl further down only sees text that is non-empty and
            ' passed pruef_auf_num; Focus keeps the user in the rejected field.
            MsgBox("Bitte eine Bausparvertragsumme eingeben !", MsgBoxStyle.Critical)
            TextBox7.BackColor = Color.Silver
            TextBox7.Focus()

        ElseIf funktionen.pruef_auf_num(TextBox7.Text, 2) = False Then

            MsgBox("Bitte sinnvolle Werte eingeben !", MsgBoxStyle.Critical)
            TextBox7.BackColor = Color.Silver
            TextBox7.Focus()

        ElseIf CDbl(TextBox7.Text) < 0 Then

            MsgBox("Bitte sinnvolle Werte eingeben !", MsgBoxStyle.Critical)
            TextBox7.BackColor = Color.Silver
            TextBox7.Focus()

        Else

            ' The format uses the current culture's separators, so 50000 becomes e.g. 50.000,00
            ' under German settings, which CDbl in Button1_Click reads back the same way.
            TextBox7.Text = Format(CDbl(TextBox7.Text), "#,##0.00")
            TextBox7.BackColor = Color.AliceBlue

        End If

    End Sub

    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave

        'Datenfeld auf Plausibilität überprüfen und Daten formatieren

        If Trim(TextBox1.Text) = "" Then

            MsgBox("Bitte einen Prozentwert für die Darlehenshöhe eingeben !", MsgBoxStyle.Critical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()

        ElseIf funktionen.pruef_auf_num(TextBox1.Text, 2) = False Then

            MsgBox("Bitte sinnvolle Werte eingeben !", MsgBoxStyle.Critical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()

        ElseIf CDbl(TextBox1.Text) < 0 Then

            MsgBox("Bitte sinnvolle Werte eingeben !", MsgBoxStyle.Critical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()

        ElseIf CDbl(Trim(TextBox1.Text)) > 100 Then

            ' Unlike the other rejections, a value over 100 is also cleared, so 120 is not left
            ' standing.
            MsgBox("Bitte einen sinnvollen Prozentwert für die Darlehenshöhe eingeben !", MsgBoxStyle.Critical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Text = ""
            TextBox1.Focus()

        Else

            ' No decimals are kept, so 45.6 is stored as 46 and the rounded value is what the
            ' calculation uses.
            TextBox1.Text = Format(CDbl(TextBox1.Text), "#,##0")
            TextBox1.BackColor = Color.AliceBlue

        End If

    End Sub

    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave

        'Datenfeld auf Plausibilität überprüfen und Daten formatieren

        If Trim(TextBox2.Text) = "" Then

            MsgBox("Bitte einen Zinssatz eingeben !", MsgBoxStyle.Critical)
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()

        ElseIf funktionen.pruef_auf_num(TextBox2.Text, 2) = False Then

            MsgBox("Bitte sinnvolle Werte eingeben !", MsgBoxStyle.Critical)
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()

        ElseIf CDbl(TextBox2.Text) < 0 Then

            MsgBox("Bitte sinnvolle Werte eingeben !", MsgBoxStyle.Critical)
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()

        Else

            ' Interest is kept to three decimals, so 3.5 becomes 3.500.
            TextBox2.Text = Format(CDbl(TextBox2.Text), "0.000")
            TextBox2.BackColor = Color.AliceBlue

        End If

    End Sub

    Private Sub TextBox8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.Leave

        'Datenfeld auf Plausibilität überprüfen und Daten formatieren

        If Trim(TextBox8.Text) = "" Then

            MsgBox("Bitte einen Tilgungssatz eingeben !", MsgBoxStyle.Critical)
            TextBox8.BackColor = Color.Silver
            TextBox8.Focus()

        ElseIf funktionen.pruef_auf_num(TextBox8.Text, 2) = False Then

            MsgBox("Bitte sinnvolle Werte eingeben !", MsgBoxStyle.Critical)
            TextBox8.BackColor = Color.Silver
            TextBox8.Focus()

        ElseIf CDbl(TextBox8.Text) < 0 Then

            MsgBox("Bitte sinnvolle Werte eingeben !", MsgBoxStyle.Critical)
            TextBox8.BackColor = Color.Silver
            TextBox8.Focus()

        Else

            TextBox8.Text = Format(CDbl(TextBox8.Text), "0.000")
            TextBox8.BackColor = Color.AliceBlue

        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        'Annuität, Kreditsumme, Kreditlaufzeit in Monaten, Gesamtsumme Laufzeit

        Dim annuitaet As Double
        Dim bausparsumme As Double
        Dim kreditsumme As Double
        Dim gesamtsumme As Double
        Dim laufzeit_monate As Integer
        Dim darlehen As Double
        Dim tilgungssatz As Double
        Dim zinssatz As Double

        ' The button only checks for empty fields; whether the text is numeric relies on the Leave
        ' handlers having run.
        If Trim(TextBox7.Text) = "" Then

            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            TextBox7.BackColor = Color.Silver
            TextBox7.Focus()

        ElseIf Trim(TextBox1.Text) = "" Then

            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            TextBox1.BackColor = Color.Silver
            TextBox1.Focus()

        ElseIf Trim(TextBox2.Text) = "" Then

            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            TextBox2.BackColor = Color.Silver
            TextBox2.Focus()

        ElseIf Trim(TextBox8.Text) = "" Then

            MsgBox("Eingabe erforderlich !", MsgBoxStyle.Critical)
            TextBox8.BackColor = Color.Silver
            TextBox8.Focus()

        Else

            bausparsumme = CDbl(TextBox7.Text)
            darlehen = CDbl(TextBox1.Text)
            zinssatz = CDbl(TextBox2.Text)

            tilgungssatz = CDbl(TextBox8.Text)

            annuitaet = 0
            laufzeit_monate = 0
            gesamtsumme = 0
            kreditsumme = 0


            ' The loan is the given percentage of the contract sum: 50,000 at 40 gives 20,000.
            kreditsumme = (bausparsumme / 100.0) * darlehen

            annuitaet = funktionen.rechne_annuitaet(zinssatz, tilgungssatz, kreditsumme)

            ' The annuity is shown before the term is known, so it stays visible even if the term
            ' check below stops early.
            TextBox4.Text = Format(annuitaet, "#,##0.00")
            laufzeit_monate = funktionen.laufzeit_kredit(annuitaet, kreditsumme, zinssatz)

            ' With a term of zero the years, months and total boxes keep their old values and the
            ' colours are not reset.
            If laufzeit_monate = 0 Then
                Exit Sub
            End If

            ' Whole years are the months with the remainder taken off: 100 months gives 100 Mod 12
            ' = 4, so 96 / 12 = 8 years and 4 months.
            TextBox3.Text = Format(((laufzeit_monate - laufzeit_monate Mod 12) / 12), "")
            TextBox5.Text = Format((laufzeit_monate Mod 12), "")


            ' The annuity is treated as a yearly amount: 1,800 over 100 months gives 150 per
            ' month, so 15,000 in total.
            gesamtsumme = (annuitaet / 12) * laufzeit_monate

            TextBox6.Text = Format(gesamtsumme, "#,##0.00")

            ' All four inputs are marked as accepted only after a full calculation has gone
            ' through.
            TextBox1.BackColor = Color.AliceBlue
            TextBox2.BackColor = Color.AliceBlue
            TextBox7.BackColor = Color.AliceBlue
            TextBox8.BackColor = Color.AliceBlue

        End If

    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' Only the file name te-bausparen.exe is passed; finding and starting it is up to
        ' funktionen.video_anzeigen.
        Call funktionen.video_anzeigen("te-bausparen.exe")
    End Sub
End Class
