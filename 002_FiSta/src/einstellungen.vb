''' <summary>
''' Zeigt und ändert die erste Zeile von ds_einstellungen: Finanzplan (Spalte 0), GeldSparKurs (1),
''' Sicherungspfad (2), Sicherungsintervall in Tagen (3) und E-Mail (5).
''' </summary>
Public Class einstellungen

    Private Sub einstellungen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With ds_einstellungen.Tables(0).Rows(0)
            TextBox1.Text = Trim(.Item(0))
            TextBox2.Text = Trim(.Item(1))
            TextBox3.Text = Trim(.Item(2))
            TextBox4.Text = Trim(.Item(3))
            TextBox5.Text = Trim(.Item(5))
        End With
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim tage As Integer

        ' Mit einem Finanzplan rechnet die Sicherung in Timer2_Tick mit CInt in ganzen Tagen.
        If Trim(TextBox1.Text) <> "" And Not Integer.TryParse(Trim(TextBox4.Text), tage) Then
            MsgBox("Bitte geben Sie das Sicherungsintervall in ganzen Tagen ein !", MsgBoxStyle.Critical)
            TextBox4.Focus()
            Exit Sub
        End If

        With ds_einstellungen.Tables(0).Rows(0)
            .Item(0) = TextBox1.Text
            .Item(1) = TextBox2.Text
            .Item(2) = TextBox3.Text
            .Item(3) = TextBox4.Text
            .Item(5) = TextBox5.Text
        End With
        sicherung_pfad = TextBox3.Text
        daten_schreiben(ds_einstellungen, daten_pfad & "einstellungen.zenbenor", 1)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        internet_update(0)
    End Sub
End Class
