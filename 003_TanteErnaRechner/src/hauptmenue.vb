''' <summary>
''' Start window of Tante Erna: sets what the calculators read and lists them.
''' </summary>
Public Class hauptmenue

    ''' <summary>
    ''' Prepares the shared state that the calculators read: pfad, Umfeld and ds_einstellungen. It
    ''' may then show the nachladen dialog, and it ends with internet_update(1).
    ''' </summary>
    Private Sub hauptmenue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim einstellungen_datei As String

        ' pfad keeps a trailing backslash, so "data" and later file names can simply be appended
        ' to it.
        pfad = My.Application.Info.DirectoryPath & "\"
        If Not System.IO.Directory.Exists(pfad & "data") Then
            MkDir(pfad & "data")
        End If

        ' Die Einstellungen schreibt StaFi, sein Umland nennt den Datenpfad.
        Umfeld = New was.util.CUmland("StaFi")
        ' The file name is appended directly to DatenPfad, so that value must end with a
        ' separator.
        einstellungen_datei = Umfeld.les_wert("DatenPfad") & "einstellungen.zenbenor"

        ds_einstellungen = New DataSet
        ' The file is decrypted before ReadXml and encrypted again afterwards on both paths. If
        ' reading fails, a fresh empty dataset is built but not saved, and the tests expect an
        ' unreadable file to stay unchanged.
        datei_entschluesseln(einstellungen_datei)
        Try
            ds_einstellungen.ReadXml(einstellungen_datei)
        Catch ex As Exception
            ds_erstell_einstellungen(ds_einstellungen)
        End Try
        datei_verschluesseln(einstellungen_datei)

        ' OrElse is required here: with an empty table, Rows(0) would throw. Column 10 must hold
        ' exactly "Ja"; otherwise the nachladen dialog opens modally before the update check.
        If ds_einstellungen.Tables(0).Rows.Count < 1 OrElse ds_einstellungen.Tables(0).Rows(0).Item(10) <> "Ja" Then
            Dim vom_form_nachladen As New nachladen
            vom_form_nachladen.ShowDialog()
        End If

        internet_update(1)
    End Sub

    ''' <summary>
    ''' Shared by the button and a double click. For example, index 10 falls into Case 8 To 11, so
    ''' parameter becomes 10 - 7 = 3 and the loan calculator opens. An index of -1, meaning nothing
    ''' is selected, leaves through Case Else before rechner is used.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, ListBox1.DoubleClick
        Dim rechner As Form

        ' Die ersten drei Rechner kennen je vier Fälle, die parameter wählt.
        Select Case ListBox1.SelectedIndex
            Case 0 To 3
                parameter = ListBox1.SelectedIndex + 1
                rechner = New einmalanlagen_endkapital
            Case 4 To 7
                parameter = ListBox1.SelectedIndex - 3
                rechner = New monatliche_sparvertraege
            Case 8 To 11
                parameter = ListBox1.SelectedIndex - 7
                rechner = New kredite_darlehen_und_hypotheken
            Case 12
                rechner = New einmalanlage_und_sparplan
            Case 13
                rechner = New bauspar_darlehen
            Case 14
                rechner = New bundesschatzbrief_b_rendite
            Case 15
                rechner = New kaufkraftziel_ermitteln
            Case 16
                rechner = New skonto_jahreszins
            Case 17
                rechner = New wert_geld_in_x_jahren
            Case 18
                rechner = New wertpapierrendite_berechnen
            Case Else
                Exit Sub
        End Select

        rechner.ShowDialog()
    End Sub
End Class
