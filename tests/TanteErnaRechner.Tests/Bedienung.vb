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
                                         ' Erst nach diesem Tick, damit der Timer auch Meldungen des Fensters beantwortet.
                                         f.BeginInvoke(New Action(Sub() fenster(f)))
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

    ''' <summary>Löst ein Ereignis aus, das ein Anwender auslöst, etwa "Click" oder "Leave".</summary>
    Public Sub Ausloesen(ByVal c As Control, ByVal ereignis As String)
        GetType(Control).GetMethod("On" & ereignis, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Führt aus, was die Anwendung beendet (Application.Exit), wie im Programm: auf einem eigenen
    ''' Thread mit einem Hauptfenster, dessen Nachrichtenschleife allein die Nachricht zum Beenden
    ''' erhält. Ohne Hauptfenster träfe sie die Schleife, die als nächste auf dem ersten Thread läuft.
    ''' </summary>
    Public Sub Als_Anwendung(ByVal aktion As Action)
        Dim fehler As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Dim faden As New Threading.Thread(Sub()
                                              Dim haupt As New Form
                                              AddHandler haupt.Shown, Sub()
                                                                          Try
                                                                              aktion()
                                                                          Catch ex As Exception
                                                                              fehler = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                                                                          End Try
                                                                          haupt.Close()
                                                                      End Sub
                                              Application.Run(haupt)
                                          End Sub)
        faden.SetApartmentState(Threading.ApartmentState.STA)
        faden.Start()
        Assert.True(faden.Join(TimeSpan.FromSeconds(60)))
        fehler?.Throw()
    End Sub

    ''' <summary>Lässt die Nachrichtenschleife laufen, bis die Bedingung gilt, höchstens 20 Sekunden.</summary>
    Public Sub Warten(ByVal bedingung As Func(Of Boolean))
        Dim ende = Now.AddSeconds(20)
        Do Until bedingung() OrElse Now > ende
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Assert.True(bedingung())
    End Sub
End Module
