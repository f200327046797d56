Partial Class CableCurrentForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CableCurrentForm))
        Me.TimStart = New System.Windows.Forms.Timer(Me.components)
        Me.TimBar = New System.Windows.Forms.Timer(Me.components)
        Me.TimSchr = New System.Windows.Forms.Timer(Me.components)
        Me.TimVyp = New System.Windows.Forms.Timer(Me.components)
        Me.PowerInLabel = New System.Windows.Forms.Label()
        Me.cmbModpor = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtUloz = New System.Windows.Forms.TextBox()
        Me.InstallMethodCombo = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblPPoj = New System.Windows.Forms.Label()
        Me.ResultLabel = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.AllowableCurrentLabel = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTO = New System.Windows.Forms.TextBox()
        Me.txtPR = New System.Windows.Forms.TextBox()
        Me.txtPZV = New System.Windows.Forms.TextBox()
        Me.txtIz = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtMat = New System.Windows.Forms.TextBox()
        Me.cmbPoč = New System.Windows.Forms.ComboBox()
        Me.ArrangementCombo = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbTO = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CrossSectionCombo = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbPZV = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbIz = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbMat = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdVykon = New System.Windows.Forms.Button()
        Me.cmdIJITM = New System.Windows.Forms.Button()
        Me.cmdE2733 = New System.Windows.Forms.Button()
        Me.cmdgF = New System.Windows.Forms.Button()
        Me.cmdgF1 = New System.Windows.Forms.Button()
        Me.cmdIJIT = New System.Windows.Forms.Button()
        Me.cmdgG = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Bar = New System.Windows.Forms.ProgressBar()
        Me.imgSCHR = New System.Windows.Forms.PictureBox()
        Me.imgZem = New System.Windows.Forms.PictureBox()
        Me.imgNamitka = New System.Windows.Forms.PictureBox()
        Me.imgUloz = New System.Windows.Forms.PictureBox()
        Me.imgUSP = New System.Windows.Forms.PictureBox()
        Me.imgIz = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuPomoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUloz = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrumer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUsporadani = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCSN = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuLicence = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuZavri = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.imgSCHR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgZem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNamitka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgUloz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgUSP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgIz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TimStart
        '
        Me.TimStart.Enabled = True
        Me.TimStart.Interval = 1000
        '
        'TimBar
        '
        Me.TimBar.Interval = 5
        '
        'TimSchr
        '
        Me.TimSchr.Interval = 1500
        '
        'TimVyp
        '
        Me.TimVyp.Interval = 200
        '
        'PowerInLabel
        '
        Me.PowerInLabel.BackColor = System.Drawing.Color.Transparent
        Me.PowerInLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PowerInLabel.Location = New System.Drawing.Point(584, 380)
        Me.PowerInLabel.Name = "PowerInLabel"
        Me.PowerInLabel.Size = New System.Drawing.Size(77, 23)
        Me.PowerInLabel.TabIndex = 156
        '
        'cmbModpor
        '
        Me.cmbModpor.Enabled = False
        Me.cmbModpor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmbModpor.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmbModpor.FormattingEnabled = True
        Me.cmbModpor.Items.AddRange(New Object() {"0,7", "1", "1,5", "2", "2,5", "3"})
        Me.cmbModpor.Location = New System.Drawing.Point(198, 243)
        Me.cmbModpor.Name = "cmbModpor"
        Me.cmbModpor.Size = New System.Drawing.Size(96, 28)
        Me.cmbModpor.TabIndex = 109
        Me.cmbModpor.Text = "0,7"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label15.Location = New System.Drawing.Point(40, 246)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(144, 20)
        Me.Label15.TabIndex = 154
        Me.Label15.Text = "Měrný odpor země:"
        '
        'txtUloz
        '
        Me.txtUloz.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtUloz.Location = New System.Drawing.Point(146, 51)
        Me.txtUloz.Name = "txtUloz"
        Me.txtUloz.Size = New System.Drawing.Size(46, 20)
        Me.txtUloz.TabIndex = 151
        Me.txtUloz.Text = "2"
        Me.txtUloz.Visible = False
        '
        'InstallMethodCombo
        '
        Me.InstallMethodCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.InstallMethodCombo.ForeColor = System.Drawing.Color.DarkBlue
        Me.InstallMethodCombo.FormattingEnabled = True
        Me.InstallMethodCombo.Items.AddRange(New Object() {"A1", "A2", "B1", "B2", "C", "D", "E"})
        Me.InstallMethodCombo.Location = New System.Drawing.Point(198, 46)
        Me.InstallMethodCombo.Name = "InstallMethodCombo"
        Me.InstallMethodCombo.Size = New System.Drawing.Size(96, 28)
        Me.InstallMethodCombo.TabIndex = 102
        Me.InstallMethodCombo.Text = "A2"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label14.Location = New System.Drawing.Point(40, 49)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 20)
        Me.Label14.TabIndex = 150
        Me.Label14.Text = "Uložení:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label13.Location = New System.Drawing.Point(300, 206)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 20)
        Me.Label13.TabIndex = 149
        Me.Label13.Text = "mm2"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label11.Location = New System.Drawing.Point(300, 286)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(25, 20)
        Me.Label11.TabIndex = 148
        Me.Label11.Text = "°C"
        '
        'lblPPoj
        '
        Me.lblPPoj.BackColor = System.Drawing.Color.Transparent
        Me.lblPPoj.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPPoj.Location = New System.Drawing.Point(566, 286)
        Me.lblPPoj.Name = "lblPPoj"
        Me.lblPPoj.Size = New System.Drawing.Size(42, 25)
        Me.lblPPoj.TabIndex = 147
        Me.lblPPoj.Visible = False
        '
        'ResultLabel
        '
        Me.ResultLabel.BackColor = System.Drawing.Color.Transparent
        Me.ResultLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ResultLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ResultLabel.Location = New System.Drawing.Point(401, 367)
        Me.ResultLabel.Name = "ResultLabel"
        Me.ResultLabel.Size = New System.Drawing.Size(215, 68)
        Me.ResultLabel.TabIndex = 142
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label12.Location = New System.Drawing.Point(574, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 24)
        Me.Label12.TabIndex = 141
        Me.Label12.Text = "A"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AllowableCurrentLabel
        '
        Me.AllowableCurrentLabel.BackColor = System.Drawing.Color.Transparent
        Me.AllowableCurrentLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.AllowableCurrentLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.AllowableCurrentLabel.Location = New System.Drawing.Point(515, 54)
        Me.AllowableCurrentLabel.Name = "AllowableCurrentLabel"
        Me.AllowableCurrentLabel.Size = New System.Drawing.Size(62, 24)
        Me.AllowableCurrentLabel.TabIndex = 140
        Me.AllowableCurrentLabel.Text = "14"
        Me.AllowableCurrentLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label10.Location = New System.Drawing.Point(524, 54)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(0, 20)
        Me.Label10.TabIndex = 139
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label9.Location = New System.Drawing.Point(395, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(123, 20)
        Me.Label9.TabIndex = 138
        Me.Label9.Text = "Dovolený proud:"
        '
        'txtTO
        '
        Me.txtTO.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtTO.Location = New System.Drawing.Point(146, 288)
        Me.txtTO.Name = "txtTO"
        Me.txtTO.Size = New System.Drawing.Size(46, 20)
        Me.txtTO.TabIndex = 137
        Me.txtTO.Text = "5"
        Me.txtTO.Visible = False
        '
        'txtPR
        '
        Me.txtPR.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtPR.Location = New System.Drawing.Point(146, 206)
        Me.txtPR.Name = "txtPR"
        Me.txtPR.Size = New System.Drawing.Size(46, 20)
        Me.txtPR.TabIndex = 136
        Me.txtPR.Text = "1"
        Me.txtPR.Visible = False
        '
        'txtPZV
        '
        Me.txtPZV.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtPZV.Location = New System.Drawing.Point(146, 166)
        Me.txtPZV.Name = "txtPZV"
        Me.txtPZV.Size = New System.Drawing.Size(46, 20)
        Me.txtPZV.TabIndex = 135
        Me.txtPZV.Text = "1"
        Me.txtPZV.Visible = False
        '
        'txtIz
        '
        Me.txtIz.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtIz.Location = New System.Drawing.Point(146, 128)
        Me.txtIz.Name = "txtIz"
        Me.txtIz.Size = New System.Drawing.Size(46, 20)
        Me.txtIz.TabIndex = 134
        Me.txtIz.Text = "1"
        Me.txtIz.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label8.Location = New System.Drawing.Point(40, 398)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(207, 20)
        Me.Label8.TabIndex = 132
        Me.Label8.Text = "(počet seskupených kabelů)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label7.Location = New System.Drawing.Point(40, 370)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 20)
        Me.Label7.TabIndex = 131
        Me.Label7.Text = "Počet obvodů:"
        '
        'txtMat
        '
        Me.txtMat.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtMat.Location = New System.Drawing.Point(146, 88)
        Me.txtMat.Name = "txtMat"
        Me.txtMat.Size = New System.Drawing.Size(46, 20)
        Me.txtMat.TabIndex = 133
        Me.txtMat.Text = "1"
        Me.txtMat.Visible = False
        '
        'cmbPoč
        '
        Me.cmbPoč.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmbPoč.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmbPoč.FormattingEnabled = True
        Me.cmbPoč.Items.AddRange(New Object() {"1", "2", "3", "4", "6", "9", "12", "16", "20"})
        Me.cmbPoč.Location = New System.Drawing.Point(198, 367)
        Me.cmbPoč.Name = "cmbPoč"
        Me.cmbPoč.Size = New System.Drawing.Size(96, 28)
        Me.cmbPoč.TabIndex = 112
        Me.cmbPoč.Text = "1"
        '
        'ArrangementCombo
        '
        Me.ArrangementCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ArrangementCombo.ForeColor = System.Drawing.Color.DarkBlue
        Me.ArrangementCombo.FormattingEnabled = True
        Me.ArrangementCombo.Items.AddRange(New Object() {"1", "2", "2 - V", "3", "3 - V", "4", "4 - V", "5", "5 - V"})
        Me.ArrangementCombo.Location = New System.Drawing.Point(198, 323)
        Me.ArrangementCombo.Name = "ArrangementCombo"
        Me.ArrangementCombo.Size = New System.Drawing.Size(96, 28)
        Me.ArrangementCombo.TabIndex = 111
        Me.ArrangementCombo.Text = "1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label6.Location = New System.Drawing.Point(40, 326)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 20)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Uspořádání:"
        '
        'cmbTO
        '
        Me.cmbTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmbTO.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmbTO.FormattingEnabled = True
        Me.cmbTO.Items.AddRange(New Object() {"10", "15", "20", "25", "30", "35", "40", "45", "50", "55"})
        Me.cmbTO.Location = New System.Drawing.Point(198, 283)
        Me.cmbTO.Name = "cmbTO"
        Me.cmbTO.Size = New System.Drawing.Size(96, 28)
        Me.cmbTO.TabIndex = 110
        Me.cmbTO.Text = "30"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label5.Location = New System.Drawing.Point(40, 286)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 20)
        Me.Label5.TabIndex = 129
        Me.Label5.Text = "Teplota okolí:"
        '
        'CrossSectionCombo
        '
        Me.CrossSectionCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CrossSectionCombo.ForeColor = System.Drawing.Color.DarkBlue
        Me.CrossSectionCombo.FormattingEnabled = True
        Me.CrossSectionCombo.Items.AddRange(New Object() {"1,5", "2,5", "4", "6", "10", "16", "25", "35", "50", "70", "95", "120", "150", "185", "240", "300"})
        Me.CrossSectionCombo.Location = New System.Drawing.Point(198, 203)
        Me.CrossSectionCombo.Name = "CrossSectionCombo"
        Me.CrossSectionCombo.Size = New System.Drawing.Size(96, 28)
        Me.CrossSectionCombo.TabIndex = 108
        Me.CrossSectionCombo.Text = "1,5"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label4.Location = New System.Drawing.Point(40, 206)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 20)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Průřez vodičů:"
        '
        'cmbPZV
        '
        Me.cmbPZV.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmbPZV.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmbPZV.FormattingEnabled = True
        Me.cmbPZV.Items.AddRange(New Object() {"2", "3"})
        Me.cmbPZV.Location = New System.Drawing.Point(198, 163)
        Me.cmbPZV.Name = "cmbPZV"
        Me.cmbPZV.Size = New System.Drawing.Size(96, 28)
        Me.cmbPZV.TabIndex = 107
        Me.cmbPZV.Text = "2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label3.Location = New System.Drawing.Point(40, 166)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 20)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "Počet zatíž. vodičů:"
        '
        'cmbIz
        '
        Me.cmbIz.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmbIz.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmbIz.FormattingEnabled = True
        Me.cmbIz.Items.AddRange(New Object() {"PVC", "XLPE", "EPR", "G"})
        Me.cmbIz.Location = New System.Drawing.Point(198, 123)
        Me.cmbIz.Name = "cmbIz"
        Me.cmbIz.Size = New System.Drawing.Size(96, 28)
        Me.cmbIz.TabIndex = 105
        Me.cmbIz.Text = "PVC"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label2.Location = New System.Drawing.Point(40, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 20)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "Izolace pláště:"
        '
        'cmbMat
        '
        Me.cmbMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmbMat.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmbMat.FormattingEnabled = True
        Me.cmbMat.Items.AddRange(New Object() {"měď", "hliník"})
        Me.cmbMat.Location = New System.Drawing.Point(198, 83)
        Me.cmbMat.Name = "cmbMat"
        Me.cmbMat.Size = New System.Drawing.Size(96, 28)
        Me.cmbMat.TabIndex = 104
        Me.cmbMat.Text = "měď"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label1.Location = New System.Drawing.Point(40, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 20)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Materiál jader:"
        '
        'cmdVykon
        '
        Me.cmdVykon.BackColor = System.Drawing.Color.SkyBlue
        Me.cmdVykon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdVykon.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmdVykon.Location = New System.Drawing.Point(363, 163)
        Me.cmdVykon.Name = "cmdVykon"
        Me.cmdVykon.Size = New System.Drawing.Size(153, 34)
        Me.cmdVykon.TabIndex = 115
        Me.cmdVykon.Tag = "vvv"
        Me.cmdVykon.Text = "Výkonové jističe"
        Me.cmdVykon.UseVisualStyleBackColor = False
        '
        'cmdIJITM
        '
        Me.cmdIJITM.BackColor = System.Drawing.Color.SkyBlue
        Me.cmdIJITM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdIJITM.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmdIJITM.Location = New System.Drawing.Point(363, 123)
        Me.cmdIJITM.Name = "cmdIJITM"
        Me.cmdIJITM.Size = New System.Drawing.Size(153, 34)
        Me.cmdIJITM.TabIndex = 114
        Me.cmdIJITM.Tag = "vvv"
        Me.cmdIJITM.Text = "Motorové spouštěče"
        Me.cmdIJITM.UseVisualStyleBackColor = False
        '
        'cmdE2733
        '
        Me.cmdE2733.BackColor = System.Drawing.Color.SkyBlue
        Me.cmdE2733.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdE2733.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmdE2733.Location = New System.Drawing.Point(522, 203)
        Me.cmdE2733.Name = "cmdE2733"
        Me.cmdE2733.Size = New System.Drawing.Size(153, 34)
        Me.cmdE2733.TabIndex = 123
        Me.cmdE2733.Tag = "vvv"
        Me.cmdE2733.Text = "Pojistka E27, E33"
        Me.cmdE2733.UseVisualStyleBackColor = False
        '
        'cmdgF
        '
        Me.cmdgF.BackColor = System.Drawing.Color.SkyBlue
        Me.cmdgF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdgF.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmdgF.Location = New System.Drawing.Point(522, 163)
        Me.cmdgF.Name = "cmdgF"
        Me.cmdgF.Size = New System.Drawing.Size(153, 34)
        Me.cmdgF.TabIndex = 122
        Me.cmdgF.Tag = "vvv"
        Me.cmdgF.Text = "Pojistka gF"
        Me.cmdgF.UseVisualStyleBackColor = False
        '
        'cmdgF1
        '
        Me.cmdgF1.BackColor = System.Drawing.Color.SkyBlue
        Me.cmdgF1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdgF1.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmdgF1.Location = New System.Drawing.Point(522, 123)
        Me.cmdgF1.Name = "cmdgF1"
        Me.cmdgF1.Size = New System.Drawing.Size(153, 34)
        Me.cmdgF1.TabIndex = 121
        Me.cmdgF1.Tag = "vvv"
        Me.cmdgF1.Text = "Pojistka gF1"
        Me.cmdgF1.UseVisualStyleBackColor = False
        '
        'cmdIJIT
        '
        Me.cmdIJIT.BackColor = System.Drawing.Color.SkyBlue
        Me.cmdIJIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdIJIT.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmdIJIT.Location = New System.Drawing.Point(363, 83)
        Me.cmdIJIT.Name = "cmdIJIT"
        Me.cmdIJIT.Size = New System.Drawing.Size(153, 34)
        Me.cmdIJIT.TabIndex = 113
        Me.cmdIJIT.Tag = "vvv"
        Me.cmdIJIT.Text = "Instalační jističe"
        Me.cmdIJIT.UseVisualStyleBackColor = False
        '
        'cmdgG
        '
        Me.cmdgG.BackColor = System.Drawing.Color.SkyBlue
        Me.cmdgG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdgG.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmdgG.Location = New System.Drawing.Point(522, 83)
        Me.cmdgG.Name = "cmdgG"
        Me.cmdgG.Size = New System.Drawing.Size(153, 34)
        Me.cmdgG.TabIndex = 120
        Me.cmdgG.Tag = "vvv"
        Me.cmdgG.Text = "Pojistka gG"
        Me.cmdgG.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(344, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(5, 429)
        Me.Panel1.TabIndex = 124
        '
        'Bar
        '
        Me.Bar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar.Location = New System.Drawing.Point(0, 453)
        Me.Bar.Maximum = 101
        Me.Bar.Name = "Bar"
        Me.Bar.Size = New System.Drawing.Size(687, 18)
        Me.Bar.TabIndex = 103
        '
        'imgSCHR
        '
        Me.imgSCHR.BackColor = System.Drawing.Color.Transparent
        Me.imgSCHR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgSCHR.Image = My.Resources.Resources.SCHR
        Me.imgSCHR.Location = New System.Drawing.Point(609, 306)
        Me.imgSCHR.Name = "imgSCHR"
        Me.imgSCHR.Size = New System.Drawing.Size(38, 40)
        Me.imgSCHR.TabIndex = 157
        Me.imgSCHR.TabStop = False
        Me.imgSCHR.Visible = False
        '
        'imgZem
        '
        Me.imgZem.BackColor = System.Drawing.Color.Transparent
        Me.imgZem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgZem.Image = My.Resources.Resources.Aut
        Me.imgZem.Location = New System.Drawing.Point(300, 237)
        Me.imgZem.Name = "imgZem"
        Me.imgZem.Size = New System.Drawing.Size(38, 40)
        Me.imgZem.TabIndex = 155
        Me.imgZem.TabStop = False
        '
        'imgNamitka
        '
        Me.imgNamitka.BackColor = System.Drawing.Color.Transparent
        Me.imgNamitka.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgNamitka.Image = My.Resources.Resources.NAMITKA
        Me.imgNamitka.Location = New System.Drawing.Point(623, 42)
        Me.imgNamitka.Name = "imgNamitka"
        Me.imgNamitka.Size = New System.Drawing.Size(42, 35)
        Me.imgNamitka.TabIndex = 153
        Me.imgNamitka.TabStop = False
        '
        'imgUloz
        '
        Me.imgUloz.BackColor = System.Drawing.Color.Transparent
        Me.imgUloz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgUloz.Image = My.Resources.Resources.Aut
        Me.imgUloz.Location = New System.Drawing.Point(300, 42)
        Me.imgUloz.Name = "imgUloz"
        Me.imgUloz.Size = New System.Drawing.Size(38, 40)
        Me.imgUloz.TabIndex = 152
        Me.imgUloz.TabStop = False
        '
        'imgUSP
        '
        Me.imgUSP.BackColor = System.Drawing.Color.Transparent
        Me.imgUSP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgUSP.Image = My.Resources.Resources.Aut
        Me.imgUSP.Location = New System.Drawing.Point(300, 317)
        Me.imgUSP.Name = "imgUSP"
        Me.imgUSP.Size = New System.Drawing.Size(38, 40)
        Me.imgUSP.TabIndex = 146
        Me.imgUSP.TabStop = False
        '
        'imgIz
        '
        Me.imgIz.BackColor = System.Drawing.Color.Transparent
        Me.imgIz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgIz.Image = My.Resources.Resources.Aut
        Me.imgIz.Location = New System.Drawing.Point(300, 117)
        Me.imgIz.Name = "imgIz"
        Me.imgIz.Size = New System.Drawing.Size(38, 40)
        Me.imgIz.TabIndex = 145
        Me.imgIz.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPomoc})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(687, 24)
        Me.MenuStrip1.TabIndex = 158
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuPomoc
        '
        Me.mnuPomoc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUloz, Me.mnuPrumer, Me.mnuUsporadani, Me.mnuCSN, Me.ToolStripSeparator1, Me.mnuLicence, Me.mnuZavri})
        Me.mnuPomoc.Name = "mnuPomoc"
        Me.mnuPomoc.Size = New System.Drawing.Size(57, 20)
        Me.mnuPomoc.Text = "Pomoc"
        '
        'mnuUloz
        '
        Me.mnuUloz.Name = "mnuUloz"
        Me.mnuUloz.Size = New System.Drawing.Size(243, 22)
        Me.mnuUloz.Text = "Způsoby uložení"
        '
        'mnuPrumer
        '
        Me.mnuPrumer.Name = "mnuPrumer"
        Me.mnuPrumer.Size = New System.Drawing.Size(243, 22)
        Me.mnuPrumer.Text = "Průřez - průměr"
        '
        'mnuUsporadani
        '
        Me.mnuUsporadani.Name = "mnuUsporadani"
        Me.mnuUsporadani.Size = New System.Drawing.Size(243, 22)
        Me.mnuUsporadani.Text = "Uspořádání seskupených kabelů"
        '
        'mnuCSN
        '
        Me.mnuCSN.Name = "mnuCSN"
        Me.mnuCSN.Size = New System.Drawing.Size(243, 22)
        Me.mnuCSN.Text = "Informace z ČSN"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(240, 6)
        '
        'mnuLicence
        '
        Me.mnuLicence.Name = "mnuLicence"
        Me.mnuLicence.Size = New System.Drawing.Size(243, 22)
        Me.mnuLicence.Text = "Licence"
        '
        'mnuZavri
        '
        Me.mnuZavri.Name = "mnuZavri"
        Me.mnuZavri.Size = New System.Drawing.Size(243, 22)
        Me.mnuZavri.Text = "Zavřít"
        '
        'CableCurrentForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Azure
        Me.ClientSize = New System.Drawing.Size(687, 471)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.imgSCHR)
        Me.Controls.Add(Me.PowerInLabel)
        Me.Controls.Add(Me.imgZem)
        Me.Controls.Add(Me.cmbModpor)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.imgNamitka)
        Me.Controls.Add(Me.imgUloz)
        Me.Controls.Add(Me.txtUloz)
        Me.Controls.Add(Me.InstallMethodCombo)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblPPoj)
        Me.Controls.Add(Me.imgUSP)
        Me.Controls.Add(Me.imgIz)
        Me.Controls.Add(Me.ResultLabel)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.AllowableCurrentLabel)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtTO)
        Me.Controls.Add(Me.txtPR)
        Me.Controls.Add(Me.txtPZV)
        Me.Controls.Add(Me.txtIz)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtMat)
        Me.Controls.Add(Me.cmbPoč)
        Me.Controls.Add(Me.ArrangementCombo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbTO)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CrossSectionCombo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbPZV)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbIz)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbMat)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdVykon)
        Me.Controls.Add(Me.cmdIJITM)
        Me.Controls.Add(Me.cmdE2733)
        Me.Controls.Add(Me.cmdgF)
        Me.Controls.Add(Me.cmdgF1)
        Me.Controls.Add(Me.cmdIJIT)
        Me.Controls.Add(Me.cmdgG)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Bar)
        Me.ForeColor = System.Drawing.Color.DarkBlue
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CableCurrentForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Jištění kabelů, verze 3.0"
        CType(Me.imgSCHR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgZem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNamitka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgUloz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgUSP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgIz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
