Module Rechner_bedienen

    ''' <summary>Öffnet einen Rechner mit dem Fall, den das Hauptmenü in parameter setzt.</summary>
    Public Function Rechner(Of T As {Form, New})(Optional ByVal fall As Integer = 0) As T
        parameter = fall
        Dim f As New T
        f.Show()
        Return f
    End Function

    ''' <summary>Trägt Werte ein wie ein Anwender und klickt auf Berechnen.</summary>
    Public Function Rechnen(ByVal f As Form, ByVal ParamArray eingaben() As String) As List(Of String)
        For i = 0 To eingaben.Length - 1 Step 2
            f.Controls.Find(eingaben(i), True)(0).Text = eingaben(i + 1)
        Next
        Return Bedienen(Sub() CType(f.Controls.Find("Button1", True)(0), Button).PerformClick())
    End Function
End Module
