' Stand-in for Excel: StaFi drives the host program Excel through its interop assembly, and Excel
' cannot be had here. Only the members that Form1 calls are present. Workbooks.Open fails as Excel
' does when the file is not there, otherwise the file becomes the ActiveWorkbook; Run opens no
' macro, it records the macro and its arguments in Protokoll, where a run can see them.

Public Class Application
    ''' <summary>Was die Stand-ins dieses Prozesses geöffnet und ausgeführt haben, ein Eintrag je Aufruf.</summary>
    Public Shared ReadOnly Protokoll As New List(Of String)

    Public ReadOnly Property Workbooks As New Workbooks(Me)
    Public Property Visible As Boolean
    Public Property ActiveWorkbook As Workbook

    Public Function Run(ByVal Macro As Object, ByVal ParamArray Args() As Object) As Object
        Protokoll.Add("Run " & String.Join(" | ", {Macro}.Concat(Args)))
        Return Nothing
    End Function
End Class

Public Class ApplicationClass
    Inherits Application
End Class

Public Class Workbooks
    Private ReadOnly anwendung As Application

    Friend Sub New(ByVal anwendung As Application)
        Me.anwendung = anwendung
    End Sub

    Public Function Open(ByVal Filename As String) As Workbook
        If Not IO.File.Exists(Filename) Then
            Throw New IO.FileNotFoundException("'" & Filename & "' konnte nicht gefunden werden.", Filename)
        End If
        anwendung.ActiveWorkbook = New Workbook
        Application.Protokoll.Add("Open " & Filename)
        Return anwendung.ActiveWorkbook
    End Function
End Class

Public Class Workbook
End Class
