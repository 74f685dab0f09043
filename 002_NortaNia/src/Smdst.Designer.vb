Partial Class Smdst
    Inherits System.Windows.Forms.Form

    'Anmerkung: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Smdst))
        Me.CKMiniM = New System.Windows.Forms.Button()
        Me.CKClose = New System.Windows.Forms.Button()
        Me.SmT1 = New System.Windows.Forms.Label()
        Me.SmT2 = New System.Windows.Forms.Label()
        Me.SmT3 = New System.Windows.Forms.Label()
        Me.SmT4 = New System.Windows.Forms.Label()
        Me.SmT5 = New System.Windows.Forms.Label()
        Me.SmT6 = New System.Windows.Forms.Label()
        Me.SmT7 = New System.Windows.Forms.Label()
        Me.SmT8 = New System.Windows.Forms.Label()
        Me.SmT9 = New System.Windows.Forms.Label()
        Me.SmT10 = New System.Windows.Forms.Label()
        Me.SmT11 = New System.Windows.Forms.Label()
        Me.SmT12 = New System.Windows.Forms.Label()
        Me.SmT13 = New System.Windows.Forms.Label()
        Me.SmT14 = New System.Windows.Forms.Label()
        Me.SmT15 = New System.Windows.Forms.Label()
        Me.SmT16 = New System.Windows.Forms.Label()
        Me.SmBt = New System.Windows.Forms.TextBox()
        Me.SmBtTl = New System.Windows.Forms.Label()
        Me.SmBCko = New System.Windows.Forms.Button()
        Me.SmLskr = New System.Windows.Forms.Label()
        Me.Smotm = New System.Windows.Forms.Button()
        Me.SmTgIVPr = New System.Windows.Forms.Button()
        Me.SmLBtA = New System.Windows.Forms.Label()
        Me.SmLBtB = New System.Windows.Forms.Label()
        Me.SmLBtC = New System.Windows.Forms.Label()
        Me.Smpkru = New System.Windows.Forms.Label()
        Me.Smpkrd = New System.Windows.Forms.Label()
        Me.Smplru = New System.Windows.Forms.Label()
        Me.Smplrd = New System.Windows.Forms.Label()
        Me.Smalldefault = New System.Windows.Forms.Button()
        Me.SmVerf1 = New System.Windows.Forms.Label()
        Me.SmVerf2 = New System.Windows.Forms.Label()
        Me.SmVerf3 = New System.Windows.Forms.Label()
        Me.SmVerf4 = New System.Windows.Forms.Label()
        Me.SmVerf5 = New System.Windows.Forms.Label()
        Me.SmVerf6 = New System.Windows.Forms.Label()
        Me.SmVerf7 = New System.Windows.Forms.Label()
        Me.SmVerf8 = New System.Windows.Forms.Label()
        Me.SmVerf9 = New System.Windows.Forms.Label()
        Me.SmVerf10 = New System.Windows.Forms.Label()
        Me.SmVerf11 = New System.Windows.Forms.Label()
        Me.SmVerf12 = New System.Windows.Forms.Label()
        Me.SmVerf13 = New System.Windows.Forms.Label()
        Me.SmVerf14 = New System.Windows.Forms.Label()
        Me.SmVerf15 = New System.Windows.Forms.Label()
        Me.SmVerf16 = New System.Windows.Forms.Label()
        Me.SmTgclac = New System.Windows.Forms.Button()
        Me.SmsvT = New System.Windows.Forms.Button()
        Me.SmVT = New System.Windows.Forms.Button()
        Me.SmabPr = New System.Windows.Forms.Button()
        Me.paAusgabe = New System.Windows.Forms.Panel()
        Me.SmDA = New System.Windows.Forms.Button()
        Me.SmDB = New System.Windows.Forms.Button()
        Me.SmDC = New System.Windows.Forms.Button()
        Me.Sm1F3F = New System.Windows.Forms.Button()
        Me.SmSKE = New System.Windows.Forms.Button()
        Me.SmSaz = New System.Windows.Forms.Button()
        Me.Smreset = New System.Windows.Forms.Button()
        Me.SmBasiswert = New System.Windows.Forms.Label()
        Me.SmDatum = New System.Windows.Forms.Label()
        Me.SmBoerse = New System.Windows.Forms.Label()
        Me.SmLBoerse = New System.Windows.Forms.Label()
        Me.SmLBasiswert = New System.Windows.Forms.Label()
        Me.SmLDatum = New System.Windows.Forms.Label()
        Me.Sm3D = New System.Windows.Forms.Button()
        Me.SmFk = New System.Windows.Forms.Button()
        Me.SmABCaus = New System.Windows.Forms.Panel()
        Me.Fzuo = New System.Windows.Forms.Panel()
        Me.SMUWrt = New System.Windows.Forms.Label()
        Me.SmLUWrt = New System.Windows.Forms.Label()
        Me.SmDaz = New System.Windows.Forms.Button()
        Me.SmSystlfzt = New System.Windows.Forms.Label()
        Me.SmSlA = New System.Windows.Forms.Label()
        Me.SmSlAT = New System.Windows.Forms.Label()
        Me.SmBtA = New System.Windows.Forms.Label()
        Me.SmBtB = New System.Windows.Forms.Label()
        Me.SmBtC = New System.Windows.Forms.Label()
        Me.SmSLklO = New System.Windows.Forms.Label()
        Me.SmSLllO = New System.Windows.Forms.Label()
        Me.SmSklO = New System.Windows.Forms.Label()
        Me.SmSllO = New System.Windows.Forms.Label()
        Me.Sm3Mr = New System.Windows.Forms.Label()
        Me.SmLslr = New System.Windows.Forms.Label()
        Me.Smskr = New System.Windows.Forms.Label()
        Me.Smslr = New System.Windows.Forms.Label()
        Me.SmLpkr = New System.Windows.Forms.Label()
        Me.SmLplr = New System.Windows.Forms.Label()
        Me.Smpkr = New System.Windows.Forms.TextBox()
        Me.Smplr = New System.Windows.Forms.TextBox()
        Me.SmBr = New System.Windows.Forms.Button()
        Me.SmLskIV = New System.Windows.Forms.Label()
        Me.SmLslIV = New System.Windows.Forms.Label()
        Me.SmskIV = New System.Windows.Forms.Label()
        Me.SmslIV = New System.Windows.Forms.Label()
        Me.SmLpkIV = New System.Windows.Forms.Label()
        Me.SmLplIV = New System.Windows.Forms.Label()
        Me.SmpkIV = New System.Windows.Forms.TextBox()
        Me.SmplIV = New System.Windows.Forms.TextBox()
        Me.SmpkIVd = New System.Windows.Forms.Label()
        Me.SmpkIVu = New System.Windows.Forms.Label()
        Me.SmplIVu = New System.Windows.Forms.Label()
        Me.SmplIVd = New System.Windows.Forms.Label()
        Me.SmpmIVd = New System.Windows.Forms.Label()
        Me.SmpmIVu = New System.Windows.Forms.Label()
        Me.SmLsW = New System.Windows.Forms.Label()
        Me.SmsW = New System.Windows.Forms.TextBox()
        Me.SmsWu = New System.Windows.Forms.Label()
        Me.SmsWd = New System.Windows.Forms.Label()
        Me.SmMMF = New System.Windows.Forms.Button()
        Me.SmKS = New System.Windows.Forms.Button()
        Me.SmKsA = New System.Windows.Forms.Label()
        Me.THFSt = New System.Windows.Forms.Timer(Me.components)
        Me.SmAutorefresh = New System.Windows.Forms.Timer(Me.components)
        Me.Zllbl = New System.Windows.Forms.Label()
        Me.LHlpUst = New System.Windows.Forms.Label()
        Me.SmLWingref = New System.Windows.Forms.Label()
        Me.SmTWingref = New System.Windows.Forms.Label()
        Me.SmFtbA = New System.Windows.Forms.Label()
        Me.SmFtbB = New System.Windows.Forms.Label()
        Me.SmFtbC = New System.Windows.Forms.Label()
        Me.SmLFkDe = New System.Windows.Forms.Label()
        Me.SmTFkDe = New System.Windows.Forms.TextBox()
        Me.SmLZmdn = New System.Windows.Forms.Button()
        Me.SmLZmup = New System.Windows.Forms.Button()
        Me.SmLVdBe = New System.Windows.Forms.Label()
        Me.SmLVdAg = New System.Windows.Forms.Label()
        Me.KdSpLg = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CKMiniM
        '
        Me.CKMiniM.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKMiniM.BackgroundImage = My.Resources.Resources.M1
        Me.CKMiniM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKMiniM.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CKMiniM.FlatAppearance.BorderSize = 0
        Me.CKMiniM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKMiniM.Location = New System.Drawing.Point(950, 8)
        Me.CKMiniM.MaximumSize = New System.Drawing.Size(30, 12)
        Me.CKMiniM.MinimumSize = New System.Drawing.Size(30, 12)
        Me.CKMiniM.Name = "CKMiniM"
        Me.CKMiniM.Size = New System.Drawing.Size(30, 12)
        Me.CKMiniM.TabIndex = 106
        Me.CKMiniM.UseVisualStyleBackColor = False
        '
        'CKClose
        '
        Me.CKClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKClose.BackgroundImage = My.Resources.Resources.C1
        Me.CKClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKClose.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CKClose.FlatAppearance.BorderSize = 0
        Me.CKClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKClose.Location = New System.Drawing.Point(983, 8)
        Me.CKClose.Margin = New System.Windows.Forms.Padding(0)
        Me.CKClose.MaximumSize = New System.Drawing.Size(30, 12)
        Me.CKClose.MinimumSize = New System.Drawing.Size(30, 12)
        Me.CKClose.Name = "CKClose"
        Me.CKClose.Size = New System.Drawing.Size(30, 12)
        Me.CKClose.TabIndex = 107
        Me.CKClose.UseVisualStyleBackColor = False
        '
        'SmT1
        '
        Me.SmT1.BackColor = System.Drawing.Color.Transparent
        Me.SmT1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmT1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmT1.Image = My.Resources.Resources.SmT_normal
        Me.SmT1.Location = New System.Drawing.Point(12, 68)
        Me.SmT1.MaximumSize = New System.Drawing.Size(30, 25)
        Me.SmT1.MinimumSize = New System.Drawing.Size(30, 25)
        Me.SmT1.Name = "SmT1"
        Me.SmT1.Size = New System.Drawing.Size(30, 25)
        Me.SmT1.TabIndex = 108
        Me.SmT1.Text = "1"
        Me.SmT1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmT2
        '
        Me.SmT2.BackColor = System.Drawing.Color.Transparent
        Me.SmT2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmT2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmT2.Image = My.Resources.Resources.SmT_normal
        Me.SmT2.Location = New System.Drawing.Point(12, 99)
        Me.SmT2.MaximumSize = New System.Drawing.Size(30, 25)
        Me.SmT2.MinimumSize = New System.Drawing.Size(30, 25)
        Me.SmT2.Name = "SmT2"
        Me.SmT2.Size = New System.Drawing.Size(30, 25)
        Me.SmT2.TabIndex = 109
        Me.SmT2.Text = "2"
        Me.SmT2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmT3
        '
        Me.SmT3.BackColor = System.Drawing.Color.Transparent
        Me.SmT3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmT3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmT3.Image = My.Resources.Resources.SmT_normal
        Me.SmT3.Location = New System.Drawing.Point(12, 130)
        Me.SmT3.MaximumSize = New System.Drawing.Size(30, 25)
        Me.SmT3.MinimumSize = New System.Drawing.Size(30, 25)
        Me.SmT3.Name = "SmT3"
        Me.SmT3.Size = New System.Drawing.Size(30, 25)
        Me.SmT3.TabIndex = 110
        Me.SmT3.Text = "3"
        Me.SmT3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmT4
        '
        Me.SmT4.BackColor = System.Drawing.Color.Transparent
        Me.SmT4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmT4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmT4.Image = My.Resources.Resources.SmT_normal
        Me.SmT4.Location = New System.Drawing.Point(12, 161)
        Me.SmT4.MaximumSize = New System.Drawing.Size(30, 25)
        Me.SmT4.MinimumSize = New System.Drawing.Size(30, 25)
        Me.SmT4.Name = "SmT4"
        Me.SmT4.Size = New System.Drawing.Size(30, 25)
        Me.SmT4.TabIndex = 111
        Me.SmT4.Text = "4"
        Me.SmT4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmT5
        '
        Me.SmT5.BackColor = System.Drawing.Color.Transparent
        Me.SmT5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmT5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmT5.Image = My.Resources.Resources.SmT_normal
        Me.SmT5.Location = New System.Drawing.Point(12, 192)
        Me.SmT5.MaximumSize = New System.Drawing.Size(30, 25)
        Me.SmT5.MinimumSize = New System.Drawing.Size(30, 25)
        Me.SmT5.Name = "SmT5"
        Me.SmT5.Size = New System.Drawing.Size(30, 25)
        Me.SmT5.TabIndex = 112
        Me.SmT5.Text = "5"
        Me.SmT5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmT6
        '
        Me.SmT6.BackColor = System.Drawing.Color.Transparent
        Me.SmT6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmT6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmT6.Image = My.Resources.Resources.SmT_normal
        Me.SmT6.Location = New System.Drawing.Point(12, 223)
        Me.SmT6.MaximumSize = New System.Drawing.Size(30, 25)
        Me.SmT6.MinimumSize = New System.Drawing.Size(30, 25)
        Me.SmT6.Name = "SmT6"
        Me.SmT6.Size = New System.Drawing.Size(30, 25)
        Me.SmT6.TabIndex = 113
        Me.SmT6.Text = "6"
        Me.SmT6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmT7
        '
        Me.SmT7.BackColor = System.Drawing.Color.Transparent
        Me.SmT7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmT7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmT7.Image = My.Resources.Resources.SmT_normal
        Me.SmT7.Location = New System.Drawing.Point(12, 254)
        Me.SmT7.MaximumSize = New System.Drawing.Size(30, 25)
        Me.SmT7.MinimumSize = New System.Drawing.Size(30, 25)
        Me.SmT7.Name = "SmT7"
        Me.SmT7.Size = New System.Drawing.Size(30, 25)
        Me.SmT7.TabIndex = 114
        Me.SmT7.Text = "7"
        Me.SmT7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmT8
        '
        Me.SmT8.BackColor = System.Drawing.Color.Transparent
        Me.SmT8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmT8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmT8.Image = My.Resources.Resources.SmT_normal
        Me.SmT8.Location = New System.Drawing.Point(12, 285)
        Me.SmT8.MaximumSize = New System.Drawing.Size(30, 25)
        Me.SmT8.MinimumSize = New System.Drawing.Size(30, 25)
        Me.SmT8.Name = "SmT8"
        Me.SmT8.Size = New System.Drawing.Size(30, 25)
        Me.SmT8.TabIndex = 115
        Me.SmT8.Text = "8"
        Me.SmT8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmT9
        '
        Me.SmT9.BackColor = System.Drawing.Color.Transparent
        Me.SmT9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmT9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmT9.Image = My.Resources.Resources.SmT_normal
        Me.SmT9.Location = New System.Drawing.Point(12, 316)
        Me.SmT9.MaximumSize = New System.Drawing.Size(30, 25)
        Me.SmT9.MinimumSize = New System.Drawing.Size(30, 25)
        Me.SmT9.Name = "SmT9"
        Me.SmT9.Size = New System.Drawing.Size(30, 25)
        Me.SmT9.TabIndex = 116
        Me.SmT9.Text = "9"
        Me.SmT9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmT10
        '
        Me.SmT10.BackColor = System.Drawing.Color.Transparent
        Me.SmT10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmT10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmT10.Image = My.Resources.Resources.SmT_normal
        Me.SmT10.Location = New System.Drawing.Point(12, 347)
        Me.SmT10.MaximumSize = New System.Drawing.Size(30, 25)
        Me.SmT10.MinimumSize = New System.Drawing.Size(30, 25)
        Me.SmT10.Name = "SmT10"
        Me.SmT10.Size = New System.Drawing.Size(30, 25)
        Me.SmT10.TabIndex = 117
        Me.SmT10.Text = "10"
        Me.SmT10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmT11
        '
        Me.SmT11.BackColor = System.Drawing.Color.Transparent
        Me.SmT11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmT11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmT11.Image = My.Resources.Resources.SmT_normal
        Me.SmT11.Location = New System.Drawing.Point(12, 378)
        Me.SmT11.MaximumSize = New System.Drawing.Size(30, 25)
        Me.SmT11.MinimumSize = New System.Drawing.Size(30, 25)
        Me.SmT11.Name = "SmT11"
        Me.SmT11.Size = New System.Drawing.Size(30, 25)
        Me.SmT11.TabIndex = 118
        Me.SmT11.Text = "11"
        Me.SmT11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmT12
        '
        Me.SmT12.BackColor = System.Drawing.Color.Transparent
        Me.SmT12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmT12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmT12.Image = My.Resources.Resources.SmT_normal
        Me.SmT12.Location = New System.Drawing.Point(12, 409)
        Me.SmT12.MaximumSize = New System.Drawing.Size(30, 25)
        Me.SmT12.MinimumSize = New System.Drawing.Size(30, 25)
        Me.SmT12.Name = "SmT12"
        Me.SmT12.Size = New System.Drawing.Size(30, 25)
        Me.SmT12.TabIndex = 119
        Me.SmT12.Text = "12"
        Me.SmT12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmT13
        '
        Me.SmT13.BackColor = System.Drawing.Color.Transparent
        Me.SmT13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmT13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmT13.Image = My.Resources.Resources.SmT_normal
        Me.SmT13.Location = New System.Drawing.Point(12, 440)
        Me.SmT13.MaximumSize = New System.Drawing.Size(30, 25)
        Me.SmT13.MinimumSize = New System.Drawing.Size(30, 25)
        Me.SmT13.Name = "SmT13"
        Me.SmT13.Size = New System.Drawing.Size(30, 25)
        Me.SmT13.TabIndex = 120
        Me.SmT13.Text = "13"
        Me.SmT13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmT14
        '
        Me.SmT14.BackColor = System.Drawing.Color.Transparent
        Me.SmT14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmT14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmT14.Image = My.Resources.Resources.SmT_normal
        Me.SmT14.Location = New System.Drawing.Point(12, 471)
        Me.SmT14.MaximumSize = New System.Drawing.Size(30, 25)
        Me.SmT14.MinimumSize = New System.Drawing.Size(30, 25)
        Me.SmT14.Name = "SmT14"
        Me.SmT14.Size = New System.Drawing.Size(30, 25)
        Me.SmT14.TabIndex = 121
        Me.SmT14.Text = "14"
        Me.SmT14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmT15
        '
        Me.SmT15.BackColor = System.Drawing.Color.Transparent
        Me.SmT15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmT15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmT15.Image = My.Resources.Resources.SmT_normal
        Me.SmT15.Location = New System.Drawing.Point(12, 502)
        Me.SmT15.MaximumSize = New System.Drawing.Size(30, 25)
        Me.SmT15.MinimumSize = New System.Drawing.Size(30, 25)
        Me.SmT15.Name = "SmT15"
        Me.SmT15.Size = New System.Drawing.Size(30, 25)
        Me.SmT15.TabIndex = 122
        Me.SmT15.Text = "15"
        Me.SmT15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmT16
        '
        Me.SmT16.BackColor = System.Drawing.Color.Transparent
        Me.SmT16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmT16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmT16.Image = My.Resources.Resources.SmT_normal
        Me.SmT16.Location = New System.Drawing.Point(12, 533)
        Me.SmT16.MaximumSize = New System.Drawing.Size(30, 25)
        Me.SmT16.MinimumSize = New System.Drawing.Size(30, 25)
        Me.SmT16.Name = "SmT16"
        Me.SmT16.Size = New System.Drawing.Size(30, 25)
        Me.SmT16.TabIndex = 123
        Me.SmT16.Text = "16"
        Me.SmT16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmBt
        '
        Me.SmBt.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SmBt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmBt.Location = New System.Drawing.Point(902, 110)
        Me.SmBt.MaximumSize = New System.Drawing.Size(49, 20)
        Me.SmBt.MinimumSize = New System.Drawing.Size(49, 20)
        Me.SmBt.Name = "SmBt"
        Me.SmBt.Size = New System.Drawing.Size(49, 20)
        Me.SmBt.TabIndex = 124
        Me.SmBt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SmBtTl
        '
        Me.SmBtTl.AutoSize = True
        Me.SmBtTl.BackColor = System.Drawing.Color.Transparent
        Me.SmBtTl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmBtTl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmBtTl.Location = New System.Drawing.Point(902, 92)
        Me.SmBtTl.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmBtTl.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmBtTl.Name = "SmBtTl"
        Me.SmBtTl.Size = New System.Drawing.Size(51, 17)
        Me.SmBtTl.TabIndex = 127
        Me.SmBtTl.Text = "t: A -> B"
        Me.SmBtTl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmBCko
        '
        Me.SmBCko.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.SmBCko.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SmBCko.FlatAppearance.BorderSize = 0
        Me.SmBCko.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmBCko.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmBCko.Location = New System.Drawing.Point(965, 524)
        Me.SmBCko.MaximumSize = New System.Drawing.Size(45, 20)
        Me.SmBCko.MinimumSize = New System.Drawing.Size(45, 20)
        Me.SmBCko.Name = "SmBCko"
        Me.SmBCko.Size = New System.Drawing.Size(45, 20)
        Me.SmBCko.TabIndex = 130
        Me.SmBCko.Text = "A=> C"
        Me.SmBCko.UseVisualStyleBackColor = True
        '
        'SmLskr
        '
        Me.SmLskr.AutoSize = True
        Me.SmLskr.BackColor = System.Drawing.Color.Transparent
        Me.SmLskr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmLskr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLskr.Location = New System.Drawing.Point(902, 235)
        Me.SmLskr.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmLskr.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmLskr.Name = "SmLskr"
        Me.SmLskr.Size = New System.Drawing.Size(51, 17)
        Me.SmLskr.TabIndex = 134
        Me.SmLskr.Text = "a.k.Zins"
        Me.SmLskr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Smotm
        '
        Me.Smotm.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.Smotm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Smotm.FlatAppearance.BorderSize = 0
        Me.Smotm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Smotm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Smotm.Location = New System.Drawing.Point(902, 524)
        Me.Smotm.MaximumSize = New System.Drawing.Size(45, 20)
        Me.Smotm.MinimumSize = New System.Drawing.Size(45, 20)
        Me.Smotm.Name = "Smotm"
        Me.Smotm.Size = New System.Drawing.Size(45, 20)
        Me.Smotm.TabIndex = 139
        Me.Smotm.Text = "real T."
        Me.Smotm.UseVisualStyleBackColor = True
        '
        'SmTgIVPr
        '
        Me.SmTgIVPr.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.SmTgIVPr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SmTgIVPr.FlatAppearance.BorderSize = 0
        Me.SmTgIVPr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmTgIVPr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmTgIVPr.Location = New System.Drawing.Point(130, 607)
        Me.SmTgIVPr.MaximumSize = New System.Drawing.Size(45, 20)
        Me.SmTgIVPr.MinimumSize = New System.Drawing.Size(45, 20)
        Me.SmTgIVPr.Name = "SmTgIVPr"
        Me.SmTgIVPr.Size = New System.Drawing.Size(45, 20)
        Me.SmTgIVPr.TabIndex = 150
        Me.SmTgIVPr.Text = "IV/Price"
        Me.SmTgIVPr.UseVisualStyleBackColor = True
        '
        'SmLBtA
        '
        Me.SmLBtA.AutoSize = True
        Me.SmLBtA.BackColor = System.Drawing.Color.Transparent
        Me.SmLBtA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmLBtA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLBtA.Location = New System.Drawing.Point(959, 92)
        Me.SmLBtA.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmLBtA.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmLBtA.Name = "SmLBtA"
        Me.SmLBtA.Size = New System.Drawing.Size(51, 17)
        Me.SmLBtA.TabIndex = 153
        Me.SmLBtA.Text = "TA"
        Me.SmLBtA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmLBtB
        '
        Me.SmLBtB.AutoSize = True
        Me.SmLBtB.BackColor = System.Drawing.Color.Transparent
        Me.SmLBtB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmLBtB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLBtB.Location = New System.Drawing.Point(902, 130)
        Me.SmLBtB.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmLBtB.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmLBtB.Name = "SmLBtB"
        Me.SmLBtB.Size = New System.Drawing.Size(51, 17)
        Me.SmLBtB.TabIndex = 155
        Me.SmLBtB.Text = "TB"
        Me.SmLBtB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmLBtC
        '
        Me.SmLBtC.AutoSize = True
        Me.SmLBtC.BackColor = System.Drawing.Color.Transparent
        Me.SmLBtC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmLBtC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLBtC.Location = New System.Drawing.Point(959, 130)
        Me.SmLBtC.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmLBtC.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmLBtC.Name = "SmLBtC"
        Me.SmLBtC.Size = New System.Drawing.Size(51, 17)
        Me.SmLBtC.TabIndex = 156
        Me.SmLBtC.Text = "TC"
        Me.SmLBtC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Smpkru
        '
        Me.Smpkru.AutoSize = True
        Me.Smpkru.Image = My.Resources.Resources.up1
        Me.Smpkru.Location = New System.Drawing.Point(930, 312)
        Me.Smpkru.MaximumSize = New System.Drawing.Size(18, 18)
        Me.Smpkru.MinimumSize = New System.Drawing.Size(18, 18)
        Me.Smpkru.Name = "Smpkru"
        Me.Smpkru.Size = New System.Drawing.Size(18, 18)
        Me.Smpkru.TabIndex = 159
        '
        'Smpkrd
        '
        Me.Smpkrd.AutoSize = True
        Me.Smpkrd.Image = My.Resources.Resources.down1
        Me.Smpkrd.Location = New System.Drawing.Point(908, 312)
        Me.Smpkrd.MaximumSize = New System.Drawing.Size(18, 18)
        Me.Smpkrd.MinimumSize = New System.Drawing.Size(18, 18)
        Me.Smpkrd.Name = "Smpkrd"
        Me.Smpkrd.Size = New System.Drawing.Size(18, 18)
        Me.Smpkrd.TabIndex = 160
        '
        'Smplru
        '
        Me.Smplru.AutoSize = True
        Me.Smplru.Image = My.Resources.Resources.up1
        Me.Smplru.Location = New System.Drawing.Point(987, 312)
        Me.Smplru.MaximumSize = New System.Drawing.Size(18, 18)
        Me.Smplru.MinimumSize = New System.Drawing.Size(18, 18)
        Me.Smplru.Name = "Smplru"
        Me.Smplru.Size = New System.Drawing.Size(18, 18)
        Me.Smplru.TabIndex = 161
        '
        'Smplrd
        '
        Me.Smplrd.AutoSize = True
        Me.Smplrd.Image = My.Resources.Resources.down1
        Me.Smplrd.Location = New System.Drawing.Point(965, 312)
        Me.Smplrd.MaximumSize = New System.Drawing.Size(18, 18)
        Me.Smplrd.MinimumSize = New System.Drawing.Size(18, 18)
        Me.Smplrd.Name = "Smplrd"
        Me.Smplrd.Size = New System.Drawing.Size(18, 18)
        Me.Smplrd.TabIndex = 162
        '
        'Smalldefault
        '
        Me.Smalldefault.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.Smalldefault.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Smalldefault.FlatAppearance.BorderSize = 0
        Me.Smalldefault.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Smalldefault.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Smalldefault.Location = New System.Drawing.Point(965, 550)
        Me.Smalldefault.MaximumSize = New System.Drawing.Size(45, 20)
        Me.Smalldefault.MinimumSize = New System.Drawing.Size(45, 20)
        Me.Smalldefault.Name = "Smalldefault"
        Me.Smalldefault.Size = New System.Drawing.Size(45, 20)
        Me.Smalldefault.TabIndex = 167
        Me.Smalldefault.Text = "all dflt."
        Me.Smalldefault.UseVisualStyleBackColor = True
        '
        'SmVerf1
        '
        Me.SmVerf1.AutoSize = True
        Me.SmVerf1.BackColor = System.Drawing.Color.Transparent
        Me.SmVerf1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmVerf1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmVerf1.Location = New System.Drawing.Point(55, 71)
        Me.SmVerf1.MinimumSize = New System.Drawing.Size(61, 17)
        Me.SmVerf1.Name = "SmVerf1"
        Me.SmVerf1.Size = New System.Drawing.Size(61, 17)
        Me.SmVerf1.TabIndex = 168
        Me.SmVerf1.Text = "C 17 04 10"
        Me.SmVerf1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmVerf2
        '
        Me.SmVerf2.AutoSize = True
        Me.SmVerf2.BackColor = System.Drawing.Color.Transparent
        Me.SmVerf2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmVerf2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmVerf2.Location = New System.Drawing.Point(55, 102)
        Me.SmVerf2.MinimumSize = New System.Drawing.Size(61, 17)
        Me.SmVerf2.Name = "SmVerf2"
        Me.SmVerf2.Size = New System.Drawing.Size(61, 17)
        Me.SmVerf2.TabIndex = 169
        Me.SmVerf2.Text = "C 17 04 10"
        Me.SmVerf2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmVerf3
        '
        Me.SmVerf3.AutoSize = True
        Me.SmVerf3.BackColor = System.Drawing.Color.Transparent
        Me.SmVerf3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmVerf3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmVerf3.Location = New System.Drawing.Point(55, 133)
        Me.SmVerf3.MinimumSize = New System.Drawing.Size(61, 17)
        Me.SmVerf3.Name = "SmVerf3"
        Me.SmVerf3.Size = New System.Drawing.Size(61, 17)
        Me.SmVerf3.TabIndex = 170
        Me.SmVerf3.Text = "C 17 04 10"
        Me.SmVerf3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmVerf4
        '
        Me.SmVerf4.AutoSize = True
        Me.SmVerf4.BackColor = System.Drawing.Color.Transparent
        Me.SmVerf4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmVerf4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmVerf4.Location = New System.Drawing.Point(55, 164)
        Me.SmVerf4.MinimumSize = New System.Drawing.Size(61, 17)
        Me.SmVerf4.Name = "SmVerf4"
        Me.SmVerf4.Size = New System.Drawing.Size(61, 17)
        Me.SmVerf4.TabIndex = 171
        Me.SmVerf4.Text = "C 17 04 10"
        Me.SmVerf4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmVerf5
        '
        Me.SmVerf5.AutoSize = True
        Me.SmVerf5.BackColor = System.Drawing.Color.Transparent
        Me.SmVerf5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmVerf5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmVerf5.Location = New System.Drawing.Point(55, 195)
        Me.SmVerf5.MinimumSize = New System.Drawing.Size(61, 17)
        Me.SmVerf5.Name = "SmVerf5"
        Me.SmVerf5.Size = New System.Drawing.Size(61, 17)
        Me.SmVerf5.TabIndex = 172
        Me.SmVerf5.Text = "C 17 04 10"
        Me.SmVerf5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmVerf6
        '
        Me.SmVerf6.AutoSize = True
        Me.SmVerf6.BackColor = System.Drawing.Color.Transparent
        Me.SmVerf6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmVerf6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmVerf6.Location = New System.Drawing.Point(55, 226)
        Me.SmVerf6.MinimumSize = New System.Drawing.Size(61, 17)
        Me.SmVerf6.Name = "SmVerf6"
        Me.SmVerf6.Size = New System.Drawing.Size(61, 17)
        Me.SmVerf6.TabIndex = 173
        Me.SmVerf6.Text = "C 17 04 10"
        Me.SmVerf6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmVerf7
        '
        Me.SmVerf7.AutoSize = True
        Me.SmVerf7.BackColor = System.Drawing.Color.Transparent
        Me.SmVerf7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmVerf7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmVerf7.Location = New System.Drawing.Point(55, 257)
        Me.SmVerf7.MinimumSize = New System.Drawing.Size(61, 17)
        Me.SmVerf7.Name = "SmVerf7"
        Me.SmVerf7.Size = New System.Drawing.Size(61, 17)
        Me.SmVerf7.TabIndex = 174
        Me.SmVerf7.Text = "C 17 04 10"
        Me.SmVerf7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmVerf8
        '
        Me.SmVerf8.AutoSize = True
        Me.SmVerf8.BackColor = System.Drawing.Color.Transparent
        Me.SmVerf8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmVerf8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmVerf8.Location = New System.Drawing.Point(55, 288)
        Me.SmVerf8.MinimumSize = New System.Drawing.Size(61, 17)
        Me.SmVerf8.Name = "SmVerf8"
        Me.SmVerf8.Size = New System.Drawing.Size(61, 17)
        Me.SmVerf8.TabIndex = 175
        Me.SmVerf8.Text = "C 17 04 10"
        Me.SmVerf8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmVerf9
        '
        Me.SmVerf9.AutoSize = True
        Me.SmVerf9.BackColor = System.Drawing.Color.Transparent
        Me.SmVerf9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmVerf9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmVerf9.Location = New System.Drawing.Point(55, 319)
        Me.SmVerf9.MinimumSize = New System.Drawing.Size(61, 17)
        Me.SmVerf9.Name = "SmVerf9"
        Me.SmVerf9.Size = New System.Drawing.Size(61, 17)
        Me.SmVerf9.TabIndex = 176
        Me.SmVerf9.Text = "C 17 04 10"
        Me.SmVerf9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmVerf10
        '
        Me.SmVerf10.AutoSize = True
        Me.SmVerf10.BackColor = System.Drawing.Color.Transparent
        Me.SmVerf10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmVerf10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmVerf10.Location = New System.Drawing.Point(55, 350)
        Me.SmVerf10.MinimumSize = New System.Drawing.Size(61, 17)
        Me.SmVerf10.Name = "SmVerf10"
        Me.SmVerf10.Size = New System.Drawing.Size(61, 17)
        Me.SmVerf10.TabIndex = 177
        Me.SmVerf10.Text = "C 17 04 10"
        Me.SmVerf10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmVerf11
        '
        Me.SmVerf11.AutoSize = True
        Me.SmVerf11.BackColor = System.Drawing.Color.Transparent
        Me.SmVerf11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmVerf11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmVerf11.Location = New System.Drawing.Point(55, 381)
        Me.SmVerf11.MinimumSize = New System.Drawing.Size(61, 17)
        Me.SmVerf11.Name = "SmVerf11"
        Me.SmVerf11.Size = New System.Drawing.Size(61, 17)
        Me.SmVerf11.TabIndex = 178
        Me.SmVerf11.Text = "C 17 04 10"
        Me.SmVerf11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmVerf12
        '
        Me.SmVerf12.AutoSize = True
        Me.SmVerf12.BackColor = System.Drawing.Color.Transparent
        Me.SmVerf12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmVerf12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmVerf12.Location = New System.Drawing.Point(55, 412)
        Me.SmVerf12.MinimumSize = New System.Drawing.Size(61, 17)
        Me.SmVerf12.Name = "SmVerf12"
        Me.SmVerf12.Size = New System.Drawing.Size(61, 17)
        Me.SmVerf12.TabIndex = 179
        Me.SmVerf12.Text = "C 17 04 10"
        Me.SmVerf12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmVerf13
        '
        Me.SmVerf13.AutoSize = True
        Me.SmVerf13.BackColor = System.Drawing.Color.Transparent
        Me.SmVerf13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmVerf13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmVerf13.Location = New System.Drawing.Point(55, 443)
        Me.SmVerf13.MinimumSize = New System.Drawing.Size(61, 17)
        Me.SmVerf13.Name = "SmVerf13"
        Me.SmVerf13.Size = New System.Drawing.Size(61, 17)
        Me.SmVerf13.TabIndex = 180
        Me.SmVerf13.Text = "C 17 04 10"
        Me.SmVerf13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmVerf14
        '
        Me.SmVerf14.AutoSize = True
        Me.SmVerf14.BackColor = System.Drawing.Color.Transparent
        Me.SmVerf14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmVerf14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmVerf14.Location = New System.Drawing.Point(55, 474)
        Me.SmVerf14.MinimumSize = New System.Drawing.Size(61, 17)
        Me.SmVerf14.Name = "SmVerf14"
        Me.SmVerf14.Size = New System.Drawing.Size(61, 17)
        Me.SmVerf14.TabIndex = 181
        Me.SmVerf14.Text = "C 17 04 10"
        Me.SmVerf14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmVerf15
        '
        Me.SmVerf15.AutoSize = True
        Me.SmVerf15.BackColor = System.Drawing.Color.Transparent
        Me.SmVerf15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmVerf15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmVerf15.Location = New System.Drawing.Point(55, 505)
        Me.SmVerf15.MinimumSize = New System.Drawing.Size(61, 17)
        Me.SmVerf15.Name = "SmVerf15"
        Me.SmVerf15.Size = New System.Drawing.Size(61, 17)
        Me.SmVerf15.TabIndex = 182
        Me.SmVerf15.Text = "C 17 04 10"
        Me.SmVerf15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmVerf16
        '
        Me.SmVerf16.AutoSize = True
        Me.SmVerf16.BackColor = System.Drawing.Color.Transparent
        Me.SmVerf16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmVerf16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmVerf16.Location = New System.Drawing.Point(55, 536)
        Me.SmVerf16.MinimumSize = New System.Drawing.Size(61, 17)
        Me.SmVerf16.Name = "SmVerf16"
        Me.SmVerf16.Size = New System.Drawing.Size(61, 17)
        Me.SmVerf16.TabIndex = 183
        Me.SmVerf16.Text = "C 17 04 10"
        Me.SmVerf16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmTgclac
        '
        Me.SmTgclac.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.SmTgclac.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SmTgclac.FlatAppearance.BorderSize = 0
        Me.SmTgclac.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmTgclac.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmTgclac.Location = New System.Drawing.Point(12, 581)
        Me.SmTgclac.MaximumSize = New System.Drawing.Size(45, 20)
        Me.SmTgclac.MinimumSize = New System.Drawing.Size(45, 20)
        Me.SmTgclac.Name = "SmTgclac"
        Me.SmTgclac.Size = New System.Drawing.Size(45, 20)
        Me.SmTgclac.TabIndex = 184
        Me.SmTgclac.Text = "clac."
        Me.SmTgclac.UseVisualStyleBackColor = True
        '
        'SmsvT
        '
        Me.SmsvT.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.SmsvT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SmsvT.FlatAppearance.BorderSize = 0
        Me.SmsvT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmsvT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmsvT.Location = New System.Drawing.Point(12, 607)
        Me.SmsvT.MaximumSize = New System.Drawing.Size(45, 20)
        Me.SmsvT.MinimumSize = New System.Drawing.Size(45, 20)
        Me.SmsvT.Name = "SmsvT"
        Me.SmsvT.Size = New System.Drawing.Size(45, 20)
        Me.SmsvT.TabIndex = 185
        Me.SmsvT.Text = "Rel.I."
        Me.SmsvT.UseVisualStyleBackColor = True
        '
        'SmVT
        '
        Me.SmVT.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.SmVT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SmVT.FlatAppearance.BorderSize = 0
        Me.SmVT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmVT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmVT.Location = New System.Drawing.Point(71, 581)
        Me.SmVT.MaximumSize = New System.Drawing.Size(45, 20)
        Me.SmVT.MinimumSize = New System.Drawing.Size(45, 20)
        Me.SmVT.Name = "SmVT"
        Me.SmVT.Size = New System.Drawing.Size(45, 20)
        Me.SmVT.TabIndex = 186
        Me.SmVT.Text = "Tg.V."
        Me.SmVT.UseVisualStyleBackColor = True
        '
        'SmabPr
        '
        Me.SmabPr.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.SmabPr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SmabPr.FlatAppearance.BorderSize = 0
        Me.SmabPr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmabPr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmabPr.Location = New System.Drawing.Point(71, 607)
        Me.SmabPr.MaximumSize = New System.Drawing.Size(45, 20)
        Me.SmabPr.MinimumSize = New System.Drawing.Size(45, 20)
        Me.SmabPr.Name = "SmabPr"
        Me.SmabPr.Size = New System.Drawing.Size(45, 20)
        Me.SmabPr.TabIndex = 187
        Me.SmabPr.Text = "U=>X"
        Me.SmabPr.UseVisualStyleBackColor = True
        '
        'paAusgabe
        '
        Me.paAusgabe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.paAusgabe.Cursor = System.Windows.Forms.Cursors.Cross
        Me.paAusgabe.Location = New System.Drawing.Point(274, 18)
        Me.paAusgabe.Name = "paAusgabe"
        Me.paAusgabe.Size = New System.Drawing.Size(620, 700)
        Me.paAusgabe.TabIndex = 188
        '
        'SmDA
        '
        Me.SmDA.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.SmDA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SmDA.FlatAppearance.BorderSize = 0
        Me.SmDA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmDA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmDA.Location = New System.Drawing.Point(189, 607)
        Me.SmDA.MaximumSize = New System.Drawing.Size(45, 20)
        Me.SmDA.MinimumSize = New System.Drawing.Size(45, 20)
        Me.SmDA.Name = "SmDA"
        Me.SmDA.Size = New System.Drawing.Size(45, 20)
        Me.SmDA.TabIndex = 189
        Me.SmDA.Text = "Sm. A"
        Me.SmDA.UseVisualStyleBackColor = True
        '
        'SmDB
        '
        Me.SmDB.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.SmDB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SmDB.FlatAppearance.BorderSize = 0
        Me.SmDB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmDB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmDB.Location = New System.Drawing.Point(189, 633)
        Me.SmDB.MaximumSize = New System.Drawing.Size(45, 20)
        Me.SmDB.MinimumSize = New System.Drawing.Size(45, 20)
        Me.SmDB.Name = "SmDB"
        Me.SmDB.Size = New System.Drawing.Size(45, 20)
        Me.SmDB.TabIndex = 190
        Me.SmDB.Text = "Sm. B"
        Me.SmDB.UseVisualStyleBackColor = True
        '
        'SmDC
        '
        Me.SmDC.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.SmDC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SmDC.FlatAppearance.BorderSize = 0
        Me.SmDC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmDC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmDC.Location = New System.Drawing.Point(189, 659)
        Me.SmDC.MaximumSize = New System.Drawing.Size(45, 20)
        Me.SmDC.MinimumSize = New System.Drawing.Size(45, 20)
        Me.SmDC.Name = "SmDC"
        Me.SmDC.Size = New System.Drawing.Size(45, 20)
        Me.SmDC.TabIndex = 191
        Me.SmDC.Text = "Sm. C"
        Me.SmDC.UseVisualStyleBackColor = True
        '
        'Sm1F3F
        '
        Me.Sm1F3F.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.Sm1F3F.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Sm1F3F.FlatAppearance.BorderSize = 0
        Me.Sm1F3F.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Sm1F3F.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Sm1F3F.Location = New System.Drawing.Point(189, 581)
        Me.Sm1F3F.MaximumSize = New System.Drawing.Size(45, 20)
        Me.Sm1F3F.MinimumSize = New System.Drawing.Size(45, 20)
        Me.Sm1F3F.Name = "Sm1F3F"
        Me.Sm1F3F.Size = New System.Drawing.Size(45, 20)
        Me.Sm1F3F.TabIndex = 192
        Me.Sm1F3F.Text = "3 Fstr."
        Me.Sm1F3F.UseVisualStyleBackColor = True
        '
        'SmSKE
        '
        Me.SmSKE.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.SmSKE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SmSKE.FlatAppearance.BorderSize = 0
        Me.SmSKE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmSKE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmSKE.Location = New System.Drawing.Point(130, 581)
        Me.SmSKE.MaximumSize = New System.Drawing.Size(45, 20)
        Me.SmSKE.MinimumSize = New System.Drawing.Size(45, 20)
        Me.SmSKE.Name = "SmSKE"
        Me.SmSKE.Size = New System.Drawing.Size(45, 20)
        Me.SmSKE.TabIndex = 193
        Me.SmSKE.Text = "Sk.av"
        Me.SmSKE.UseVisualStyleBackColor = True
        '
        'SmSaz
        '
        Me.SmSaz.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.SmSaz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SmSaz.FlatAppearance.BorderSize = 0
        Me.SmSaz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmSaz.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmSaz.Location = New System.Drawing.Point(12, 633)
        Me.SmSaz.MaximumSize = New System.Drawing.Size(45, 20)
        Me.SmSaz.MinimumSize = New System.Drawing.Size(45, 20)
        Me.SmSaz.Name = "SmSaz"
        Me.SmSaz.Size = New System.Drawing.Size(45, 20)
        Me.SmSaz.TabIndex = 194
        Me.SmSaz.Text = "St. az"
        Me.SmSaz.UseVisualStyleBackColor = True
        '
        'Smreset
        '
        Me.Smreset.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.Smreset.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Smreset.FlatAppearance.BorderSize = 0
        Me.Smreset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Smreset.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Smreset.Location = New System.Drawing.Point(71, 633)
        Me.Smreset.MaximumSize = New System.Drawing.Size(45, 20)
        Me.Smreset.MinimumSize = New System.Drawing.Size(45, 20)
        Me.Smreset.Name = "Smreset"
        Me.Smreset.Size = New System.Drawing.Size(45, 20)
        Me.Smreset.TabIndex = 195
        Me.Smreset.Text = "reset"
        Me.Smreset.UseVisualStyleBackColor = True
        '
        'SmBasiswert
        '
        Me.SmBasiswert.AutoSize = True
        Me.SmBasiswert.BackColor = System.Drawing.Color.Transparent
        Me.SmBasiswert.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmBasiswert.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmBasiswert.Location = New System.Drawing.Point(138, 28)
        Me.SmBasiswert.MinimumSize = New System.Drawing.Size(59, 17)
        Me.SmBasiswert.Name = "SmBasiswert"
        Me.SmBasiswert.Size = New System.Drawing.Size(59, 17)
        Me.SmBasiswert.TabIndex = 196
        Me.SmBasiswert.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmDatum
        '
        Me.SmDatum.AutoSize = True
        Me.SmDatum.BackColor = System.Drawing.Color.Transparent
        Me.SmDatum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmDatum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmDatum.Location = New System.Drawing.Point(75, 28)
        Me.SmDatum.MinimumSize = New System.Drawing.Size(59, 17)
        Me.SmDatum.Name = "SmDatum"
        Me.SmDatum.Size = New System.Drawing.Size(59, 17)
        Me.SmDatum.TabIndex = 197
        Me.SmDatum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmBoerse
        '
        Me.SmBoerse.AutoSize = True
        Me.SmBoerse.BackColor = System.Drawing.Color.Transparent
        Me.SmBoerse.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmBoerse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmBoerse.Location = New System.Drawing.Point(12, 28)
        Me.SmBoerse.MinimumSize = New System.Drawing.Size(59, 17)
        Me.SmBoerse.Name = "SmBoerse"
        Me.SmBoerse.Size = New System.Drawing.Size(59, 17)
        Me.SmBoerse.TabIndex = 198
        Me.SmBoerse.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmLBoerse
        '
        Me.SmLBoerse.AutoSize = True
        Me.SmLBoerse.BackColor = System.Drawing.Color.Transparent
        Me.SmLBoerse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLBoerse.Location = New System.Drawing.Point(22, 11)
        Me.SmLBoerse.MinimumSize = New System.Drawing.Size(40, 0)
        Me.SmLBoerse.Name = "SmLBoerse"
        Me.SmLBoerse.Size = New System.Drawing.Size(40, 13)
        Me.SmLBoerse.TabIndex = 199
        Me.SmLBoerse.Text = "Börse"
        Me.SmLBoerse.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmLBasiswert
        '
        Me.SmLBasiswert.AutoSize = True
        Me.SmLBasiswert.BackColor = System.Drawing.Color.Transparent
        Me.SmLBasiswert.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLBasiswert.Location = New System.Drawing.Point(138, 11)
        Me.SmLBasiswert.MinimumSize = New System.Drawing.Size(59, 0)
        Me.SmLBasiswert.Name = "SmLBasiswert"
        Me.SmLBasiswert.Size = New System.Drawing.Size(59, 13)
        Me.SmLBasiswert.TabIndex = 200
        Me.SmLBasiswert.Text = "Markt"
        Me.SmLBasiswert.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmLDatum
        '
        Me.SmLDatum.AutoSize = True
        Me.SmLDatum.BackColor = System.Drawing.Color.Transparent
        Me.SmLDatum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLDatum.Location = New System.Drawing.Point(75, 11)
        Me.SmLDatum.MinimumSize = New System.Drawing.Size(59, 0)
        Me.SmLDatum.Name = "SmLDatum"
        Me.SmLDatum.Size = New System.Drawing.Size(61, 13)
        Me.SmLDatum.TabIndex = 201
        Me.SmLDatum.Text = "Handelstag"
        Me.SmLDatum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Sm3D
        '
        Me.Sm3D.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.Sm3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Sm3D.FlatAppearance.BorderSize = 0
        Me.Sm3D.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Sm3D.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Sm3D.Location = New System.Drawing.Point(130, 633)
        Me.Sm3D.MaximumSize = New System.Drawing.Size(45, 20)
        Me.Sm3D.MinimumSize = New System.Drawing.Size(45, 20)
        Me.Sm3D.Name = "Sm3D"
        Me.Sm3D.Size = New System.Drawing.Size(45, 20)
        Me.Sm3D.TabIndex = 202
        Me.Sm3D.Text = "2D"
        Me.Sm3D.UseVisualStyleBackColor = True
        '
        'SmFk
        '
        Me.SmFk.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.SmFk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SmFk.FlatAppearance.BorderSize = 0
        Me.SmFk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmFk.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmFk.Location = New System.Drawing.Point(12, 659)
        Me.SmFk.MaximumSize = New System.Drawing.Size(45, 20)
        Me.SmFk.MinimumSize = New System.Drawing.Size(45, 20)
        Me.SmFk.Name = "SmFk"
        Me.SmFk.Size = New System.Drawing.Size(45, 20)
        Me.SmFk.TabIndex = 203
        Me.SmFk.Text = "Fk. in"
        Me.SmFk.UseVisualStyleBackColor = True
        '
        'SmABCaus
        '
        Me.SmABCaus.BackColor = System.Drawing.Color.Transparent
        Me.SmABCaus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmABCaus.Location = New System.Drawing.Point(130, 68)
        Me.SmABCaus.Name = "SmABCaus"
        Me.SmABCaus.Size = New System.Drawing.Size(129, 490)
        Me.SmABCaus.TabIndex = 204
        '
        'Fzuo
        '
        Me.Fzuo.BackColor = System.Drawing.Color.Transparent
        Me.Fzuo.Location = New System.Drawing.Point(121, 68)
        Me.Fzuo.Name = "Fzuo"
        Me.Fzuo.Size = New System.Drawing.Size(4, 490)
        Me.Fzuo.TabIndex = 205
        '
        'SMUWrt
        '
        Me.SMUWrt.AutoSize = True
        Me.SMUWrt.BackColor = System.Drawing.Color.Transparent
        Me.SMUWrt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SMUWrt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SMUWrt.Location = New System.Drawing.Point(201, 28)
        Me.SMUWrt.MinimumSize = New System.Drawing.Size(59, 17)
        Me.SMUWrt.Name = "SMUWrt"
        Me.SMUWrt.Size = New System.Drawing.Size(59, 17)
        Me.SMUWrt.TabIndex = 206
        Me.SMUWrt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmLUWrt
        '
        Me.SmLUWrt.AutoSize = True
        Me.SmLUWrt.BackColor = System.Drawing.Color.Transparent
        Me.SmLUWrt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLUWrt.Location = New System.Drawing.Point(201, 11)
        Me.SmLUWrt.MinimumSize = New System.Drawing.Size(59, 0)
        Me.SmLUWrt.Name = "SmLUWrt"
        Me.SmLUWrt.Size = New System.Drawing.Size(59, 13)
        Me.SmLUWrt.TabIndex = 207
        Me.SmLUWrt.Text = "Stand"
        Me.SmLUWrt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmDaz
        '
        Me.SmDaz.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.SmDaz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SmDaz.FlatAppearance.BorderSize = 0
        Me.SmDaz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmDaz.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmDaz.Location = New System.Drawing.Point(71, 659)
        Me.SmDaz.MaximumSize = New System.Drawing.Size(45, 20)
        Me.SmDaz.MinimumSize = New System.Drawing.Size(45, 20)
        Me.SmDaz.Name = "SmDaz"
        Me.SmDaz.Size = New System.Drawing.Size(45, 20)
        Me.SmDaz.TabIndex = 208
        Me.SmDaz.Text = "O.Det."
        Me.SmDaz.UseVisualStyleBackColor = True
        '
        'SmSystlfzt
        '
        Me.SmSystlfzt.AutoSize = True
        Me.SmSystlfzt.BackColor = System.Drawing.Color.Transparent
        Me.SmSystlfzt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmSystlfzt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmSystlfzt.Location = New System.Drawing.Point(905, 30)
        Me.SmSystlfzt.MaximumSize = New System.Drawing.Size(100, 17)
        Me.SmSystlfzt.MinimumSize = New System.Drawing.Size(100, 17)
        Me.SmSystlfzt.Name = "SmSystlfzt"
        Me.SmSystlfzt.Size = New System.Drawing.Size(100, 17)
        Me.SmSystlfzt.TabIndex = 209
        Me.SmSystlfzt.Text = "Systemlaufzeit"
        Me.SmSystlfzt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmSlA
        '
        Me.SmSlA.AutoSize = True
        Me.SmSlA.BackColor = System.Drawing.Color.Transparent
        Me.SmSlA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmSlA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmSlA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmSlA.Location = New System.Drawing.Point(902, 50)
        Me.SmSlA.MaximumSize = New System.Drawing.Size(108, 17)
        Me.SmSlA.MinimumSize = New System.Drawing.Size(108, 17)
        Me.SmSlA.Name = "SmSlA"
        Me.SmSlA.Size = New System.Drawing.Size(108, 17)
        Me.SmSlA.TabIndex = 210
        Me.SmSlA.Text = "27.07.10 ->14.08.10"
        Me.SmSlA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmSlAT
        '
        Me.SmSlAT.AutoSize = True
        Me.SmSlAT.BackColor = System.Drawing.Color.Transparent
        Me.SmSlAT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmSlAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmSlAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmSlAT.Location = New System.Drawing.Point(902, 72)
        Me.SmSlAT.MaximumSize = New System.Drawing.Size(108, 17)
        Me.SmSlAT.MinimumSize = New System.Drawing.Size(108, 17)
        Me.SmSlAT.Name = "SmSlAT"
        Me.SmSlAT.Size = New System.Drawing.Size(108, 17)
        Me.SmSlAT.TabIndex = 211
        Me.SmSlAT.Text = "In Tagen:  14.08.10"
        Me.SmSlAT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmBtA
        '
        Me.SmBtA.AutoSize = True
        Me.SmBtA.BackColor = System.Drawing.Color.Transparent
        Me.SmBtA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmBtA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmBtA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmBtA.Location = New System.Drawing.Point(959, 110)
        Me.SmBtA.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmBtA.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmBtA.Name = "SmBtA"
        Me.SmBtA.Size = New System.Drawing.Size(51, 17)
        Me.SmBtA.TabIndex = 212
        Me.SmBtA.Text = "17.01.10"
        Me.SmBtA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmBtB
        '
        Me.SmBtB.AutoSize = True
        Me.SmBtB.BackColor = System.Drawing.Color.Transparent
        Me.SmBtB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmBtB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmBtB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmBtB.Location = New System.Drawing.Point(902, 148)
        Me.SmBtB.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmBtB.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmBtB.Name = "SmBtB"
        Me.SmBtB.Size = New System.Drawing.Size(51, 17)
        Me.SmBtB.TabIndex = 213
        Me.SmBtB.Text = "14.07.10"
        Me.SmBtB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmBtC
        '
        Me.SmBtC.AutoSize = True
        Me.SmBtC.BackColor = System.Drawing.Color.Transparent
        Me.SmBtC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmBtC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmBtC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmBtC.Location = New System.Drawing.Point(959, 148)
        Me.SmBtC.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmBtC.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmBtC.Name = "SmBtC"
        Me.SmBtC.Size = New System.Drawing.Size(51, 17)
        Me.SmBtC.TabIndex = 214
        Me.SmBtC.Text = "14.01.10"
        Me.SmBtC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmSLklO
        '
        Me.SmSLklO.AutoSize = True
        Me.SmSLklO.BackColor = System.Drawing.Color.Transparent
        Me.SmSLklO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmSLklO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmSLklO.Location = New System.Drawing.Point(902, 168)
        Me.SmSLklO.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmSLklO.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmSLklO.Name = "SmSLklO"
        Me.SmSLklO.Size = New System.Drawing.Size(51, 17)
        Me.SmSLklO.TabIndex = 215
        Me.SmSLklO.Text = " kl. Op."
        Me.SmSLklO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmSLllO
        '
        Me.SmSLllO.AutoSize = True
        Me.SmSLllO.BackColor = System.Drawing.Color.Transparent
        Me.SmSLllO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmSLllO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmSLllO.Location = New System.Drawing.Point(959, 168)
        Me.SmSLllO.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmSLllO.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmSLllO.Name = "SmSLllO"
        Me.SmSLllO.Size = New System.Drawing.Size(51, 17)
        Me.SmSLllO.TabIndex = 216
        Me.SmSLllO.Text = "  ll. Op."
        Me.SmSLllO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmSklO
        '
        Me.SmSklO.AutoSize = True
        Me.SmSklO.BackColor = System.Drawing.Color.Transparent
        Me.SmSklO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmSklO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmSklO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmSklO.Location = New System.Drawing.Point(902, 186)
        Me.SmSklO.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmSklO.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmSklO.Name = "SmSklO"
        Me.SmSklO.Size = New System.Drawing.Size(51, 17)
        Me.SmSklO.TabIndex = 217
        Me.SmSklO.Text = "inTagen"
        Me.SmSklO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmSllO
        '
        Me.SmSllO.AutoSize = True
        Me.SmSllO.BackColor = System.Drawing.Color.Transparent
        Me.SmSllO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmSllO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmSllO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmSllO.Location = New System.Drawing.Point(959, 186)
        Me.SmSllO.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmSllO.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmSllO.Name = "SmSllO"
        Me.SmSllO.Size = New System.Drawing.Size(51, 17)
        Me.SmSllO.TabIndex = 218
        Me.SmSllO.Text = "inTagen"
        Me.SmSllO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Sm3Mr
        '
        Me.Sm3Mr.AutoSize = True
        Me.Sm3Mr.BackColor = System.Drawing.Color.Transparent
        Me.Sm3Mr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Sm3Mr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sm3Mr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Sm3Mr.Location = New System.Drawing.Point(902, 215)
        Me.Sm3Mr.MaximumSize = New System.Drawing.Size(108, 17)
        Me.Sm3Mr.MinimumSize = New System.Drawing.Size(108, 17)
        Me.Sm3Mr.Name = "Sm3Mr"
        Me.Sm3Mr.Size = New System.Drawing.Size(108, 17)
        Me.Sm3Mr.TabIndex = 219
        Me.Sm3Mr.Text = "3 monats-Zins"
        Me.Sm3Mr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmLslr
        '
        Me.SmLslr.AutoSize = True
        Me.SmLslr.BackColor = System.Drawing.Color.Transparent
        Me.SmLslr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmLslr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLslr.Location = New System.Drawing.Point(959, 235)
        Me.SmLslr.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmLslr.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmLslr.Name = "SmLslr"
        Me.SmLslr.Size = New System.Drawing.Size(51, 17)
        Me.SmLslr.TabIndex = 220
        Me.SmLslr.Text = "a.l.Zins"
        Me.SmLslr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Smskr
        '
        Me.Smskr.AutoSize = True
        Me.Smskr.BackColor = System.Drawing.Color.Transparent
        Me.Smskr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Smskr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Smskr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Smskr.Location = New System.Drawing.Point(902, 253)
        Me.Smskr.MaximumSize = New System.Drawing.Size(51, 17)
        Me.Smskr.MinimumSize = New System.Drawing.Size(51, 17)
        Me.Smskr.Name = "Smskr"
        Me.Smskr.Size = New System.Drawing.Size(51, 17)
        Me.Smskr.TabIndex = 221
        Me.Smskr.Text = "Zinsaus"
        Me.Smskr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Smslr
        '
        Me.Smslr.AutoSize = True
        Me.Smslr.BackColor = System.Drawing.Color.Transparent
        Me.Smslr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Smslr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Smslr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Smslr.Location = New System.Drawing.Point(959, 253)
        Me.Smslr.MaximumSize = New System.Drawing.Size(51, 17)
        Me.Smslr.MinimumSize = New System.Drawing.Size(51, 17)
        Me.Smslr.Name = "Smslr"
        Me.Smslr.Size = New System.Drawing.Size(51, 17)
        Me.Smslr.TabIndex = 222
        Me.Smslr.Text = "Zinsaus"
        Me.Smslr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmLpkr
        '
        Me.SmLpkr.AutoSize = True
        Me.SmLpkr.BackColor = System.Drawing.Color.Transparent
        Me.SmLpkr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmLpkr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLpkr.Location = New System.Drawing.Point(902, 273)
        Me.SmLpkr.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmLpkr.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmLpkr.Name = "SmLpkr"
        Me.SmLpkr.Size = New System.Drawing.Size(51, 17)
        Me.SmLpkr.TabIndex = 223
        Me.SmLpkr.Text = "p.k.Zins"
        Me.SmLpkr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmLplr
        '
        Me.SmLplr.AutoSize = True
        Me.SmLplr.BackColor = System.Drawing.Color.Transparent
        Me.SmLplr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmLplr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLplr.Location = New System.Drawing.Point(959, 272)
        Me.SmLplr.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmLplr.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmLplr.Name = "SmLplr"
        Me.SmLplr.Size = New System.Drawing.Size(51, 17)
        Me.SmLplr.TabIndex = 224
        Me.SmLplr.Text = "p.l.Zins"
        Me.SmLplr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Smpkr
        '
        Me.Smpkr.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Smpkr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Smpkr.Location = New System.Drawing.Point(902, 290)
        Me.Smpkr.MaximumSize = New System.Drawing.Size(51, 20)
        Me.Smpkr.MinimumSize = New System.Drawing.Size(51, 20)
        Me.Smpkr.Name = "Smpkr"
        Me.Smpkr.Size = New System.Drawing.Size(51, 20)
        Me.Smpkr.TabIndex = 225
        Me.Smpkr.Text = "prog.Zins"
        Me.Smpkr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Smplr
        '
        Me.Smplr.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Smplr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Smplr.Location = New System.Drawing.Point(959, 290)
        Me.Smplr.MaximumSize = New System.Drawing.Size(51, 20)
        Me.Smplr.MinimumSize = New System.Drawing.Size(51, 20)
        Me.Smplr.Name = "Smplr"
        Me.Smplr.Size = New System.Drawing.Size(51, 20)
        Me.Smplr.TabIndex = 226
        Me.Smplr.Text = "prog.Zins"
        Me.Smplr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SmBr
        '
        Me.SmBr.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.SmBr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SmBr.FlatAppearance.BorderSize = 0
        Me.SmBr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmBr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmBr.Location = New System.Drawing.Point(965, 333)
        Me.SmBr.MaximumSize = New System.Drawing.Size(45, 20)
        Me.SmBr.MinimumSize = New System.Drawing.Size(45, 20)
        Me.SmBr.Name = "SmBr"
        Me.SmBr.Size = New System.Drawing.Size(45, 20)
        Me.SmBr.TabIndex = 227
        Me.SmBr.Text = "aktiv"
        Me.SmBr.UseVisualStyleBackColor = True
        '
        'SmLskIV
        '
        Me.SmLskIV.AutoSize = True
        Me.SmLskIV.BackColor = System.Drawing.Color.Transparent
        Me.SmLskIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmLskIV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLskIV.Location = New System.Drawing.Point(902, 355)
        Me.SmLskIV.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmLskIV.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmLskIV.Name = "SmLskIV"
        Me.SmLskIV.Size = New System.Drawing.Size(51, 17)
        Me.SmLskIV.TabIndex = 228
        Me.SmLskIV.Text = "a.k. IV"
        Me.SmLskIV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmLslIV
        '
        Me.SmLslIV.AutoSize = True
        Me.SmLslIV.BackColor = System.Drawing.Color.Transparent
        Me.SmLslIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmLslIV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLslIV.Location = New System.Drawing.Point(959, 355)
        Me.SmLslIV.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmLslIV.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmLslIV.Name = "SmLslIV"
        Me.SmLslIV.Size = New System.Drawing.Size(51, 17)
        Me.SmLslIV.TabIndex = 229
        Me.SmLslIV.Text = "a.l. IV"
        Me.SmLslIV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmskIV
        '
        Me.SmskIV.AutoSize = True
        Me.SmskIV.BackColor = System.Drawing.Color.Transparent
        Me.SmskIV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmskIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmskIV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmskIV.Location = New System.Drawing.Point(902, 373)
        Me.SmskIV.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmskIV.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmskIV.Name = "SmskIV"
        Me.SmskIV.Size = New System.Drawing.Size(51, 17)
        Me.SmskIV.TabIndex = 230
        Me.SmskIV.Text = "a.k.IV-W"
        Me.SmskIV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmslIV
        '
        Me.SmslIV.AutoSize = True
        Me.SmslIV.BackColor = System.Drawing.Color.Transparent
        Me.SmslIV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmslIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmslIV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmslIV.Location = New System.Drawing.Point(959, 373)
        Me.SmslIV.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmslIV.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmslIV.Name = "SmslIV"
        Me.SmslIV.Size = New System.Drawing.Size(51, 17)
        Me.SmslIV.TabIndex = 231
        Me.SmslIV.Text = "a.l.IV-W"
        Me.SmslIV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmLpkIV
        '
        Me.SmLpkIV.AutoSize = True
        Me.SmLpkIV.BackColor = System.Drawing.Color.Transparent
        Me.SmLpkIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmLpkIV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLpkIV.Location = New System.Drawing.Point(902, 393)
        Me.SmLpkIV.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmLpkIV.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmLpkIV.Name = "SmLpkIV"
        Me.SmLpkIV.Size = New System.Drawing.Size(51, 17)
        Me.SmLpkIV.TabIndex = 232
        Me.SmLpkIV.Text = "p.k. IV"
        Me.SmLpkIV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmLplIV
        '
        Me.SmLplIV.AutoSize = True
        Me.SmLplIV.BackColor = System.Drawing.Color.Transparent
        Me.SmLplIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmLplIV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLplIV.Location = New System.Drawing.Point(959, 393)
        Me.SmLplIV.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmLplIV.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmLplIV.Name = "SmLplIV"
        Me.SmLplIV.Size = New System.Drawing.Size(51, 17)
        Me.SmLplIV.TabIndex = 233
        Me.SmLplIV.Text = "p.l. IV"
        Me.SmLplIV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmpkIV
        '
        Me.SmpkIV.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SmpkIV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmpkIV.Location = New System.Drawing.Point(902, 410)
        Me.SmpkIV.MaximumSize = New System.Drawing.Size(51, 20)
        Me.SmpkIV.MinimumSize = New System.Drawing.Size(51, 20)
        Me.SmpkIV.Name = "SmpkIV"
        Me.SmpkIV.Size = New System.Drawing.Size(51, 20)
        Me.SmpkIV.TabIndex = 234
        Me.SmpkIV.Text = "p.k.IV-W"
        Me.SmpkIV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SmplIV
        '
        Me.SmplIV.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SmplIV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmplIV.Location = New System.Drawing.Point(959, 410)
        Me.SmplIV.MaximumSize = New System.Drawing.Size(51, 20)
        Me.SmplIV.MinimumSize = New System.Drawing.Size(51, 20)
        Me.SmplIV.Name = "SmplIV"
        Me.SmplIV.Size = New System.Drawing.Size(51, 20)
        Me.SmplIV.TabIndex = 235
        Me.SmplIV.Text = "p.l.IV-W"
        Me.SmplIV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SmpkIVd
        '
        Me.SmpkIVd.AutoSize = True
        Me.SmpkIVd.Image = My.Resources.Resources.down1
        Me.SmpkIVd.Location = New System.Drawing.Point(898, 432)
        Me.SmpkIVd.MaximumSize = New System.Drawing.Size(18, 18)
        Me.SmpkIVd.MinimumSize = New System.Drawing.Size(18, 18)
        Me.SmpkIVd.Name = "SmpkIVd"
        Me.SmpkIVd.Size = New System.Drawing.Size(18, 18)
        Me.SmpkIVd.TabIndex = 236
        '
        'SmpkIVu
        '
        Me.SmpkIVu.AutoSize = True
        Me.SmpkIVu.Image = My.Resources.Resources.up1
        Me.SmpkIVu.Location = New System.Drawing.Point(916, 432)
        Me.SmpkIVu.MaximumSize = New System.Drawing.Size(18, 18)
        Me.SmpkIVu.MinimumSize = New System.Drawing.Size(18, 18)
        Me.SmpkIVu.Name = "SmpkIVu"
        Me.SmpkIVu.Size = New System.Drawing.Size(18, 18)
        Me.SmpkIVu.TabIndex = 237
        '
        'SmplIVu
        '
        Me.SmplIVu.AutoSize = True
        Me.SmplIVu.Image = My.Resources.Resources.up1
        Me.SmplIVu.Location = New System.Drawing.Point(995, 432)
        Me.SmplIVu.MaximumSize = New System.Drawing.Size(18, 18)
        Me.SmplIVu.MinimumSize = New System.Drawing.Size(18, 18)
        Me.SmplIVu.Name = "SmplIVu"
        Me.SmplIVu.Size = New System.Drawing.Size(18, 18)
        Me.SmplIVu.TabIndex = 238
        '
        'SmplIVd
        '
        Me.SmplIVd.AutoSize = True
        Me.SmplIVd.Image = My.Resources.Resources.down1
        Me.SmplIVd.Location = New System.Drawing.Point(977, 432)
        Me.SmplIVd.MaximumSize = New System.Drawing.Size(18, 18)
        Me.SmplIVd.MinimumSize = New System.Drawing.Size(18, 18)
        Me.SmplIVd.Name = "SmplIVd"
        Me.SmplIVd.Size = New System.Drawing.Size(18, 18)
        Me.SmplIVd.TabIndex = 239
        '
        'SmpmIVd
        '
        Me.SmpmIVd.AutoSize = True
        Me.SmpmIVd.Image = My.Resources.Resources.down1
        Me.SmpmIVd.Location = New System.Drawing.Point(938, 432)
        Me.SmpmIVd.MaximumSize = New System.Drawing.Size(18, 18)
        Me.SmpmIVd.MinimumSize = New System.Drawing.Size(18, 18)
        Me.SmpmIVd.Name = "SmpmIVd"
        Me.SmpmIVd.Size = New System.Drawing.Size(18, 18)
        Me.SmpmIVd.TabIndex = 240
        '
        'SmpmIVu
        '
        Me.SmpmIVu.AutoSize = True
        Me.SmpmIVu.Image = My.Resources.Resources.up1
        Me.SmpmIVu.Location = New System.Drawing.Point(957, 432)
        Me.SmpmIVu.MaximumSize = New System.Drawing.Size(18, 18)
        Me.SmpmIVu.MinimumSize = New System.Drawing.Size(18, 18)
        Me.SmpmIVu.Name = "SmpmIVu"
        Me.SmpmIVu.Size = New System.Drawing.Size(18, 18)
        Me.SmpmIVu.TabIndex = 241
        '
        'SmLsW
        '
        Me.SmLsW.AutoSize = True
        Me.SmLsW.BackColor = System.Drawing.Color.Transparent
        Me.SmLsW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmLsW.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLsW.Location = New System.Drawing.Point(959, 454)
        Me.SmLsW.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmLsW.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmLsW.Name = "SmLsW"
        Me.SmLsW.Size = New System.Drawing.Size(51, 17)
        Me.SmLsW.TabIndex = 242
        Me.SmLsW.Text = "Wings"
        Me.SmLsW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmsW
        '
        Me.SmsW.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SmsW.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmsW.Location = New System.Drawing.Point(959, 471)
        Me.SmsW.MaximumSize = New System.Drawing.Size(51, 20)
        Me.SmsW.MinimumSize = New System.Drawing.Size(51, 20)
        Me.SmsW.Name = "SmsW"
        Me.SmsW.Size = New System.Drawing.Size(51, 20)
        Me.SmsW.TabIndex = 243
        Me.SmsW.Text = "Wings-W"
        Me.SmsW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SmsWu
        '
        Me.SmsWu.AutoSize = True
        Me.SmsWu.Image = My.Resources.Resources.up1
        Me.SmsWu.Location = New System.Drawing.Point(938, 471)
        Me.SmsWu.MaximumSize = New System.Drawing.Size(18, 18)
        Me.SmsWu.MinimumSize = New System.Drawing.Size(18, 18)
        Me.SmsWu.Name = "SmsWu"
        Me.SmsWu.Size = New System.Drawing.Size(18, 18)
        Me.SmsWu.TabIndex = 244
        '
        'SmsWd
        '
        Me.SmsWd.AutoSize = True
        Me.SmsWd.Image = My.Resources.Resources.down1
        Me.SmsWd.Location = New System.Drawing.Point(920, 471)
        Me.SmsWd.MaximumSize = New System.Drawing.Size(18, 18)
        Me.SmsWd.MinimumSize = New System.Drawing.Size(18, 18)
        Me.SmsWd.Name = "SmsWd"
        Me.SmsWd.Size = New System.Drawing.Size(18, 18)
        Me.SmsWd.TabIndex = 245
        '
        'SmMMF
        '
        Me.SmMMF.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.SmMMF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SmMMF.FlatAppearance.BorderSize = 0
        Me.SmMMF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmMMF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmMMF.Location = New System.Drawing.Point(902, 550)
        Me.SmMMF.MaximumSize = New System.Drawing.Size(45, 20)
        Me.SmMMF.MinimumSize = New System.Drawing.Size(45, 20)
        Me.SmMMF.Name = "SmMMF"
        Me.SmMMF.Size = New System.Drawing.Size(45, 20)
        Me.SmMMF.TabIndex = 140
        Me.SmMMF.Text = "MMF i"
        Me.SmMMF.UseVisualStyleBackColor = True
        '
        'SmKS
        '
        Me.SmKS.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.SmKS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SmKS.FlatAppearance.BorderSize = 0
        Me.SmKS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmKS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmKS.Location = New System.Drawing.Point(130, 659)
        Me.SmKS.MaximumSize = New System.Drawing.Size(45, 20)
        Me.SmKS.MinimumSize = New System.Drawing.Size(45, 20)
        Me.SmKS.Name = "SmKS"
        Me.SmKS.Size = New System.Drawing.Size(45, 20)
        Me.SmKS.TabIndex = 246
        Me.SmKS.Text = "K-Sim."
        Me.SmKS.UseVisualStyleBackColor = True
        '
        'SmKsA
        '
        Me.SmKsA.AutoSize = True
        Me.SmKsA.BackColor = System.Drawing.Color.Transparent
        Me.SmKsA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmKsA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmKsA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmKsA.Location = New System.Drawing.Point(902, 500)
        Me.SmKsA.MaximumSize = New System.Drawing.Size(108, 17)
        Me.SmKsA.MinimumSize = New System.Drawing.Size(108, 17)
        Me.SmKsA.Name = "SmKsA"
        Me.SmKsA.Size = New System.Drawing.Size(108, 17)
        Me.SmKsA.TabIndex = 248
        Me.SmKsA.Text = "Krs.Asgb"
        Me.SmKsA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmAutorefresh
        '
        Me.SmAutorefresh.Interval = 1000
        '
        'Zllbl
        '
        Me.Zllbl.AutoSize = True
        Me.Zllbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Zllbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(9, Byte), Integer))
        Me.Zllbl.Location = New System.Drawing.Point(1, 1)
        Me.Zllbl.MaximumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.MinimumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.Name = "Zllbl"
        Me.Zllbl.Size = New System.Drawing.Size(12, 16)
        Me.Zllbl.TabIndex = 250
        Me.Zllbl.Text = "8"
        Me.Zllbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LHlpUst
        '
        Me.LHlpUst.AutoSize = True
        Me.LHlpUst.Location = New System.Drawing.Point(1000, 710)
        Me.LHlpUst.Name = "LHlpUst"
        Me.LHlpUst.Size = New System.Drawing.Size(13, 13)
        Me.LHlpUst.TabIndex = 251
        Me.LHlpUst.Text = "?"
        '
        'SmLWingref
        '
        Me.SmLWingref.AutoSize = True
        Me.SmLWingref.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SmLWingref.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmLWingref.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLWingref.Location = New System.Drawing.Point(902, 600)
        Me.SmLWingref.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmLWingref.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmLWingref.Name = "SmLWingref"
        Me.SmLWingref.Size = New System.Drawing.Size(51, 17)
        Me.SmLWingref.TabIndex = 252
        Me.SmLWingref.Text = "Wingref."
        Me.SmLWingref.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmTWingref
        '
        Me.SmTWingref.AutoSize = True
        Me.SmTWingref.BackColor = System.Drawing.Color.Transparent
        Me.SmTWingref.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmTWingref.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmTWingref.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmTWingref.Location = New System.Drawing.Point(902, 620)
        Me.SmTWingref.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmTWingref.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmTWingref.Name = "SmTWingref"
        Me.SmTWingref.Size = New System.Drawing.Size(51, 17)
        Me.SmTWingref.TabIndex = 253
        Me.SmTWingref.Text = "6000,28"
        Me.SmTWingref.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmFtbA
        '
        Me.SmFtbA.AutoSize = True
        Me.SmFtbA.BackColor = System.Drawing.Color.Transparent
        Me.SmFtbA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmFtbA.Location = New System.Drawing.Point(136, 51)
        Me.SmFtbA.MaximumSize = New System.Drawing.Size(39, 13)
        Me.SmFtbA.MinimumSize = New System.Drawing.Size(39, 13)
        Me.SmFtbA.Name = "SmFtbA"
        Me.SmFtbA.Size = New System.Drawing.Size(39, 13)
        Me.SmFtbA.TabIndex = 254
        Me.SmFtbA.Text = "IV - A"
        Me.SmFtbA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmFtbB
        '
        Me.SmFtbB.AutoSize = True
        Me.SmFtbB.BackColor = System.Drawing.Color.Transparent
        Me.SmFtbB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmFtbB.Location = New System.Drawing.Point(179, 51)
        Me.SmFtbB.MaximumSize = New System.Drawing.Size(39, 13)
        Me.SmFtbB.MinimumSize = New System.Drawing.Size(39, 13)
        Me.SmFtbB.Name = "SmFtbB"
        Me.SmFtbB.Size = New System.Drawing.Size(39, 13)
        Me.SmFtbB.TabIndex = 255
        Me.SmFtbB.Text = "IV - B"
        Me.SmFtbB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmFtbC
        '
        Me.SmFtbC.AutoSize = True
        Me.SmFtbC.BackColor = System.Drawing.Color.Transparent
        Me.SmFtbC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmFtbC.Location = New System.Drawing.Point(221, 51)
        Me.SmFtbC.MaximumSize = New System.Drawing.Size(39, 13)
        Me.SmFtbC.MinimumSize = New System.Drawing.Size(39, 13)
        Me.SmFtbC.Name = "SmFtbC"
        Me.SmFtbC.Size = New System.Drawing.Size(39, 13)
        Me.SmFtbC.TabIndex = 256
        Me.SmFtbC.Text = "IV - C"
        Me.SmFtbC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmLFkDe
        '
        Me.SmLFkDe.AutoSize = True
        Me.SmLFkDe.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SmLFkDe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmLFkDe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLFkDe.Location = New System.Drawing.Point(959, 600)
        Me.SmLFkDe.MaximumSize = New System.Drawing.Size(51, 17)
        Me.SmLFkDe.MinimumSize = New System.Drawing.Size(51, 17)
        Me.SmLFkDe.Name = "SmLFkDe"
        Me.SmLFkDe.Size = New System.Drawing.Size(51, 17)
        Me.SmLFkDe.TabIndex = 257
        Me.SmLFkDe.Text = "Fk.Degb."
        Me.SmLFkDe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmTFkDe
        '
        Me.SmTFkDe.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SmTFkDe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmTFkDe.Location = New System.Drawing.Point(959, 618)
        Me.SmTFkDe.MaximumSize = New System.Drawing.Size(51, 20)
        Me.SmTFkDe.MinimumSize = New System.Drawing.Size(51, 20)
        Me.SmTFkDe.Name = "SmTFkDe"
        Me.SmTFkDe.Size = New System.Drawing.Size(51, 20)
        Me.SmTFkDe.TabIndex = 258
        Me.SmTFkDe.Text = "- - -"
        Me.SmTFkDe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SmLZmdn
        '
        Me.SmLZmdn.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.SmLZmdn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SmLZmdn.FlatAppearance.BorderSize = 0
        Me.SmLZmdn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmLZmdn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLZmdn.Location = New System.Drawing.Point(902, 576)
        Me.SmLZmdn.MaximumSize = New System.Drawing.Size(45, 20)
        Me.SmLZmdn.MinimumSize = New System.Drawing.Size(45, 20)
        Me.SmLZmdn.Name = "SmLZmdn"
        Me.SmLZmdn.Size = New System.Drawing.Size(45, 20)
        Me.SmLZmdn.TabIndex = 259
        Me.SmLZmdn.Text = "Zm. <"
        Me.SmLZmdn.UseVisualStyleBackColor = True
        '
        'SmLZmup
        '
        Me.SmLZmup.BackgroundImage = My.Resources.Resources.EinstSmile
        Me.SmLZmup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SmLZmup.FlatAppearance.BorderSize = 0
        Me.SmLZmup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SmLZmup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLZmup.Location = New System.Drawing.Point(965, 576)
        Me.SmLZmup.MaximumSize = New System.Drawing.Size(45, 20)
        Me.SmLZmup.MinimumSize = New System.Drawing.Size(45, 20)
        Me.SmLZmup.Name = "SmLZmup"
        Me.SmLZmup.Size = New System.Drawing.Size(45, 20)
        Me.SmLZmup.TabIndex = 260
        Me.SmLZmup.Text = "Zm. >"
        Me.SmLZmup.UseVisualStyleBackColor = True
        '
        'SmLVdBe
        '
        Me.SmLVdBe.AutoSize = True
        Me.SmLVdBe.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SmLVdBe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmLVdBe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLVdBe.Location = New System.Drawing.Point(902, 640)
        Me.SmLVdBe.MaximumSize = New System.Drawing.Size(106, 17)
        Me.SmLVdBe.MinimumSize = New System.Drawing.Size(106, 17)
        Me.SmLVdBe.Name = "SmLVdBe"
        Me.SmLVdBe.Size = New System.Drawing.Size(106, 17)
        Me.SmLVdBe.TabIndex = 261
        Me.SmLVdBe.Text = "Vd - Werte  A, B, C"
        Me.SmLVdBe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SmLVdAg
        '
        Me.SmLVdAg.AutoSize = True
        Me.SmLVdAg.BackColor = System.Drawing.Color.Transparent
        Me.SmLVdAg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SmLVdAg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmLVdAg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SmLVdAg.Location = New System.Drawing.Point(902, 660)
        Me.SmLVdAg.MaximumSize = New System.Drawing.Size(106, 44)
        Me.SmLVdAg.MinimumSize = New System.Drawing.Size(106, 44)
        Me.SmLVdAg.Name = "SmLVdAg"
        Me.SmLVdAg.Size = New System.Drawing.Size(106, 44)
        Me.SmLVdAg.TabIndex = 262
        Me.SmLVdAg.Text = "15,24 Vd  Smile A  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "16,73 Vd  Smile B  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "18,44 Vd  Smile C  "
        Me.SmLVdAg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'KdSpLg
        '
        Me.KdSpLg.AutoSize = True
        Me.KdSpLg.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.KdSpLg.Image = My.Resources.Resources.LOGOLYNXd
        Me.KdSpLg.Location = New System.Drawing.Point(12, 698)
        Me.KdSpLg.MaximumSize = New System.Drawing.Size(51, 20)
        Me.KdSpLg.MinimumSize = New System.Drawing.Size(51, 20)
        Me.KdSpLg.Name = "KdSpLg"
        Me.KdSpLg.Size = New System.Drawing.Size(51, 20)
        Me.KdSpLg.TabIndex = 263
        '
        'Smdst
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.BackgroundImage = My.Resources.Resources.FormSmile
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1024, 734)
        Me.Controls.Add(Me.KdSpLg)
        Me.Controls.Add(Me.SmLVdAg)
        Me.Controls.Add(Me.SmLVdBe)
        Me.Controls.Add(Me.SmLZmup)
        Me.Controls.Add(Me.SmLZmdn)
        Me.Controls.Add(Me.SmTFkDe)
        Me.Controls.Add(Me.SmLFkDe)
        Me.Controls.Add(Me.SmFtbC)
        Me.Controls.Add(Me.SmFtbB)
        Me.Controls.Add(Me.SmFtbA)
        Me.Controls.Add(Me.SmTWingref)
        Me.Controls.Add(Me.SmLWingref)
        Me.Controls.Add(Me.LHlpUst)
        Me.Controls.Add(Me.Zllbl)
        Me.Controls.Add(Me.SmKsA)
        Me.Controls.Add(Me.SmKS)
        Me.Controls.Add(Me.SmMMF)
        Me.Controls.Add(Me.SmsWd)
        Me.Controls.Add(Me.SmsWu)
        Me.Controls.Add(Me.SmsW)
        Me.Controls.Add(Me.SmLsW)
        Me.Controls.Add(Me.SmpmIVu)
        Me.Controls.Add(Me.SmpmIVd)
        Me.Controls.Add(Me.SmplIVd)
        Me.Controls.Add(Me.SmplIVu)
        Me.Controls.Add(Me.SmpkIVu)
        Me.Controls.Add(Me.SmpkIVd)
        Me.Controls.Add(Me.SmplIV)
        Me.Controls.Add(Me.SmpkIV)
        Me.Controls.Add(Me.SmLplIV)
        Me.Controls.Add(Me.SmLpkIV)
        Me.Controls.Add(Me.SmslIV)
        Me.Controls.Add(Me.SmskIV)
        Me.Controls.Add(Me.SmLslIV)
        Me.Controls.Add(Me.SmLskIV)
        Me.Controls.Add(Me.SmBr)
        Me.Controls.Add(Me.Smplr)
        Me.Controls.Add(Me.Smpkr)
        Me.Controls.Add(Me.SmLplr)
        Me.Controls.Add(Me.SmLpkr)
        Me.Controls.Add(Me.Smslr)
        Me.Controls.Add(Me.Smskr)
        Me.Controls.Add(Me.SmLslr)
        Me.Controls.Add(Me.Sm3Mr)
        Me.Controls.Add(Me.SmSllO)
        Me.Controls.Add(Me.SmSklO)
        Me.Controls.Add(Me.SmSLllO)
        Me.Controls.Add(Me.SmSLklO)
        Me.Controls.Add(Me.SmBtC)
        Me.Controls.Add(Me.SmBtB)
        Me.Controls.Add(Me.SmBtA)
        Me.Controls.Add(Me.SmSlAT)
        Me.Controls.Add(Me.SmSlA)
        Me.Controls.Add(Me.SmSystlfzt)
        Me.Controls.Add(Me.SmDaz)
        Me.Controls.Add(Me.SmLUWrt)
        Me.Controls.Add(Me.SMUWrt)
        Me.Controls.Add(Me.Fzuo)
        Me.Controls.Add(Me.SmABCaus)
        Me.Controls.Add(Me.SmFk)
        Me.Controls.Add(Me.Sm3D)
        Me.Controls.Add(Me.SmLDatum)
        Me.Controls.Add(Me.SmLBasiswert)
        Me.Controls.Add(Me.SmLBoerse)
        Me.Controls.Add(Me.SmBoerse)
        Me.Controls.Add(Me.SmDatum)
        Me.Controls.Add(Me.SmBasiswert)
        Me.Controls.Add(Me.Smreset)
        Me.Controls.Add(Me.SmSaz)
        Me.Controls.Add(Me.SmSKE)
        Me.Controls.Add(Me.Sm1F3F)
        Me.Controls.Add(Me.SmDC)
        Me.Controls.Add(Me.SmDB)
        Me.Controls.Add(Me.SmDA)
        Me.Controls.Add(Me.paAusgabe)
        Me.Controls.Add(Me.SmabPr)
        Me.Controls.Add(Me.SmVT)
        Me.Controls.Add(Me.SmsvT)
        Me.Controls.Add(Me.SmTgclac)
        Me.Controls.Add(Me.SmVerf16)
        Me.Controls.Add(Me.SmVerf15)
        Me.Controls.Add(Me.SmVerf14)
        Me.Controls.Add(Me.SmVerf13)
        Me.Controls.Add(Me.SmVerf12)
        Me.Controls.Add(Me.SmVerf11)
        Me.Controls.Add(Me.SmVerf10)
        Me.Controls.Add(Me.SmVerf9)
        Me.Controls.Add(Me.SmVerf8)
        Me.Controls.Add(Me.SmVerf7)
        Me.Controls.Add(Me.SmVerf6)
        Me.Controls.Add(Me.SmVerf5)
        Me.Controls.Add(Me.SmVerf4)
        Me.Controls.Add(Me.SmVerf3)
        Me.Controls.Add(Me.SmVerf2)
        Me.Controls.Add(Me.SmVerf1)
        Me.Controls.Add(Me.Smalldefault)
        Me.Controls.Add(Me.Smplrd)
        Me.Controls.Add(Me.Smplru)
        Me.Controls.Add(Me.Smpkrd)
        Me.Controls.Add(Me.Smpkru)
        Me.Controls.Add(Me.SmLBtC)
        Me.Controls.Add(Me.SmLBtB)
        Me.Controls.Add(Me.SmLBtA)
        Me.Controls.Add(Me.SmTgIVPr)
        Me.Controls.Add(Me.Smotm)
        Me.Controls.Add(Me.SmLskr)
        Me.Controls.Add(Me.SmBCko)
        Me.Controls.Add(Me.SmBtTl)
        Me.Controls.Add(Me.SmBt)
        Me.Controls.Add(Me.SmT16)
        Me.Controls.Add(Me.SmT15)
        Me.Controls.Add(Me.SmT14)
        Me.Controls.Add(Me.SmT13)
        Me.Controls.Add(Me.SmT12)
        Me.Controls.Add(Me.SmT11)
        Me.Controls.Add(Me.SmT10)
        Me.Controls.Add(Me.SmT9)
        Me.Controls.Add(Me.SmT8)
        Me.Controls.Add(Me.SmT7)
        Me.Controls.Add(Me.SmT6)
        Me.Controls.Add(Me.SmT5)
        Me.Controls.Add(Me.SmT4)
        Me.Controls.Add(Me.SmT3)
        Me.Controls.Add(Me.SmT2)
        Me.Controls.Add(Me.SmT1)
        Me.Controls.Add(Me.CKClose)
        Me.Controls.Add(Me.CKMiniM)
        Me.ForeColor = System.Drawing.SystemColors.Desktop
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(1024, 734)
        Me.MinimumSize = New System.Drawing.Size(1024, 726)
        Me.Name = "Smdst"
        Me.Text = "Smilemodellierung"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
