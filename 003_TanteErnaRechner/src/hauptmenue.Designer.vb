<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class hauptmenue
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.AliceBlue
        Me.ListBox1.Items.AddRange(New Object() {"Einmalanlage: Endkapital", "Einmalanlage: Anfangskapital", "Einmalanlage: Zinssatz", "Einmalanlage: Laufzeit", _
            "Sparvertrag: monatliche Sparrate", "Sparvertrag: Zinssatz", "Sparvertrag: Laufzeit", "Sparvertrag: Endkapital", _
            "Kredit: Annuität bei fester Laufzeit", "Kredit: Annuität und Gesamtkosten", "Kredit: Laufzeit und Annuität", "Kredit: Restschuld", _
            "Einmalanlage und Sparplan", "Bausparvertrag in der Darlehensphase", "Bundesschatzbrief B Rendite", "Kaufkraftziel ermitteln", _
            "Skonto als Jahreszins", "Wert des Geldes in x Jahren", "Wertpapierrendite berechnen"})
        Me.ListBox1.Location = New System.Drawing.Point(12, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(360, 264)
        Me.ListBox1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Button1.Location = New System.Drawing.Point(12, 286)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(360, 30)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Rechner öffnen"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'hauptmenue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(384, 328)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Button1)
        Me.Name = "hauptmenue"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tante Erna Rechner"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
