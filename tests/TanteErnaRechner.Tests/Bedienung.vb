''' <summary>
''' Bedient Fenster wie ein Anwender: ein WinForms-Timer beantwortet jedes Meldungsfenster, merkt
''' sich dessen Text und reicht jedes andere Fenster, das sich dabei öffnet, an den Test weiter.
''' </summary>
Module Bedienung

    Public Function Bedienen(ByVal aktion As Action, Optional ByVal fenster As Action(Of Form) = Nothing,
                             Optional ByVal antwort As DialogResult = DialogResult.OK) As List(Of String)
        Dim meldungen As New List(Of String)
        Dim bekannt As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim uhr As New Timer With {.Interval = 50}
        AddHandler uhr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If Not bekannt.Add(f) Then Continue For
                                     If f.GetType().Name = "MessageBoxForm" Then
                                         ' Monos Meldungsfenster zeichnet seinen Text selbst, es hält ihn in diesem Feld.
                                         meldungen.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                                         f.DialogResult = antwort
                                     ElseIf fenster IsNot Nothing Then
                                         fenster(f)
                                     Else
                                         f.Close()
                                     End If
                                 Next
                             End Sub
        uhr.Start()
        Try
            aktion()
        Finally
            uhr.Dispose()
        End Try
        Return meldungen
    End Function
End Module
