<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class bundesschatzbrief_b_rendite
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(bundesschatzbrief_b_rendite))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Jahr_7_Nominalzins = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Jahr_6_Nominalzins = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Jahr_5_Nominalzins = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Jahr_4_Nominalzins = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Jahr_3_Nominalzins = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Jahr_2_Nominalzins = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Jahr_1_Nominalzins = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Hintergrund = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hintergrund, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.TextBox10)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Jahr_7_Nominalzins)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Jahr_6_Nominalzins)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Jahr_5_Nominalzins)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Jahr_4_Nominalzins)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Jahr_3_Nominalzins)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Jahr_2_Nominalzins)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.Jahr_1_Nominalzins)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(63, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 600)
        Me.Panel1.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(287, 469)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(139, 13)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "Rendite der Anlage pro Jahr"
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.TextBox10.Location = New System.Drawing.Point(170, 466)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(100, 20)
        Me.TextBox10.TabIndex = 41
        Me.TextBox10.TabStop = False
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(287, 395)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(98, 13)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = "7. Jahr Nominalzins"
        '
        'Jahr_7_Nominalzins
        '
        Me.Jahr_7_Nominalzins.BackColor = System.Drawing.Color.AliceBlue
        Me.Jahr_7_Nominalzins.Location = New System.Drawing.Point(217, 392)
        Me.Jahr_7_Nominalzins.Name = "Jahr_7_Nominalzins"
        Me.Jahr_7_Nominalzins.Size = New System.Drawing.Size(53, 20)
        Me.Jahr_7_Nominalzins.TabIndex = 7
        Me.Jahr_7_Nominalzins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(287, 369)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(98, 13)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "6. Jahr Nominalzins"
        '
        'Jahr_6_Nominalzins
        '
        Me.Jahr_6_Nominalzins.BackColor = System.Drawing.Color.AliceBlue
        Me.Jahr_6_Nominalzins.Location = New System.Drawing.Point(217, 366)
        Me.Jahr_6_Nominalzins.Name = "Jahr_6_Nominalzins"
        Me.Jahr_6_Nominalzins.Size = New System.Drawing.Size(53, 20)
        Me.Jahr_6_Nominalzins.TabIndex = 6
        Me.Jahr_6_Nominalzins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(287, 343)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(98, 13)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "5. Jahr Nominalzins"
        '
        'Jahr_5_Nominalzins
        '
        Me.Jahr_5_Nominalzins.BackColor = System.Drawing.Color.AliceBlue
        Me.Jahr_5_Nominalzins.Location = New System.Drawing.Point(217, 340)
        Me.Jahr_5_Nominalzins.Name = "Jahr_5_Nominalzins"
        Me.Jahr_5_Nominalzins.Size = New System.Drawing.Size(53, 20)
        Me.Jahr_5_Nominalzins.TabIndex = 5
        Me.Jahr_5_Nominalzins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(287, 317)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(98, 13)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "4. Jahr Nominalzins"
        '
        'Jahr_4_Nominalzins
        '
        Me.Jahr_4_Nominalzins.BackColor = System.Drawing.Color.AliceBlue
        Me.Jahr_4_Nominalzins.Location = New System.Drawing.Point(217, 314)
        Me.Jahr_4_Nominalzins.Name = "Jahr_4_Nominalzins"
        Me.Jahr_4_Nominalzins.Size = New System.Drawing.Size(53, 20)
        Me.Jahr_4_Nominalzins.TabIndex = 4
        Me.Jahr_4_Nominalzins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(287, 291)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 13)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "3. Jahr Nominalzins"
        '
        'Jahr_3_Nominalzins
        '
        Me.Jahr_3_Nominalzins.BackColor = System.Drawing.Color.AliceBlue
        Me.Jahr_3_Nominalzins.Location = New System.Drawing.Point(217, 288)
        Me.Jahr_3_Nominalzins.Name = "Jahr_3_Nominalzins"
        Me.Jahr_3_Nominalzins.Size = New System.Drawing.Size(53, 20)
        Me.Jahr_3_Nominalzins.TabIndex = 3
        Me.Jahr_3_Nominalzins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(287, 265)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 13)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "2. Jahr Nominalzins"
        '
        'Jahr_2_Nominalzins
        '
        Me.Jahr_2_Nominalzins.BackColor = System.Drawing.Color.AliceBlue
        Me.Jahr_2_Nominalzins.Location = New System.Drawing.Point(217, 262)
        Me.Jahr_2_Nominalzins.Name = "Jahr_2_Nominalzins"
        Me.Jahr_2_Nominalzins.Size = New System.Drawing.Size(53, 20)
        Me.Jahr_2_Nominalzins.TabIndex = 2
        Me.Jahr_2_Nominalzins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.AliceBlue
        Me.Button1.Location = New System.Drawing.Point(170, 511)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(174, 48)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Berechnung starten"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources._exit
        Me.PictureBox2.Location = New System.Drawing.Point(699, 511)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox2.TabIndex = 13
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.pfeil_gruen
        Me.PictureBox1.Location = New System.Drawing.Point(586, 511)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(287, 438)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Endkapital"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(287, 239)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "1. Jahr Nominalzins"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(287, 209)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Anlagesumme"
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.TextBox4.Location = New System.Drawing.Point(170, 435)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(100, 20)
        Me.TextBox4.TabIndex = 4
        Me.TextBox4.TabStop = False
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Jahr_1_Nominalzins
        '
        Me.Jahr_1_Nominalzins.BackColor = System.Drawing.Color.AliceBlue
        Me.Jahr_1_Nominalzins.Location = New System.Drawing.Point(217, 236)
        Me.Jahr_1_Nominalzins.Name = "Jahr_1_Nominalzins"
        Me.Jahr_1_Nominalzins.Size = New System.Drawing.Size(53, 20)
        Me.Jahr_1_Nominalzins.TabIndex = 1
        Me.Jahr_1_Nominalzins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox1.Location = New System.Drawing.Point(170, 206)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(765, 158)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Hintergrund
        '
        Me.Hintergrund.Image = My.Resources.Resources.hintergrund_gruen_hovhkant
        Me.Hintergrund.Location = New System.Drawing.Point(0, 0)
        Me.Hintergrund.Name = "Hintergrund"
        Me.Hintergrund.Size = New System.Drawing.Size(53, 35)
        Me.Hintergrund.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Hintergrund.TabIndex = 5
        Me.Hintergrund.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(675, 564)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 26)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "Tante Erna" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Rechner Beenden"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(558, 564)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 26)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "zurück zur" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Berechnungübersicht"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bundesschatzbrief_b_rendite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(948, 688)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Hintergrund)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(956, 696)
        Me.Name = "bundesschatzbrief_b_rendite"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bundesschatzbrief B Rendite ermitteln"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hintergrund, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Jahr_7_Nominalzins As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Jahr_6_Nominalzins As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Jahr_5_Nominalzins As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Jahr_4_Nominalzins As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Jahr_3_Nominalzins As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Jahr_2_Nominalzins As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Jahr_1_Nominalzins As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Hintergrund As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
