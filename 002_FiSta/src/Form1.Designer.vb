<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Label6 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Buttonm3 = New System.Windows.Forms.Button
        Me.Buttonm2 = New System.Windows.Forms.Button
        Me.Buttonm1 = New System.Windows.Forms.Button
        Me.Buttonl11 = New System.Windows.Forms.Button
        Me.Buttonl10 = New System.Windows.Forms.Button
        Me.Buttonl9 = New System.Windows.Forms.Button
        Me.Buttonl8 = New System.Windows.Forms.Button
        Me.Buttonl7 = New System.Windows.Forms.Button
        Me.Buttonl6 = New System.Windows.Forms.Button
        Me.Buttonl5 = New System.Windows.Forms.Button
        Me.Buttonl4 = New System.Windows.Forms.Button
        Me.Buttonl3 = New System.Windows.Forms.Button
        Me.Buttonl2 = New System.Windows.Forms.Button
        Me.Buttonl1 = New System.Windows.Forms.Button
        Me.Buttonr11 = New System.Windows.Forms.Button
        Me.Buttonr10 = New System.Windows.Forms.Button
        Me.Buttonr9 = New System.Windows.Forms.Button
        Me.Buttonr8 = New System.Windows.Forms.Button
        Me.Buttonr7 = New System.Windows.Forms.Button
        Me.Buttonr6 = New System.Windows.Forms.Button
        Me.Buttonr5 = New System.Windows.Forms.Button
        Me.Buttonr4 = New System.Windows.Forms.Button
        Me.Buttonr3 = New System.Windows.Forms.Button
        Me.Buttonr2 = New System.Windows.Forms.Button
        Me.Buttonr1 = New System.Windows.Forms.Button
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Button1.Location = New System.Drawing.Point(261, 528)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(135, 23)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "Mitteilungen aktualisieren"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Button2.Location = New System.Drawing.Point(410, 528)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(135, 23)
        Me.Button2.TabIndex = 16
        Me.Button2.Text = "Info über FiSta"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Button3.Location = New System.Drawing.Point(557, 528)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(135, 23)
        Me.Button3.TabIndex = 17
        Me.Button3.Text = "Supportanfrage"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(639, 647)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Beenden"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(341, 647)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "FinanzPlanShop"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(248, 647)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "FinanzPlan-Idee"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(537, 647)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 27)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Einstellungen und Updates"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.Location = New System.Drawing.Point(262, 331)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(429, 191)
        Me.DataGridView1.TabIndex = 32
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(468, 647)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 13)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "??"
        '
        'Timer1
        '
        Me.Timer1.Interval = 111
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox8.Image = My.Resources.Resources.tante_erna_2
        Me.PictureBox8.Location = New System.Drawing.Point(213, 558)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(55, 62)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 37
        Me.PictureBox8.TabStop = False
        Me.PictureBox8.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.einstellungen_10
        Me.PictureBox4.Location = New System.Drawing.Point(546, 594)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox4.TabIndex = 31
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.geldsparkurs_20
        Me.PictureBox3.Location = New System.Drawing.Point(264, 594)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 24
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.shop
        Me.PictureBox2.Location = New System.Drawing.Point(358, 594)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox2.TabIndex = 22
        Me.PictureBox2.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackgroundImage = CType(resources.GetObject("PictureBox6.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox6.Location = New System.Drawing.Point(452, 594)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox6.TabIndex = 35
        Me.PictureBox6.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.beenden
        Me.PictureBox1.Location = New System.Drawing.Point(640, 594)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'Buttonm3
        '
        Me.Buttonm3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonm3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonm3.FlatAppearance.BorderSize = 0
        Me.Buttonm3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonm3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonm3.Image = My.Resources.Resources.premiumkunde_10
        Me.Buttonm3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonm3.Location = New System.Drawing.Point(261, 208)
        Me.Buttonm3.Name = "Buttonm3"
        Me.Buttonm3.Size = New System.Drawing.Size(429, 66)
        Me.Buttonm3.TabIndex = 40
        Me.Buttonm3.Text = "                    Zum Premiumkunden Zugang"
        Me.Buttonm3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonm3.UseVisualStyleBackColor = False
        '
        'Buttonm2
        '
        Me.Buttonm2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonm2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonm2.FlatAppearance.BorderSize = 0
        Me.Buttonm2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonm2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonm2.Image = My.Resources.Resources.geldsparkurs_10
        Me.Buttonm2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonm2.Location = New System.Drawing.Point(261, 115)
        Me.Buttonm2.Name = "Buttonm2"
        Me.Buttonm2.Size = New System.Drawing.Size(429, 66)
        Me.Buttonm2.TabIndex = 39
        Me.Buttonm2.Text = "                    Den GeldSparKurs starten"
        Me.Buttonm2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonm2.UseVisualStyleBackColor = False
        '
        'Buttonm1
        '
        Me.Buttonm1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonm1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonm1.FlatAppearance.BorderSize = 0
        Me.Buttonm1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonm1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonm1.Image = My.Resources.Resources.finanzplan_20
        Me.Buttonm1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonm1.Location = New System.Drawing.Point(261, 22)
        Me.Buttonm1.Name = "Buttonm1"
        Me.Buttonm1.Size = New System.Drawing.Size(429, 66)
        Me.Buttonm1.TabIndex = 38
        Me.Buttonm1.Text = "                    Finanzplan Software starten             "
        Me.Buttonm1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonm1.UseVisualStyleBackColor = False
        '
        'Buttonl11
        '
        Me.Buttonl11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonl11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonl11.FlatAppearance.BorderSize = 0
        Me.Buttonl11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonl11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonl11.Image = My.Resources.Resources.linksammlung_10
        Me.Buttonl11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl11.Location = New System.Drawing.Point(0, 620)
        Me.Buttonl11.Name = "Buttonl11"
        Me.Buttonl11.Size = New System.Drawing.Size(215, 62)
        Me.Buttonl11.TabIndex = 51
        Me.Buttonl11.Text = "                   Linksammlung für Finanzen    "
        Me.Buttonl11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl11.UseVisualStyleBackColor = False
        '
        'Buttonl10
        '
        Me.Buttonl10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonl10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonl10.FlatAppearance.BorderSize = 0
        Me.Buttonl10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonl10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonl10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl10.Location = New System.Drawing.Point(0, 558)
        Me.Buttonl10.Name = "Buttonl10"
        Me.Buttonl10.Size = New System.Drawing.Size(215, 62)
        Me.Buttonl10.TabIndex = 50
        Me.Buttonl10.Text = "                   Tante Erna Rechner"
        Me.Buttonl10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl10.UseVisualStyleBackColor = False
        '
        'Buttonl9
        '
        Me.Buttonl9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonl9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonl9.FlatAppearance.BorderSize = 0
        Me.Buttonl9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonl9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonl9.Image = My.Resources.Resources.musterschreiben_10
        Me.Buttonl9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl9.Location = New System.Drawing.Point(0, 496)
        Me.Buttonl9.Name = "Buttonl9"
        Me.Buttonl9.Size = New System.Drawing.Size(215, 62)
        Me.Buttonl9.TabIndex = 49
        Me.Buttonl9.Text = "                   Musterschreiben Center"
        Me.Buttonl9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl9.UseVisualStyleBackColor = False
        '
        'Buttonl8
        '
        Me.Buttonl8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonl8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonl8.FlatAppearance.BorderSize = 0
        Me.Buttonl8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonl8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonl8.Image = My.Resources.Resources.finanzplan_20
        Me.Buttonl8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl8.Location = New System.Drawing.Point(0, 434)
        Me.Buttonl8.Name = "Buttonl8"
        Me.Buttonl8.Size = New System.Drawing.Size(215, 62)
        Me.Buttonl8.TabIndex = 48
        Me.Buttonl8.Text = "                   Finanzverträge vergleichen"
        Me.Buttonl8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl8.UseVisualStyleBackColor = False
        '
        'Buttonl7
        '
        Me.Buttonl7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonl7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonl7.FlatAppearance.BorderSize = 0
        Me.Buttonl7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonl7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonl7.Image = My.Resources.Resources.gratisbooklets_10
        Me.Buttonl7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl7.Location = New System.Drawing.Point(0, 372)
        Me.Buttonl7.Name = "Buttonl7"
        Me.Buttonl7.Size = New System.Drawing.Size(215, 62)
        Me.Buttonl7.TabIndex = 47
        Me.Buttonl7.Text = "                   Gratis Booklets für Sie    "
        Me.Buttonl7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl7.UseVisualStyleBackColor = False
        '
        'Buttonl6
        '
        Me.Buttonl6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonl6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonl6.FlatAppearance.BorderSize = 0
        Me.Buttonl6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonl6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonl6.Image = My.Resources.Resources.spar_tipps_10
        Me.Buttonl6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl6.Location = New System.Drawing.Point(0, 310)
        Me.Buttonl6.Name = "Buttonl6"
        Me.Buttonl6.Size = New System.Drawing.Size(215, 62)
        Me.Buttonl6.TabIndex = 46
        Me.Buttonl6.Text = "                   SparTipps und Ideen"
        Me.Buttonl6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl6.UseVisualStyleBackColor = False
        '
        'Buttonl5
        '
        Me.Buttonl5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonl5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonl5.FlatAppearance.BorderSize = 0
        Me.Buttonl5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonl5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonl5.Image = My.Resources.Resources.geldgedanken_10
        Me.Buttonl5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl5.Location = New System.Drawing.Point(0, 248)
        Me.Buttonl5.Name = "Buttonl5"
        Me.Buttonl5.Size = New System.Drawing.Size(215, 62)
        Me.Buttonl5.TabIndex = 45
        Me.Buttonl5.Text = "                   Gedanken zu Geld"
        Me.Buttonl5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl5.UseVisualStyleBackColor = False
        '
        'Buttonl4
        '
        Me.Buttonl4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonl4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonl4.FlatAppearance.BorderSize = 0
        Me.Buttonl4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonl4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonl4.Image = My.Resources.Resources.finanzplan_lexikon_10
        Me.Buttonl4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl4.Location = New System.Drawing.Point(0, 186)
        Me.Buttonl4.Name = "Buttonl4"
        Me.Buttonl4.Size = New System.Drawing.Size(215, 62)
        Me.Buttonl4.TabIndex = 44
        Me.Buttonl4.Text = "                   Finanzplan Lexikon"
        Me.Buttonl4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl4.UseVisualStyleBackColor = False
        '
        'Buttonl3
        '
        Me.Buttonl3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonl3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonl3.FlatAppearance.BorderSize = 0
        Me.Buttonl3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonl3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonl3.Image = My.Resources.Resources.finanzinfos_101
        Me.Buttonl3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl3.Location = New System.Drawing.Point(0, 124)
        Me.Buttonl3.Name = "Buttonl3"
        Me.Buttonl3.Size = New System.Drawing.Size(215, 62)
        Me.Buttonl3.TabIndex = 43
        Me.Buttonl3.Text = "                   Finanz- und SteuerInfos"
        Me.Buttonl3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl3.UseVisualStyleBackColor = False
        '
        'Buttonl2
        '
        Me.Buttonl2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonl2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonl2.Enabled = False
        Me.Buttonl2.FlatAppearance.BorderSize = 0
        Me.Buttonl2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonl2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonl2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl2.Location = New System.Drawing.Point(0, 62)
        Me.Buttonl2.Name = "Buttonl2"
        Me.Buttonl2.Size = New System.Drawing.Size(215, 62)
        Me.Buttonl2.TabIndex = 42
        Me.Buttonl2.Text = "                   FinanzPlan Wissen :"
        Me.Buttonl2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl2.UseVisualStyleBackColor = False
        '
        'Buttonl1
        '
        Me.Buttonl1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonl1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonl1.FlatAppearance.BorderSize = 0
        Me.Buttonl1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonl1.Image = My.Resources.Resources.newsletter_10
        Me.Buttonl1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl1.Location = New System.Drawing.Point(0, 0)
        Me.Buttonl1.Name = "Buttonl1"
        Me.Buttonl1.Size = New System.Drawing.Size(215, 62)
        Me.Buttonl1.TabIndex = 41
        Me.Buttonl1.Text = "                   Finanzplan Newsletter"
        Me.Buttonl1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonl1.UseVisualStyleBackColor = False
        '
        'Buttonr11
        '
        Me.Buttonr11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonr11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonr11.FlatAppearance.BorderSize = 0
        Me.Buttonr11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonr11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonr11.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Buttonr11.Location = New System.Drawing.Point(727, 620)
        Me.Buttonr11.Name = "Buttonr11"
        Me.Buttonr11.Size = New System.Drawing.Size(215, 62)
        Me.Buttonr11.TabIndex = 62
        Me.Buttonr11.Text = "  W e i t e r   e r z ä h l e n . . ."
        Me.Buttonr11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonr11.UseVisualStyleBackColor = False
        '
        'Buttonr10
        '
        Me.Buttonr10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonr10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonr10.FlatAppearance.BorderSize = 0
        Me.Buttonr10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonr10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonr10.Image = My.Resources.Resources.faqs
        Me.Buttonr10.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Buttonr10.Location = New System.Drawing.Point(727, 558)
        Me.Buttonr10.Name = "Buttonr10"
        Me.Buttonr10.Size = New System.Drawing.Size(215, 62)
        Me.Buttonr10.TabIndex = 61
        Me.Buttonr10.Text = "  Häufig gestellte Fragen"
        Me.Buttonr10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonr10.UseVisualStyleBackColor = False
        '
        'Buttonr9
        '
        Me.Buttonr9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonr9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonr9.FlatAppearance.BorderSize = 0
        Me.Buttonr9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonr9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonr9.Image = My.Resources.Resources.fernwartung_10
        Me.Buttonr9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Buttonr9.Location = New System.Drawing.Point(727, 496)
        Me.Buttonr9.Name = "Buttonr9"
        Me.Buttonr9.Size = New System.Drawing.Size(215, 62)
        Me.Buttonr9.TabIndex = 60
        Me.Buttonr9.Text = "  Finanzplan Fernwartung"
        Me.Buttonr9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonr9.UseVisualStyleBackColor = False
        '
        'Buttonr8
        '
        Me.Buttonr8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonr8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonr8.FlatAppearance.BorderSize = 0
        Me.Buttonr8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonr8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonr8.Image = My.Resources.Resources.finanzplan_60
        Me.Buttonr8.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Buttonr8.Location = New System.Drawing.Point(727, 434)
        Me.Buttonr8.Name = "Buttonr8"
        Me.Buttonr8.Size = New System.Drawing.Size(215, 62)
        Me.Buttonr8.TabIndex = 59
        Me.Buttonr8.Text = "  Finanzplan Update"
        Me.Buttonr8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonr8.UseVisualStyleBackColor = False
        '
        'Buttonr7
        '
        Me.Buttonr7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonr7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonr7.Enabled = False
        Me.Buttonr7.FlatAppearance.BorderSize = 0
        Me.Buttonr7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonr7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonr7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Buttonr7.Location = New System.Drawing.Point(727, 372)
        Me.Buttonr7.Name = "Buttonr7"
        Me.Buttonr7.Size = New System.Drawing.Size(215, 62)
        Me.Buttonr7.TabIndex = 58
        Me.Buttonr7.Text = "  FinanzPlan Bedienungshilfen :  "
        Me.Buttonr7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonr7.UseVisualStyleBackColor = False
        '
        'Buttonr6
        '
        Me.Buttonr6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonr6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonr6.FlatAppearance.BorderSize = 0
        Me.Buttonr6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonr6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonr6.Image = My.Resources.Resources.finanzplan_50
        Me.Buttonr6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Buttonr6.Location = New System.Drawing.Point(727, 310)
        Me.Buttonr6.Name = "Buttonr6"
        Me.Buttonr6.Size = New System.Drawing.Size(215, 62)
        Me.Buttonr6.TabIndex = 57
        Me.Buttonr6.Text = "  Für Berater in Finanzfragen"
        Me.Buttonr6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonr6.UseVisualStyleBackColor = False
        '
        'Buttonr5
        '
        Me.Buttonr5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonr5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonr5.FlatAppearance.BorderSize = 0
        Me.Buttonr5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonr5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonr5.Image = My.Resources.Resources.chefbereich_10
        Me.Buttonr5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Buttonr5.Location = New System.Drawing.Point(727, 248)
        Me.Buttonr5.Name = "Buttonr5"
        Me.Buttonr5.Size = New System.Drawing.Size(215, 62)
        Me.Buttonr5.TabIndex = 56
        Me.Buttonr5.Text = "  Für Chefs / Selbstständige"
        Me.Buttonr5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonr5.UseVisualStyleBackColor = False
        '
        'Buttonr4
        '
        Me.Buttonr4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonr4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonr4.FlatAppearance.BorderSize = 0
        Me.Buttonr4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonr4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonr4.Image = My.Resources.Resources.zusatzmodule_10
        Me.Buttonr4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Buttonr4.Location = New System.Drawing.Point(727, 186)
        Me.Buttonr4.Name = "Buttonr4"
        Me.Buttonr4.Size = New System.Drawing.Size(215, 62)
        Me.Buttonr4.TabIndex = 55
        Me.Buttonr4.Text = "  ZusatzBerechnungsModule    "
        Me.Buttonr4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonr4.UseVisualStyleBackColor = False
        '
        'Buttonr3
        '
        Me.Buttonr3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonr3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonr3.FlatAppearance.BorderSize = 0
        Me.Buttonr3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonr3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonr3.Image = My.Resources.Resources.workshops_10
        Me.Buttonr3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Buttonr3.Location = New System.Drawing.Point(727, 124)
        Me.Buttonr3.Name = "Buttonr3"
        Me.Buttonr3.Size = New System.Drawing.Size(215, 62)
        Me.Buttonr3.TabIndex = 54
        Me.Buttonr3.Text = "  Finanzplan Workshops    "
        Me.Buttonr3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonr3.UseVisualStyleBackColor = False
        '
        'Buttonr2
        '
        Me.Buttonr2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonr2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonr2.Enabled = False
        Me.Buttonr2.FlatAppearance.BorderSize = 0
        Me.Buttonr2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonr2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonr2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Buttonr2.Location = New System.Drawing.Point(727, 62)
        Me.Buttonr2.Name = "Buttonr2"
        Me.Buttonr2.Size = New System.Drawing.Size(215, 62)
        Me.Buttonr2.TabIndex = 53
        Me.Buttonr2.Text = "  Mehr vom FinanzPlanTeam :     "
        Me.Buttonr2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonr2.UseVisualStyleBackColor = False
        '
        'Buttonr1
        '
        Me.Buttonr1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Buttonr1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Buttonr1.FlatAppearance.BorderSize = 0
        Me.Buttonr1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonr1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonr1.Image = My.Resources.Resources.zur_webseite_10
        Me.Buttonr1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Buttonr1.Location = New System.Drawing.Point(727, 0)
        Me.Buttonr1.Name = "Buttonr1"
        Me.Buttonr1.Size = New System.Drawing.Size(215, 62)
        Me.Buttonr1.TabIndex = 52
        Me.Buttonr1.Text = "  Finanzplan Webseite"
        Me.Buttonr1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonr1.UseVisualStyleBackColor = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(933, 677)
        Me.Controls.Add(Me.Buttonr11)
        Me.Controls.Add(Me.Buttonr10)
        Me.Controls.Add(Me.Buttonr9)
        Me.Controls.Add(Me.Buttonr8)
        Me.Controls.Add(Me.Buttonr7)
        Me.Controls.Add(Me.Buttonr6)
        Me.Controls.Add(Me.Buttonr5)
        Me.Controls.Add(Me.Buttonr4)
        Me.Controls.Add(Me.Buttonr3)
        Me.Controls.Add(Me.Buttonr2)
        Me.Controls.Add(Me.Buttonr1)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.Buttonl11)
        Me.Controls.Add(Me.Buttonl10)
        Me.Controls.Add(Me.Buttonl9)
        Me.Controls.Add(Me.Buttonl8)
        Me.Controls.Add(Me.Buttonl7)
        Me.Controls.Add(Me.Buttonl6)
        Me.Controls.Add(Me.Buttonl5)
        Me.Controls.Add(Me.Buttonl4)
        Me.Controls.Add(Me.Buttonl3)
        Me.Controls.Add(Me.Buttonl2)
        Me.Controls.Add(Me.Buttonl1)
        Me.Controls.Add(Me.Buttonm3)
        Me.Controls.Add(Me.Buttonm2)
        Me.Controls.Add(Me.Buttonm1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label6)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(949, 715)
        Me.Name = "Form1"
        Me.Padding = New System.Windows.Forms.Padding(10, 0, 0, 20)
        Me.Text = "StaFi - StartCenter für Finanzfragen (.xls*)  "
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Buttonm3 As System.Windows.Forms.Button
    Friend WithEvents Buttonm2 As System.Windows.Forms.Button
    Friend WithEvents Buttonm1 As System.Windows.Forms.Button
    Friend WithEvents Buttonl11 As System.Windows.Forms.Button
    Friend WithEvents Buttonl10 As System.Windows.Forms.Button
    Friend WithEvents Buttonl9 As System.Windows.Forms.Button
    Friend WithEvents Buttonl8 As System.Windows.Forms.Button
    Friend WithEvents Buttonl7 As System.Windows.Forms.Button
    Friend WithEvents Buttonl6 As System.Windows.Forms.Button
    Friend WithEvents Buttonl5 As System.Windows.Forms.Button
    Friend WithEvents Buttonl4 As System.Windows.Forms.Button
    Friend WithEvents Buttonl3 As System.Windows.Forms.Button
    Friend WithEvents Buttonl2 As System.Windows.Forms.Button
    Friend WithEvents Buttonl1 As System.Windows.Forms.Button
    Friend WithEvents Buttonr11 As System.Windows.Forms.Button
    Friend WithEvents Buttonr10 As System.Windows.Forms.Button
    Friend WithEvents Buttonr9 As System.Windows.Forms.Button
    Friend WithEvents Buttonr8 As System.Windows.Forms.Button
    Friend WithEvents Buttonr7 As System.Windows.Forms.Button
    Friend WithEvents Buttonr6 As System.Windows.Forms.Button
    Friend WithEvents Buttonr5 As System.Windows.Forms.Button
    Friend WithEvents Buttonr4 As System.Windows.Forms.Button
    Friend WithEvents Buttonr3 As System.Windows.Forms.Button
    Friend WithEvents Buttonr2 As System.Windows.Forms.Button
    Friend WithEvents Buttonr1 As System.Windows.Forms.Button

End Class
