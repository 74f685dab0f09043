Partial Class FrmCMBO
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCMBO))
        Me.THFSt = New System.Windows.Forms.Timer(Me.components)
        Me.FCMBClose = New System.Windows.Forms.Button()
        Me.FCMBMiniM = New System.Windows.Forms.Button()
        Me.CT1 = New System.Windows.Forms.Label()
        Me.CT2 = New System.Windows.Forms.Label()
        Me.CT3 = New System.Windows.Forms.Label()
        Me.CT4 = New System.Windows.Forms.Label()
        Me.CT5 = New System.Windows.Forms.Label()
        Me.CT6 = New System.Windows.Forms.Label()
        Me.CT7 = New System.Windows.Forms.Label()
        Me.CT8 = New System.Windows.Forms.Label()
        Me.CT9 = New System.Windows.Forms.Label()
        Me.CT10 = New System.Windows.Forms.Label()
        Me.CT11 = New System.Windows.Forms.Label()
        Me.CT12 = New System.Windows.Forms.Label()
        Me.CT13 = New System.Windows.Forms.Label()
        Me.CT14 = New System.Windows.Forms.Label()
        Me.CT15 = New System.Windows.Forms.Label()
        Me.CT16 = New System.Windows.Forms.Label()
        Me.CMBLZ2 = New System.Windows.Forms.Label()
        Me.CMBTB1 = New System.Windows.Forms.TextBox()
        Me.CMBLtSpK = New System.Windows.Forms.Label()
        Me.CMBLtUeb = New System.Windows.Forms.Label()
        Me.CMBop = New System.Windows.Forms.Label()
        Me.CMBcl = New System.Windows.Forms.Label()
        Me.CMBLtop = New System.Windows.Forms.Label()
        Me.CMBLtcl = New System.Windows.Forms.Label()
        Me.CMBLZ1 = New System.Windows.Forms.Label()
        Me.CMBInfo = New System.Windows.Forms.Label()
        Me.CMBRes = New System.Windows.Forms.Label()
        Me.CBPt = New System.Windows.Forms.Panel()
        Me.CBX1 = New System.Windows.Forms.Label()
        Me.CBX4 = New System.Windows.Forms.Label()
        Me.CBX5 = New System.Windows.Forms.Label()
        Me.Zllbl = New System.Windows.Forms.Label()
        Me.LHlpUst = New System.Windows.Forms.Label()
        Me.DatenAktual = New System.Windows.Forms.Timer(Me.components)
        Me.CBT1 = New System.Windows.Forms.Label()
        Me.CBT2 = New System.Windows.Forms.Label()
        Me.Tastentimer = New System.Windows.Forms.Timer(Me.components)
        Me.VDMlogo = New System.Windows.Forms.Label()
        Me.CMBsend = New System.Windows.Forms.Label()
        Me.CBFeinjust = New System.Windows.Forms.Label()
        Me.TrBr = New System.Windows.Forms.TrackBar()
        Me.LAskZl1 = New System.Windows.Forms.Label()
        Me.LBidZl1 = New System.Windows.Forms.Label()
        Me.LBAZl1 = New System.Windows.Forms.Label()
        Me.LAskT1 = New System.Windows.Forms.Label()
        Me.LBidT1 = New System.Windows.Forms.Label()
        Me.VZ7 = New System.Windows.Forms.Label()
        Me.VZ6 = New System.Windows.Forms.Label()
        Me.AnzUD = New System.Windows.Forms.NumericUpDown()
        Me.LAnzT1 = New System.Windows.Forms.Label()
        Me.VZ1 = New System.Windows.Forms.Label()
        Me.VZ2 = New System.Windows.Forms.Label()
        Me.VZ3 = New System.Windows.Forms.Label()
        Me.VZ4 = New System.Windows.Forms.Label()
        Me.VZ5 = New System.Windows.Forms.Label()
        Me.CMBResT = New System.Windows.Forms.Label()
        Me.LAttention = New System.Windows.Forms.Label()
        Me.justPfeilou = New System.Windows.Forms.Label()
        Me.CMBrealt = New System.Windows.Forms.Label()
        Me.CMBLKto = New System.Windows.Forms.Label()
        Me.CMBKbB = New System.Windows.Forms.Label()
        Me.CMBKbS = New System.Windows.Forms.Label()
        Me.CMBLCoSi = New System.Windows.Forms.Label()
        Me.RBGTC = New System.Windows.Forms.RadioButton()
        Me.RBDAY = New System.Windows.Forms.RadioButton()
        Me.CMBHelp = New System.Windows.Forms.Label()
        Me.UndrlAe1 = New System.Windows.Forms.Label()
        Me.UndrlAe2 = New System.Windows.Forms.Label()
        CType(Me.TrBr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AnzUD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FCMBClose
        '
        Me.FCMBClose.BackgroundImage = My.Resources.Resources.C1
        Me.FCMBClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FCMBClose.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.FCMBClose.FlatAppearance.BorderSize = 0
        Me.FCMBClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FCMBClose.Location = New System.Drawing.Point(499, 5)
        Me.FCMBClose.Margin = New System.Windows.Forms.Padding(0)
        Me.FCMBClose.MaximumSize = New System.Drawing.Size(30, 12)
        Me.FCMBClose.MinimumSize = New System.Drawing.Size(30, 12)
        Me.FCMBClose.Name = "FCMBClose"
        Me.FCMBClose.Size = New System.Drawing.Size(30, 12)
        Me.FCMBClose.TabIndex = 110
        Me.FCMBClose.UseVisualStyleBackColor = False
        '
        'FCMBMiniM
        '
        Me.FCMBMiniM.BackgroundImage = My.Resources.Resources.M1
        Me.FCMBMiniM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FCMBMiniM.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.FCMBMiniM.FlatAppearance.BorderSize = 0
        Me.FCMBMiniM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FCMBMiniM.Location = New System.Drawing.Point(467, 5)
        Me.FCMBMiniM.MaximumSize = New System.Drawing.Size(30, 12)
        Me.FCMBMiniM.MinimumSize = New System.Drawing.Size(30, 12)
        Me.FCMBMiniM.Name = "FCMBMiniM"
        Me.FCMBMiniM.Size = New System.Drawing.Size(30, 12)
        Me.FCMBMiniM.TabIndex = 111
        Me.FCMBMiniM.UseVisualStyleBackColor = True
        '
        'CT1
        '
        Me.CT1.BackColor = System.Drawing.Color.Transparent
        Me.CT1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CT1.Image = My.Resources.Resources.SmT_normal
        Me.CT1.Location = New System.Drawing.Point(12, 114)
        Me.CT1.MaximumSize = New System.Drawing.Size(30, 25)
        Me.CT1.MinimumSize = New System.Drawing.Size(30, 25)
        Me.CT1.Name = "CT1"
        Me.CT1.Size = New System.Drawing.Size(30, 25)
        Me.CT1.TabIndex = 112
        Me.CT1.Text = "1"
        Me.CT1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CT2
        '
        Me.CT2.BackColor = System.Drawing.Color.Transparent
        Me.CT2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CT2.Image = My.Resources.Resources.SmT_normal
        Me.CT2.Location = New System.Drawing.Point(12, 141)
        Me.CT2.MaximumSize = New System.Drawing.Size(30, 25)
        Me.CT2.MinimumSize = New System.Drawing.Size(30, 25)
        Me.CT2.Name = "CT2"
        Me.CT2.Size = New System.Drawing.Size(30, 25)
        Me.CT2.TabIndex = 113
        Me.CT2.Text = "2"
        Me.CT2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CT3
        '
        Me.CT3.BackColor = System.Drawing.Color.Transparent
        Me.CT3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CT3.Image = My.Resources.Resources.SmT_normal
        Me.CT3.Location = New System.Drawing.Point(12, 168)
        Me.CT3.MaximumSize = New System.Drawing.Size(30, 25)
        Me.CT3.MinimumSize = New System.Drawing.Size(30, 25)
        Me.CT3.Name = "CT3"
        Me.CT3.Size = New System.Drawing.Size(30, 25)
        Me.CT3.TabIndex = 114
        Me.CT3.Text = "3"
        Me.CT3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CT4
        '
        Me.CT4.BackColor = System.Drawing.Color.Transparent
        Me.CT4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CT4.Image = My.Resources.Resources.SmT_normal
        Me.CT4.Location = New System.Drawing.Point(12, 195)
        Me.CT4.MaximumSize = New System.Drawing.Size(30, 25)
        Me.CT4.MinimumSize = New System.Drawing.Size(30, 25)
        Me.CT4.Name = "CT4"
        Me.CT4.Size = New System.Drawing.Size(30, 25)
        Me.CT4.TabIndex = 115
        Me.CT4.Text = "4"
        Me.CT4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CT5
        '
        Me.CT5.BackColor = System.Drawing.Color.Transparent
        Me.CT5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CT5.Image = My.Resources.Resources.SmT_normal
        Me.CT5.Location = New System.Drawing.Point(12, 222)
        Me.CT5.MaximumSize = New System.Drawing.Size(30, 25)
        Me.CT5.MinimumSize = New System.Drawing.Size(30, 25)
        Me.CT5.Name = "CT5"
        Me.CT5.Size = New System.Drawing.Size(30, 25)
        Me.CT5.TabIndex = 116
        Me.CT5.Text = "5"
        Me.CT5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CT6
        '
        Me.CT6.BackColor = System.Drawing.Color.Transparent
        Me.CT6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CT6.Image = My.Resources.Resources.SmT_normal
        Me.CT6.Location = New System.Drawing.Point(12, 249)
        Me.CT6.MaximumSize = New System.Drawing.Size(30, 25)
        Me.CT6.MinimumSize = New System.Drawing.Size(30, 25)
        Me.CT6.Name = "CT6"
        Me.CT6.Size = New System.Drawing.Size(30, 25)
        Me.CT6.TabIndex = 117
        Me.CT6.Text = "6"
        Me.CT6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CT7
        '
        Me.CT7.BackColor = System.Drawing.Color.Transparent
        Me.CT7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CT7.Image = My.Resources.Resources.SmT_normal
        Me.CT7.Location = New System.Drawing.Point(12, 276)
        Me.CT7.MaximumSize = New System.Drawing.Size(30, 25)
        Me.CT7.MinimumSize = New System.Drawing.Size(30, 25)
        Me.CT7.Name = "CT7"
        Me.CT7.Size = New System.Drawing.Size(30, 25)
        Me.CT7.TabIndex = 118
        Me.CT7.Text = "7"
        Me.CT7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CT8
        '
        Me.CT8.BackColor = System.Drawing.Color.Transparent
        Me.CT8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CT8.Image = My.Resources.Resources.SmT_normal
        Me.CT8.Location = New System.Drawing.Point(12, 303)
        Me.CT8.MaximumSize = New System.Drawing.Size(30, 25)
        Me.CT8.MinimumSize = New System.Drawing.Size(30, 25)
        Me.CT8.Name = "CT8"
        Me.CT8.Size = New System.Drawing.Size(30, 25)
        Me.CT8.TabIndex = 119
        Me.CT8.Text = "8"
        Me.CT8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CT9
        '
        Me.CT9.BackColor = System.Drawing.Color.Transparent
        Me.CT9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CT9.Image = My.Resources.Resources.SmT_normal
        Me.CT9.Location = New System.Drawing.Point(12, 330)
        Me.CT9.MaximumSize = New System.Drawing.Size(30, 25)
        Me.CT9.MinimumSize = New System.Drawing.Size(30, 25)
        Me.CT9.Name = "CT9"
        Me.CT9.Size = New System.Drawing.Size(30, 25)
        Me.CT9.TabIndex = 120
        Me.CT9.Text = "9"
        Me.CT9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CT10
        '
        Me.CT10.BackColor = System.Drawing.Color.Transparent
        Me.CT10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CT10.Image = My.Resources.Resources.SmT_normal
        Me.CT10.Location = New System.Drawing.Point(12, 357)
        Me.CT10.MaximumSize = New System.Drawing.Size(30, 25)
        Me.CT10.MinimumSize = New System.Drawing.Size(30, 25)
        Me.CT10.Name = "CT10"
        Me.CT10.Size = New System.Drawing.Size(30, 25)
        Me.CT10.TabIndex = 121
        Me.CT10.Text = "10"
        Me.CT10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CT11
        '
        Me.CT11.BackColor = System.Drawing.Color.Transparent
        Me.CT11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CT11.Image = My.Resources.Resources.SmT_normal
        Me.CT11.Location = New System.Drawing.Point(12, 384)
        Me.CT11.MaximumSize = New System.Drawing.Size(30, 25)
        Me.CT11.MinimumSize = New System.Drawing.Size(30, 25)
        Me.CT11.Name = "CT11"
        Me.CT11.Size = New System.Drawing.Size(30, 25)
        Me.CT11.TabIndex = 122
        Me.CT11.Text = "11"
        Me.CT11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CT12
        '
        Me.CT12.BackColor = System.Drawing.Color.Transparent
        Me.CT12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CT12.Image = My.Resources.Resources.SmT_normal
        Me.CT12.Location = New System.Drawing.Point(12, 411)
        Me.CT12.MaximumSize = New System.Drawing.Size(30, 25)
        Me.CT12.MinimumSize = New System.Drawing.Size(30, 25)
        Me.CT12.Name = "CT12"
        Me.CT12.Size = New System.Drawing.Size(30, 25)
        Me.CT12.TabIndex = 123
        Me.CT12.Text = "12"
        Me.CT12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CT13
        '
        Me.CT13.BackColor = System.Drawing.Color.Transparent
        Me.CT13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CT13.Image = My.Resources.Resources.SmT_normal
        Me.CT13.Location = New System.Drawing.Point(12, 438)
        Me.CT13.MaximumSize = New System.Drawing.Size(30, 25)
        Me.CT13.MinimumSize = New System.Drawing.Size(30, 25)
        Me.CT13.Name = "CT13"
        Me.CT13.Size = New System.Drawing.Size(30, 25)
        Me.CT13.TabIndex = 124
        Me.CT13.Text = "13"
        Me.CT13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CT14
        '
        Me.CT14.BackColor = System.Drawing.Color.Transparent
        Me.CT14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CT14.Image = My.Resources.Resources.SmT_normal
        Me.CT14.Location = New System.Drawing.Point(12, 465)
        Me.CT14.MaximumSize = New System.Drawing.Size(30, 25)
        Me.CT14.MinimumSize = New System.Drawing.Size(30, 25)
        Me.CT14.Name = "CT14"
        Me.CT14.Size = New System.Drawing.Size(30, 25)
        Me.CT14.TabIndex = 125
        Me.CT14.Text = "14"
        Me.CT14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CT15
        '
        Me.CT15.BackColor = System.Drawing.Color.Transparent
        Me.CT15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CT15.Image = My.Resources.Resources.SmT_normal
        Me.CT15.Location = New System.Drawing.Point(12, 492)
        Me.CT15.MaximumSize = New System.Drawing.Size(30, 25)
        Me.CT15.MinimumSize = New System.Drawing.Size(30, 25)
        Me.CT15.Name = "CT15"
        Me.CT15.Size = New System.Drawing.Size(30, 25)
        Me.CT15.TabIndex = 126
        Me.CT15.Text = "15"
        Me.CT15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CT16
        '
        Me.CT16.BackColor = System.Drawing.Color.Transparent
        Me.CT16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CT16.Image = My.Resources.Resources.SmT_normal
        Me.CT16.Location = New System.Drawing.Point(12, 519)
        Me.CT16.MaximumSize = New System.Drawing.Size(30, 25)
        Me.CT16.MinimumSize = New System.Drawing.Size(30, 25)
        Me.CT16.Name = "CT16"
        Me.CT16.Size = New System.Drawing.Size(30, 25)
        Me.CT16.TabIndex = 127
        Me.CT16.Text = "16"
        Me.CT16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CMBLZ2
        '
        Me.CMBLZ2.AutoSize = True
        Me.CMBLZ2.BackColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.CMBLZ2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CMBLZ2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBLZ2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CMBLZ2.Location = New System.Drawing.Point(14, 106)
        Me.CMBLZ2.MaximumSize = New System.Drawing.Size(515, 3)
        Me.CMBLZ2.MinimumSize = New System.Drawing.Size(515, 3)
        Me.CMBLZ2.Name = "CMBLZ2"
        Me.CMBLZ2.Size = New System.Drawing.Size(515, 3)
        Me.CMBLZ2.TabIndex = 138
        Me.CMBLZ2.Text = "  "
        Me.CMBLZ2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CMBTB1
        '
        Me.CMBTB1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.CMBTB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBTB1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CMBTB1.Location = New System.Drawing.Point(148, 33)
        Me.CMBTB1.MaximumSize = New System.Drawing.Size(40, 17)
        Me.CMBTB1.MaxLength = 7
        Me.CMBTB1.MinimumSize = New System.Drawing.Size(40, 17)
        Me.CMBTB1.Name = "CMBTB1"
        Me.CMBTB1.Size = New System.Drawing.Size(40, 20)
        Me.CMBTB1.TabIndex = 139
        Me.CMBTB1.Text = "1,50"
        Me.CMBTB1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CMBTB1.WordWrap = False
        '
        'CMBLtSpK
        '
        Me.CMBLtSpK.AutoSize = True
        Me.CMBLtSpK.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CMBLtSpK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBLtSpK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CMBLtSpK.Location = New System.Drawing.Point(190, 34)
        Me.CMBLtSpK.Margin = New System.Windows.Forms.Padding(0)
        Me.CMBLtSpK.MaximumSize = New System.Drawing.Size(82, 17)
        Me.CMBLtSpK.MinimumSize = New System.Drawing.Size(82, 17)
        Me.CMBLtSpK.Name = "CMBLtSpK"
        Me.CMBLtSpK.Size = New System.Drawing.Size(82, 17)
        Me.CMBLtSpK.TabIndex = 140
        Me.CMBLtSpK.Text = "Spsn./Ktrkt."
        Me.CMBLtSpK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CMBLtUeb
        '
        Me.CMBLtUeb.AutoSize = True
        Me.CMBLtUeb.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.CMBLtUeb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CMBLtUeb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBLtUeb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.CMBLtUeb.Location = New System.Drawing.Point(15, 7)
        Me.CMBLtUeb.MaximumSize = New System.Drawing.Size(190, 20)
        Me.CMBLtUeb.MinimumSize = New System.Drawing.Size(190, 20)
        Me.CMBLtUeb.Name = "CMBLtUeb"
        Me.CMBLtUeb.Size = New System.Drawing.Size(190, 20)
        Me.CMBLtUeb.TabIndex = 143
        Me.CMBLtUeb.Text = "ORDER - SUPPORT"
        Me.CMBLtUeb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CMBop
        '
        Me.CMBop.AutoSize = True
        Me.CMBop.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CMBop.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CMBop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CMBop.Image = My.Resources.Resources.COMBOstop
        Me.CMBop.Location = New System.Drawing.Point(15, 33)
        Me.CMBop.MaximumSize = New System.Drawing.Size(35, 20)
        Me.CMBop.MinimumSize = New System.Drawing.Size(35, 20)
        Me.CMBop.Name = "CMBop"
        Me.CMBop.Size = New System.Drawing.Size(35, 20)
        Me.CMBop.TabIndex = 161
        Me.CMBop.Text = "open"
        Me.CMBop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CMBcl
        '
        Me.CMBcl.AutoSize = True
        Me.CMBcl.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CMBcl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CMBcl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBcl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CMBcl.Image = My.Resources.Resources.COMBOstop
        Me.CMBcl.Location = New System.Drawing.Point(15, 58)
        Me.CMBcl.MaximumSize = New System.Drawing.Size(35, 20)
        Me.CMBcl.MinimumSize = New System.Drawing.Size(35, 20)
        Me.CMBcl.Name = "CMBcl"
        Me.CMBcl.Size = New System.Drawing.Size(35, 20)
        Me.CMBcl.TabIndex = 162
        Me.CMBcl.Text = "close"
        Me.CMBcl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CMBLtop
        '
        Me.CMBLtop.AutoSize = True
        Me.CMBLtop.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CMBLtop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBLtop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CMBLtop.Location = New System.Drawing.Point(54, 34)
        Me.CMBLtop.MaximumSize = New System.Drawing.Size(92, 17)
        Me.CMBLtop.MinimumSize = New System.Drawing.Size(92, 17)
        Me.CMBLtop.Name = "CMBLtop"
        Me.CMBLtop.Size = New System.Drawing.Size(92, 17)
        Me.CMBLtop.TabIndex = 163
        Me.CMBLtop.Text = "Position eröffnen"
        Me.CMBLtop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CMBLtcl
        '
        Me.CMBLtcl.AutoSize = True
        Me.CMBLtcl.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CMBLtcl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBLtcl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CMBLtcl.Location = New System.Drawing.Point(54, 59)
        Me.CMBLtcl.MaximumSize = New System.Drawing.Size(100, 17)
        Me.CMBLtcl.MinimumSize = New System.Drawing.Size(100, 17)
        Me.CMBLtcl.Name = "CMBLtcl"
        Me.CMBLtcl.Size = New System.Drawing.Size(100, 17)
        Me.CMBLtcl.TabIndex = 164
        Me.CMBLtcl.Text = "Position schliessen"
        Me.CMBLtcl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CMBLZ1
        '
        Me.CMBLZ1.AutoSize = True
        Me.CMBLZ1.BackColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.CMBLZ1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CMBLZ1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBLZ1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CMBLZ1.Location = New System.Drawing.Point(14, 84)
        Me.CMBLZ1.MaximumSize = New System.Drawing.Size(515, 3)
        Me.CMBLZ1.MinimumSize = New System.Drawing.Size(515, 3)
        Me.CMBLZ1.Name = "CMBLZ1"
        Me.CMBLZ1.Size = New System.Drawing.Size(515, 3)
        Me.CMBLZ1.TabIndex = 165
        Me.CMBLZ1.Text = "  "
        Me.CMBLZ1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CMBInfo
        '
        Me.CMBInfo.AutoSize = True
        Me.CMBInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CMBInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CMBInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CMBInfo.Location = New System.Drawing.Point(275, 5)
        Me.CMBInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.CMBInfo.MaximumSize = New System.Drawing.Size(186, 72)
        Me.CMBInfo.MinimumSize = New System.Drawing.Size(186, 72)
        Me.CMBInfo.Name = "CMBInfo"
        Me.CMBInfo.Size = New System.Drawing.Size(186, 72)
        Me.CMBInfo.TabIndex = 167
        Me.CMBInfo.Text = "  VERKAUF" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  COMBO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  Butterfly" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  21 Stück"
        Me.CMBInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CMBRes
        '
        Me.CMBRes.AutoSize = True
        Me.CMBRes.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CMBRes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CMBRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBRes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CMBRes.Image = My.Resources.Resources.COMBOstop
        Me.CMBRes.Location = New System.Drawing.Point(152, 58)
        Me.CMBRes.MaximumSize = New System.Drawing.Size(35, 20)
        Me.CMBRes.MinimumSize = New System.Drawing.Size(35, 20)
        Me.CMBRes.Name = "CMBRes"
        Me.CMBRes.Size = New System.Drawing.Size(35, 20)
        Me.CMBRes.TabIndex = 178
        Me.CMBRes.Text = "reset"
        Me.CMBRes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CBPt
        '
        Me.CBPt.AutoSize = True
        Me.CBPt.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBPt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CBPt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CBPt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBPt.Location = New System.Drawing.Point(48, 112)
        Me.CBPt.MaximumSize = New System.Drawing.Size(354, 553)
        Me.CBPt.MinimumSize = New System.Drawing.Size(354, 553)
        Me.CBPt.Name = "CBPt"
        Me.CBPt.Size = New System.Drawing.Size(354, 553)
        Me.CBPt.TabIndex = 179
        '
        'CBX1
        '
        Me.CBX1.AutoSize = True
        Me.CBX1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.CBX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBX1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBX1.Location = New System.Drawing.Point(48, 90)
        Me.CBX1.Margin = New System.Windows.Forms.Padding(0)
        Me.CBX1.MaximumSize = New System.Drawing.Size(235, 14)
        Me.CBX1.MinimumSize = New System.Drawing.Size(235, 14)
        Me.CBX1.Name = "CBX1"
        Me.CBX1.Size = New System.Drawing.Size(235, 14)
        Me.CBX1.TabIndex = 180
        Me.CBX1.Text = "K/V"
        Me.CBX1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CBX4
        '
        Me.CBX4.AutoSize = True
        Me.CBX4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.CBX4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBX4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBX4.Location = New System.Drawing.Point(280, 90)
        Me.CBX4.Margin = New System.Windows.Forms.Padding(0)
        Me.CBX4.MaximumSize = New System.Drawing.Size(71, 14)
        Me.CBX4.MinimumSize = New System.Drawing.Size(71, 14)
        Me.CBX4.Name = "CBX4"
        Me.CBX4.Size = New System.Drawing.Size(71, 14)
        Me.CBX4.TabIndex = 183
        Me.CBX4.Text = "Soll/Haben"
        Me.CBX4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CBX5
        '
        Me.CBX5.AutoSize = True
        Me.CBX5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.CBX5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBX5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBX5.Location = New System.Drawing.Point(349, 90)
        Me.CBX5.Margin = New System.Windows.Forms.Padding(0)
        Me.CBX5.MaximumSize = New System.Drawing.Size(45, 14)
        Me.CBX5.MinimumSize = New System.Drawing.Size(45, 14)
        Me.CBX5.Name = "CBX5"
        Me.CBX5.Size = New System.Drawing.Size(45, 14)
        Me.CBX5.TabIndex = 184
        Me.CBX5.Text = "Spesen"
        Me.CBX5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Zllbl
        '
        Me.Zllbl.AutoSize = True
        Me.Zllbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Zllbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(9, Byte), Integer))
        Me.Zllbl.Location = New System.Drawing.Point(2, 1)
        Me.Zllbl.MaximumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.MinimumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.Name = "Zllbl"
        Me.Zllbl.Size = New System.Drawing.Size(12, 16)
        Me.Zllbl.TabIndex = 186
        Me.Zllbl.Text = "8"
        Me.Zllbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LHlpUst
        '
        Me.LHlpUst.AutoSize = True
        Me.LHlpUst.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.LHlpUst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LHlpUst.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LHlpUst.Location = New System.Drawing.Point(20, 90)
        Me.LHlpUst.MaximumSize = New System.Drawing.Size(15, 14)
        Me.LHlpUst.MinimumSize = New System.Drawing.Size(15, 14)
        Me.LHlpUst.Name = "LHlpUst"
        Me.LHlpUst.Size = New System.Drawing.Size(15, 14)
        Me.LHlpUst.TabIndex = 187
        Me.LHlpUst.Text = "?"
        Me.LHlpUst.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CBT1
        '
        Me.CBT1.BackColor = System.Drawing.Color.Transparent
        Me.CBT1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CBT1.Image = My.Resources.Resources.SmT_normal
        Me.CBT1.Location = New System.Drawing.Point(12, 610)
        Me.CBT1.MaximumSize = New System.Drawing.Size(30, 25)
        Me.CBT1.MinimumSize = New System.Drawing.Size(30, 25)
        Me.CBT1.Name = "CBT1"
        Me.CBT1.Size = New System.Drawing.Size(30, 25)
        Me.CBT1.TabIndex = 188
        Me.CBT1.Text = "1"
        Me.CBT1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CBT2
        '
        Me.CBT2.BackColor = System.Drawing.Color.Transparent
        Me.CBT2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CBT2.Image = My.Resources.Resources.SmT_normal
        Me.CBT2.Location = New System.Drawing.Point(12, 637)
        Me.CBT2.MaximumSize = New System.Drawing.Size(30, 25)
        Me.CBT2.MinimumSize = New System.Drawing.Size(30, 25)
        Me.CBT2.Name = "CBT2"
        Me.CBT2.Size = New System.Drawing.Size(30, 25)
        Me.CBT2.TabIndex = 189
        Me.CBT2.Text = "2"
        Me.CBT2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tastentimer
        '
        Me.Tastentimer.Interval = 500
        '
        'VDMlogo
        '
        Me.VDMlogo.AutoSize = True
        Me.VDMlogo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.VDMlogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VDMlogo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.VDMlogo.Image = My.Resources.Resources.VFormC
        Me.VDMlogo.Location = New System.Drawing.Point(466, 28)
        Me.VDMlogo.MaximumSize = New System.Drawing.Size(63, 48)
        Me.VDMlogo.MinimumSize = New System.Drawing.Size(63, 48)
        Me.VDMlogo.Name = "VDMlogo"
        Me.VDMlogo.Size = New System.Drawing.Size(63, 48)
        Me.VDMlogo.TabIndex = 190
        Me.VDMlogo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CMBsend
        '
        Me.CMBsend.AutoSize = True
        Me.CMBsend.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CMBsend.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CMBsend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBsend.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CMBsend.Image = My.Resources.Resources.COMBOstop
        Me.CMBsend.Location = New System.Drawing.Point(487, 514)
        Me.CMBsend.MaximumSize = New System.Drawing.Size(35, 20)
        Me.CMBsend.MinimumSize = New System.Drawing.Size(35, 20)
        Me.CMBsend.Name = "CMBsend"
        Me.CMBsend.Size = New System.Drawing.Size(35, 20)
        Me.CMBsend.TabIndex = 179
        Me.CMBsend.Text = "send"
        Me.CMBsend.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CBFeinjust
        '
        Me.CBFeinjust.AutoSize = True
        Me.CBFeinjust.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.CBFeinjust.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBFeinjust.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBFeinjust.Location = New System.Drawing.Point(427, 90)
        Me.CBFeinjust.Margin = New System.Windows.Forms.Padding(0)
        Me.CBFeinjust.MaximumSize = New System.Drawing.Size(80, 14)
        Me.CBFeinjust.MinimumSize = New System.Drawing.Size(80, 14)
        Me.CBFeinjust.Name = "CBFeinjust"
        Me.CBFeinjust.Size = New System.Drawing.Size(80, 14)
        Me.CBFeinjust.TabIndex = 191
        Me.CBFeinjust.Text = "Feinjustierung"
        Me.CBFeinjust.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TrBr
        '
        Me.TrBr.AutoSize = False
        Me.TrBr.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TrBr.Location = New System.Drawing.Point(470, 142)
        Me.TrBr.Margin = New System.Windows.Forms.Padding(6)
        Me.TrBr.Maximum = 100
        Me.TrBr.MaximumSize = New System.Drawing.Size(52, 265)
        Me.TrBr.MinimumSize = New System.Drawing.Size(52, 265)
        Me.TrBr.Name = "TrBr"
        Me.TrBr.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrBr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrBr.Size = New System.Drawing.Size(52, 265)
        Me.TrBr.TabIndex = 192
        Me.TrBr.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'LAskZl1
        '
        Me.LAskZl1.AutoSize = True
        Me.LAskZl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.LAskZl1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAskZl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAskZl1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.LAskZl1.Location = New System.Drawing.Point(458, 116)
        Me.LAskZl1.MaximumSize = New System.Drawing.Size(64, 20)
        Me.LAskZl1.MinimumSize = New System.Drawing.Size(64, 20)
        Me.LAskZl1.Name = "LAskZl1"
        Me.LAskZl1.Size = New System.Drawing.Size(64, 20)
        Me.LAskZl1.TabIndex = 144
        Me.LAskZl1.Text = "389214"
        Me.LAskZl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBidZl1
        '
        Me.LBidZl1.AutoSize = True
        Me.LBidZl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.LBidZl1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBidZl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBidZl1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.LBidZl1.Location = New System.Drawing.Point(458, 413)
        Me.LBidZl1.Margin = New System.Windows.Forms.Padding(0)
        Me.LBidZl1.MaximumSize = New System.Drawing.Size(64, 20)
        Me.LBidZl1.MinimumSize = New System.Drawing.Size(64, 20)
        Me.LBidZl1.Name = "LBidZl1"
        Me.LBidZl1.Size = New System.Drawing.Size(64, 20)
        Me.LBidZl1.TabIndex = 193
        Me.LBidZl1.Text = "100,1234"
        Me.LBidZl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBAZl1
        '
        Me.LBAZl1.AutoSize = True
        Me.LBAZl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.LBAZl1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBAZl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBAZl1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.LBAZl1.Location = New System.Drawing.Point(410, 281)
        Me.LBAZl1.Margin = New System.Windows.Forms.Padding(0)
        Me.LBAZl1.MaximumSize = New System.Drawing.Size(62, 20)
        Me.LBAZl1.MinimumSize = New System.Drawing.Size(62, 20)
        Me.LBAZl1.Name = "LBAZl1"
        Me.LBAZl1.Size = New System.Drawing.Size(62, 20)
        Me.LBAZl1.TabIndex = 194
        Me.LBAZl1.Text = "389214"
        Me.LBAZl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LAskT1
        '
        Me.LAskT1.AutoSize = True
        Me.LAskT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.LAskT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAskT1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LAskT1.Location = New System.Drawing.Point(411, 116)
        Me.LAskT1.Margin = New System.Windows.Forms.Padding(0)
        Me.LAskT1.MaximumSize = New System.Drawing.Size(56, 20)
        Me.LAskT1.MinimumSize = New System.Drawing.Size(50, 20)
        Me.LAskT1.Name = "LAskT1"
        Me.LAskT1.Size = New System.Drawing.Size(50, 20)
        Me.LAskT1.TabIndex = 195
        Me.LAskT1.Text = "ask 50%"
        Me.LAskT1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBidT1
        '
        Me.LBidT1.AutoSize = True
        Me.LBidT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.LBidT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBidT1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LBidT1.Location = New System.Drawing.Point(411, 413)
        Me.LBidT1.Margin = New System.Windows.Forms.Padding(0)
        Me.LBidT1.MaximumSize = New System.Drawing.Size(56, 20)
        Me.LBidT1.MinimumSize = New System.Drawing.Size(50, 20)
        Me.LBidT1.Name = "LBidT1"
        Me.LBidT1.Size = New System.Drawing.Size(50, 20)
        Me.LBidT1.TabIndex = 196
        Me.LBidT1.Text = "bid 50%"
        Me.LBidT1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VZ7
        '
        Me.VZ7.AutoSize = True
        Me.VZ7.BackColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.VZ7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.VZ7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VZ7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.VZ7.Location = New System.Drawing.Point(408, 445)
        Me.VZ7.MaximumSize = New System.Drawing.Size(120, 3)
        Me.VZ7.MinimumSize = New System.Drawing.Size(120, 3)
        Me.VZ7.Name = "VZ7"
        Me.VZ7.Size = New System.Drawing.Size(120, 3)
        Me.VZ7.TabIndex = 198
        Me.VZ7.Text = "  "
        Me.VZ7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VZ6
        '
        Me.VZ6.AutoSize = True
        Me.VZ6.BackColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.VZ6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.VZ6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VZ6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.VZ6.Location = New System.Drawing.Point(408, 542)
        Me.VZ6.MaximumSize = New System.Drawing.Size(120, 3)
        Me.VZ6.MinimumSize = New System.Drawing.Size(120, 3)
        Me.VZ6.Name = "VZ6"
        Me.VZ6.Size = New System.Drawing.Size(120, 3)
        Me.VZ6.TabIndex = 199
        Me.VZ6.Text = "  "
        Me.VZ6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AnzUD
        '
        Me.AnzUD.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.AnzUD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnzUD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.AnzUD.Location = New System.Drawing.Point(470, 455)
        Me.AnzUD.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.AnzUD.MaximumSize = New System.Drawing.Size(52, 0)
        Me.AnzUD.MinimumSize = New System.Drawing.Size(52, 0)
        Me.AnzUD.Name = "AnzUD"
        Me.AnzUD.Size = New System.Drawing.Size(52, 22)
        Me.AnzUD.TabIndex = 200
        Me.AnzUD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AnzUD.Value = New Decimal(New Integer() {9997, 0, 0, 0})
        '
        'LAnzT1
        '
        Me.LAnzT1.AutoSize = True
        Me.LAnzT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.LAnzT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAnzT1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LAnzT1.Location = New System.Drawing.Point(410, 456)
        Me.LAnzT1.Margin = New System.Windows.Forms.Padding(0)
        Me.LAnzT1.MaximumSize = New System.Drawing.Size(58, 20)
        Me.LAnzT1.MinimumSize = New System.Drawing.Size(58, 20)
        Me.LAnzT1.Name = "LAnzT1"
        Me.LAnzT1.Size = New System.Drawing.Size(58, 20)
        Me.LAnzT1.TabIndex = 205
        Me.LAnzT1.Text = "Stück"
        Me.LAnzT1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VZ1
        '
        Me.VZ1.AutoSize = True
        Me.VZ1.BackColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.VZ1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.VZ1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VZ1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.VZ1.Location = New System.Drawing.Point(13, 85)
        Me.VZ1.MaximumSize = New System.Drawing.Size(3, 23)
        Me.VZ1.MinimumSize = New System.Drawing.Size(3, 23)
        Me.VZ1.Name = "VZ1"
        Me.VZ1.Size = New System.Drawing.Size(3, 23)
        Me.VZ1.TabIndex = 206
        Me.VZ1.Text = "  "
        Me.VZ1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VZ2
        '
        Me.VZ2.AutoSize = True
        Me.VZ2.BackColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.VZ2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.VZ2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VZ2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.VZ2.Location = New System.Drawing.Point(407, 86)
        Me.VZ2.MaximumSize = New System.Drawing.Size(3, 22)
        Me.VZ2.MinimumSize = New System.Drawing.Size(3, 22)
        Me.VZ2.Name = "VZ2"
        Me.VZ2.Size = New System.Drawing.Size(3, 22)
        Me.VZ2.TabIndex = 207
        Me.VZ2.Text = "  "
        Me.VZ2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VZ3
        '
        Me.VZ3.AutoSize = True
        Me.VZ3.BackColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.VZ3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.VZ3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VZ3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.VZ3.Location = New System.Drawing.Point(527, 85)
        Me.VZ3.MaximumSize = New System.Drawing.Size(3, 23)
        Me.VZ3.MinimumSize = New System.Drawing.Size(3, 23)
        Me.VZ3.Name = "VZ3"
        Me.VZ3.Size = New System.Drawing.Size(3, 23)
        Me.VZ3.TabIndex = 208
        Me.VZ3.Text = "  "
        Me.VZ3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VZ4
        '
        Me.VZ4.AutoSize = True
        Me.VZ4.BackColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.VZ4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.VZ4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VZ4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.VZ4.Location = New System.Drawing.Point(407, 106)
        Me.VZ4.MaximumSize = New System.Drawing.Size(3, 439)
        Me.VZ4.MinimumSize = New System.Drawing.Size(3, 439)
        Me.VZ4.Name = "VZ4"
        Me.VZ4.Size = New System.Drawing.Size(3, 439)
        Me.VZ4.TabIndex = 209
        Me.VZ4.Text = "  "
        Me.VZ4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VZ5
        '
        Me.VZ5.AutoSize = True
        Me.VZ5.BackColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.VZ5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.VZ5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VZ5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.VZ5.Location = New System.Drawing.Point(527, 106)
        Me.VZ5.MaximumSize = New System.Drawing.Size(3, 439)
        Me.VZ5.MinimumSize = New System.Drawing.Size(3, 439)
        Me.VZ5.Name = "VZ5"
        Me.VZ5.Size = New System.Drawing.Size(3, 439)
        Me.VZ5.TabIndex = 210
        Me.VZ5.Text = "  "
        Me.VZ5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CMBResT
        '
        Me.CMBResT.AutoSize = True
        Me.CMBResT.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CMBResT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBResT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CMBResT.Location = New System.Drawing.Point(190, 59)
        Me.CMBResT.Margin = New System.Windows.Forms.Padding(0)
        Me.CMBResT.MaximumSize = New System.Drawing.Size(82, 17)
        Me.CMBResT.MinimumSize = New System.Drawing.Size(82, 17)
        Me.CMBResT.Name = "CMBResT"
        Me.CMBResT.Size = New System.Drawing.Size(82, 17)
        Me.CMBResT.TabIndex = 211
        Me.CMBResT.Text = "Startposition"
        Me.CMBResT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LAttention
        '
        Me.LAttention.AutoSize = True
        Me.LAttention.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.LAttention.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAttention.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAttention.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.LAttention.Location = New System.Drawing.Point(503, 144)
        Me.LAttention.Margin = New System.Windows.Forms.Padding(0)
        Me.LAttention.MaximumSize = New System.Drawing.Size(18, 20)
        Me.LAttention.MinimumSize = New System.Drawing.Size(18, 20)
        Me.LAttention.Name = "LAttention"
        Me.LAttention.Size = New System.Drawing.Size(18, 20)
        Me.LAttention.TabIndex = 212
        Me.LAttention.Text = "!"
        Me.LAttention.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'justPfeilou
        '
        Me.justPfeilou.AutoSize = True
        Me.justPfeilou.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.justPfeilou.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.justPfeilou.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.justPfeilou.Image = My.Resources.Resources.JustPfeilu
        Me.justPfeilou.Location = New System.Drawing.Point(503, 222)
        Me.justPfeilou.MaximumSize = New System.Drawing.Size(18, 123)
        Me.justPfeilou.MinimumSize = New System.Drawing.Size(18, 123)
        Me.justPfeilou.Name = "justPfeilou"
        Me.justPfeilou.Size = New System.Drawing.Size(18, 123)
        Me.justPfeilou.TabIndex = 213
        Me.justPfeilou.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CMBrealt
        '
        Me.CMBrealt.AutoSize = True
        Me.CMBrealt.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CMBrealt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CMBrealt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBrealt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CMBrealt.Image = My.Resources.Resources.COMBOstop
        Me.CMBrealt.Location = New System.Drawing.Point(221, 7)
        Me.CMBrealt.MaximumSize = New System.Drawing.Size(35, 20)
        Me.CMBrealt.MinimumSize = New System.Drawing.Size(35, 20)
        Me.CMBrealt.Name = "CMBrealt"
        Me.CMBrealt.Size = New System.Drawing.Size(35, 20)
        Me.CMBrealt.TabIndex = 214
        Me.CMBrealt.Text = "realt."
        Me.CMBrealt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CMBLKto
        '
        Me.CMBLKto.AutoSize = True
        Me.CMBLKto.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CMBLKto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CMBLKto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBLKto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CMBLKto.Location = New System.Drawing.Point(48, 669)
        Me.CMBLKto.Margin = New System.Windows.Forms.Padding(0)
        Me.CMBLKto.MaximumSize = New System.Drawing.Size(355, 50)
        Me.CMBLKto.MinimumSize = New System.Drawing.Size(355, 50)
        Me.CMBLKto.Name = "CMBLKto"
        Me.CMBLKto.Size = New System.Drawing.Size(355, 50)
        Me.CMBLKto.TabIndex = 215
        Me.CMBLKto.Text = "  VERKAUF" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  COMBO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  Butterfly" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  21 Stück"
        Me.CMBLKto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CMBKbB
        '
        Me.CMBKbB.AutoSize = True
        Me.CMBKbB.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.CMBKbB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CMBKbB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBKbB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.CMBKbB.Location = New System.Drawing.Point(409, 685)
        Me.CMBKbB.MaximumSize = New System.Drawing.Size(80, 18)
        Me.CMBKbB.MinimumSize = New System.Drawing.Size(80, 18)
        Me.CMBKbB.Name = "CMBKbB"
        Me.CMBKbB.Size = New System.Drawing.Size(80, 18)
        Me.CMBKbB.TabIndex = 216
        Me.CMBKbB.Text = "-99128412"
        Me.CMBKbB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CMBKbS
        '
        Me.CMBKbS.AutoSize = True
        Me.CMBKbS.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.CMBKbS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CMBKbS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBKbS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.CMBKbS.Location = New System.Drawing.Point(409, 703)
        Me.CMBKbS.MaximumSize = New System.Drawing.Size(80, 18)
        Me.CMBKbS.MinimumSize = New System.Drawing.Size(80, 18)
        Me.CMBKbS.Name = "CMBKbS"
        Me.CMBKbS.Size = New System.Drawing.Size(80, 18)
        Me.CMBKbS.TabIndex = 217
        Me.CMBKbS.Text = "-99128412"
        Me.CMBKbS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CMBLCoSi
        '
        Me.CMBLCoSi.AutoSize = True
        Me.CMBLCoSi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.CMBLCoSi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBLCoSi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CMBLCoSi.Location = New System.Drawing.Point(410, 514)
        Me.CMBLCoSi.Margin = New System.Windows.Forms.Padding(0)
        Me.CMBLCoSi.MaximumSize = New System.Drawing.Size(68, 20)
        Me.CMBLCoSi.MinimumSize = New System.Drawing.Size(68, 20)
        Me.CMBLCoSi.Name = "CMBLCoSi"
        Me.CMBLCoSi.Size = New System.Drawing.Size(68, 20)
        Me.CMBLCoSi.TabIndex = 218
        Me.CMBLCoSi.Text = "Combo"
        Me.CMBLCoSi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RBGTC
        '
        Me.RBGTC.AutoSize = True
        Me.RBGTC.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.RBGTC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.RBGTC.Location = New System.Drawing.Point(412, 488)
        Me.RBGTC.Name = "RBGTC"
        Me.RBGTC.Size = New System.Drawing.Size(47, 17)
        Me.RBGTC.TabIndex = 219
        Me.RBGTC.TabStop = True
        Me.RBGTC.Text = "GTC"
        Me.RBGTC.UseVisualStyleBackColor = False
        '
        'RBDAY
        '
        Me.RBDAY.AutoSize = True
        Me.RBDAY.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.RBDAY.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.RBDAY.Location = New System.Drawing.Point(475, 488)
        Me.RBDAY.Name = "RBDAY"
        Me.RBDAY.Size = New System.Drawing.Size(47, 17)
        Me.RBDAY.TabIndex = 220
        Me.RBDAY.TabStop = True
        Me.RBDAY.Text = "DAY"
        Me.RBDAY.UseVisualStyleBackColor = False
        '
        'CMBHelp
        '
        Me.CMBHelp.AutoSize = True
        Me.CMBHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.CMBHelp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CMBHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBHelp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CMBHelp.Location = New System.Drawing.Point(492, 703)
        Me.CMBHelp.Margin = New System.Windows.Forms.Padding(0)
        Me.CMBHelp.MaximumSize = New System.Drawing.Size(36, 18)
        Me.CMBHelp.MinimumSize = New System.Drawing.Size(36, 18)
        Me.CMBHelp.Name = "CMBHelp"
        Me.CMBHelp.Size = New System.Drawing.Size(36, 18)
        Me.CMBHelp.TabIndex = 221
        Me.CMBHelp.Text = "Help"
        Me.CMBHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UndrlAe1
        '
        Me.UndrlAe1.AutoSize = True
        Me.UndrlAe1.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.UndrlAe1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UndrlAe1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UndrlAe1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.UndrlAe1.Location = New System.Drawing.Point(408, 610)
        Me.UndrlAe1.Margin = New System.Windows.Forms.Padding(0)
        Me.UndrlAe1.MaximumSize = New System.Drawing.Size(18, 20)
        Me.UndrlAe1.MinimumSize = New System.Drawing.Size(18, 20)
        Me.UndrlAe1.Name = "UndrlAe1"
        Me.UndrlAe1.Size = New System.Drawing.Size(18, 20)
        Me.UndrlAe1.TabIndex = 222
        Me.UndrlAe1.Text = "!"
        Me.UndrlAe1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UndrlAe2
        '
        Me.UndrlAe2.AutoSize = True
        Me.UndrlAe2.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.UndrlAe2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UndrlAe2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UndrlAe2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.UndrlAe2.Location = New System.Drawing.Point(408, 637)
        Me.UndrlAe2.Margin = New System.Windows.Forms.Padding(0)
        Me.UndrlAe2.MaximumSize = New System.Drawing.Size(18, 20)
        Me.UndrlAe2.MinimumSize = New System.Drawing.Size(18, 20)
        Me.UndrlAe2.Name = "UndrlAe2"
        Me.UndrlAe2.Size = New System.Drawing.Size(18, 20)
        Me.UndrlAe2.TabIndex = 223
        Me.UndrlAe2.Text = "!"
        Me.UndrlAe2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmCMBO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.FrmCMBO
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(535, 726)
        Me.Controls.Add(Me.UndrlAe2)
        Me.Controls.Add(Me.UndrlAe1)
        Me.Controls.Add(Me.CMBHelp)
        Me.Controls.Add(Me.RBDAY)
        Me.Controls.Add(Me.RBGTC)
        Me.Controls.Add(Me.CMBLCoSi)
        Me.Controls.Add(Me.CMBKbS)
        Me.Controls.Add(Me.CMBKbB)
        Me.Controls.Add(Me.CMBLKto)
        Me.Controls.Add(Me.CMBrealt)
        Me.Controls.Add(Me.justPfeilou)
        Me.Controls.Add(Me.LAttention)
        Me.Controls.Add(Me.CMBResT)
        Me.Controls.Add(Me.VZ5)
        Me.Controls.Add(Me.VZ4)
        Me.Controls.Add(Me.VZ3)
        Me.Controls.Add(Me.VZ2)
        Me.Controls.Add(Me.VZ1)
        Me.Controls.Add(Me.LAnzT1)
        Me.Controls.Add(Me.AnzUD)
        Me.Controls.Add(Me.VZ6)
        Me.Controls.Add(Me.VZ7)
        Me.Controls.Add(Me.LBidT1)
        Me.Controls.Add(Me.LAskT1)
        Me.Controls.Add(Me.LBAZl1)
        Me.Controls.Add(Me.LBidZl1)
        Me.Controls.Add(Me.LAskZl1)
        Me.Controls.Add(Me.TrBr)
        Me.Controls.Add(Me.CBFeinjust)
        Me.Controls.Add(Me.CMBsend)
        Me.Controls.Add(Me.VDMlogo)
        Me.Controls.Add(Me.CBT2)
        Me.Controls.Add(Me.CBT1)
        Me.Controls.Add(Me.CMBInfo)
        Me.Controls.Add(Me.LHlpUst)
        Me.Controls.Add(Me.Zllbl)
        Me.Controls.Add(Me.CBX5)
        Me.Controls.Add(Me.CBX4)
        Me.Controls.Add(Me.CBX1)
        Me.Controls.Add(Me.CBPt)
        Me.Controls.Add(Me.CMBRes)
        Me.Controls.Add(Me.CMBLZ1)
        Me.Controls.Add(Me.CMBLtcl)
        Me.Controls.Add(Me.CMBLtop)
        Me.Controls.Add(Me.CMBcl)
        Me.Controls.Add(Me.CMBop)
        Me.Controls.Add(Me.CMBLtUeb)
        Me.Controls.Add(Me.CMBLtSpK)
        Me.Controls.Add(Me.CMBTB1)
        Me.Controls.Add(Me.CMBLZ2)
        Me.Controls.Add(Me.CT16)
        Me.Controls.Add(Me.CT15)
        Me.Controls.Add(Me.CT14)
        Me.Controls.Add(Me.CT13)
        Me.Controls.Add(Me.CT12)
        Me.Controls.Add(Me.CT11)
        Me.Controls.Add(Me.CT10)
        Me.Controls.Add(Me.CT9)
        Me.Controls.Add(Me.CT8)
        Me.Controls.Add(Me.CT7)
        Me.Controls.Add(Me.CT6)
        Me.Controls.Add(Me.CT5)
        Me.Controls.Add(Me.CT4)
        Me.Controls.Add(Me.CT3)
        Me.Controls.Add(Me.CT2)
        Me.Controls.Add(Me.CT1)
        Me.Controls.Add(Me.FCMBMiniM)
        Me.Controls.Add(Me.FCMBClose)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(535, 726)
        Me.MinimumSize = New System.Drawing.Size(535, 726)
        Me.Name = "FrmCMBO"
        Me.Text = "COMBO"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(117, Byte), Integer))
        CType(Me.TrBr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AnzUD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
