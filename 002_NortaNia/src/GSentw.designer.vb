Partial Class GSentw
    Inherits System.Windows.Forms.Form

    'WICHTIG: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GSentw))
        THFSt = New System.Windows.Forms.Timer(components)
        GSeP6 = New System.Windows.Forms.Panel()
        GP6B4 = New System.Windows.Forms.Label()
        GP6B1 = New System.Windows.Forms.Label()
        GP6B3 = New System.Windows.Forms.Label()
        GP6B2 = New System.Windows.Forms.Label()
        GSeP7 = New System.Windows.Forms.Panel()
        GP7L15 = New System.Windows.Forms.Label()
        GP7L14 = New System.Windows.Forms.Label()
        GP7SL3 = New System.Windows.Forms.Label()
        GP7SL2 = New System.Windows.Forms.Label()
        GP7B4 = New System.Windows.Forms.Label()
        GP7B2 = New System.Windows.Forms.Label()
        GP7B3 = New System.Windows.Forms.Label()
        GP7B1 = New System.Windows.Forms.Label()
        GP7L10 = New System.Windows.Forms.Label()
        GP7L8 = New System.Windows.Forms.Label()
        GP7L12 = New System.Windows.Forms.Label()
        GP7L9 = New System.Windows.Forms.Label()
        GP7S3 = New System.Windows.Forms.VScrollBar()
        GP7S2 = New System.Windows.Forms.VScrollBar()
        GP7SL1 = New System.Windows.Forms.Label()
        GP7L7 = New System.Windows.Forms.Label()
        GP7S1 = New System.Windows.Forms.VScrollBar()
        GP7L6 = New System.Windows.Forms.Label()
        GP7L5 = New System.Windows.Forms.Label()
        GP7L4 = New System.Windows.Forms.Label()
        GP7L1 = New System.Windows.Forms.Label()
        GP7L3 = New System.Windows.Forms.Label()
        GP7L2 = New System.Windows.Forms.Label()
        GSeP8 = New System.Windows.Forms.Panel()
        GP8LF2 = New System.Windows.Forms.Label()
        GP8L5 = New System.Windows.Forms.Label()
        GP8L4 = New System.Windows.Forms.Label()
        GP8L2 = New System.Windows.Forms.Label()
        GP8L3 = New System.Windows.Forms.Label()
        GP8S1 = New System.Windows.Forms.VScrollBar()
        GP8L1 = New System.Windows.Forms.Label()
        GP8LF1 = New System.Windows.Forms.Label()
        GSeP9 = New System.Windows.Forms.Panel()
        LactC = New System.Windows.Forms.Label()
        KdSpLg = New System.Windows.Forms.Label()
        Lact = New System.Windows.Forms.Label()
        GP9LHdg = New System.Windows.Forms.Label()
        GP9TVAR = New System.Windows.Forms.TextBox()
        GP9BVAR = New System.Windows.Forms.Label()
        GP9LWb = New System.Windows.Forms.Label()
        GP9BWb = New System.Windows.Forms.Label()
        GP9LGr = New System.Windows.Forms.Label()
        GP9BGr = New System.Windows.Forms.Label()
        GP9LNDivT = New System.Windows.Forms.Label()
        GP9LDivV = New System.Windows.Forms.Label()
        GP9LDiv = New System.Windows.Forms.Label()
        GP9BDiv = New System.Windows.Forms.Label()
        LHlpUst = New System.Windows.Forms.Label()
        GP9BnO = New System.Windows.Forms.Label()
        GP9LHi = New System.Windows.Forms.Label()
        GP9Hiup = New System.Windows.Forms.Label()
        GP9Hidn = New System.Windows.Forms.Label()
        GP9LDh = New System.Windows.Forms.Label()
        GP9BDh = New System.Windows.Forms.Label()
        GP9LVtg = New System.Windows.Forms.Label()
        GP9BVtg = New System.Windows.Forms.Label()
        GP9LStepr = New System.Windows.Forms.Label()
        GP9BDAe = New System.Windows.Forms.Label()
        GP9Stwg = New System.Windows.Forms.Label()
        GP9Stup = New System.Windows.Forms.Label()
        GP9Stdn = New System.Windows.Forms.Label()
        GP9BDld = New System.Windows.Forms.Label()
        GP9BSmsm = New System.Windows.Forms.Label()
        GP9BStIm = New System.Windows.Forms.Label()
        GP9BCopy = New System.Windows.Forms.Label()
        GP9BAW = New System.Windows.Forms.Label()
        GP9BSnl = New System.Windows.Forms.Label()
        GP9BSns = New System.Windows.Forms.Label()
        GP9BVtf = New System.Windows.Forms.Label()
        GP9BAS = New System.Windows.Forms.Label()
        GP9BArb = New System.Windows.Forms.Label()
        GP9BSml = New System.Windows.Forms.Label()
        GP9BMov = New System.Windows.Forms.Label()
        GP9BAPI = New System.Windows.Forms.Label()
        GP9BSM = New System.Windows.Forms.Label()
        GP9BGZk = New System.Windows.Forms.Label()
        GP9BGZg = New System.Windows.Forms.Label()
        GP9BGd = New System.Windows.Forms.Label()
        GP9Tb1 = New System.Windows.Forms.TextBox()
        GP9Kann = New System.Windows.Forms.Label()
        GP9Info = New System.Windows.Forms.Label()
        GP9BBer = New System.Windows.Forms.Label()
        GP9LVf = New System.Windows.Forms.Label()
        GP9EVf = New System.Windows.Forms.Label()
        GP9EE = New System.Windows.Forms.Label()
        GP9LE = New System.Windows.Forms.Label()
        GP9BLVf = New System.Windows.Forms.Label()
        GP9Z2 = New System.Windows.Forms.Label()
        GP9BEVf = New System.Windows.Forms.Label()
        GP9LRz = New System.Windows.Forms.Label()
        GP9BEE = New System.Windows.Forms.Label()
        GP9Z1 = New System.Windows.Forms.Label()
        GP9BLE = New System.Windows.Forms.Label()
        GP9S1 = New System.Windows.Forms.HScrollBar()
        GSeMf1 = New System.Windows.Forms.Timer(components)
        GP9TMov = New System.Windows.Forms.Timer(components)
        GrFld = New System.Windows.Forms.Panel()
        GrRTgrzn = New System.Windows.Forms.Timer(components)
        GrAutorefresh = New System.Windows.Forms.Timer(components)
        GSeP4 = New System.Windows.Forms.Panel()
        GP4lin = New System.Windows.Forms.Label()
        GP4res = New System.Windows.Forms.Label()
        GP4Det = New System.Windows.Forms.Label()
        GP4Fk = New System.Windows.Forms.Label()
        GP4Ske = New System.Windows.Forms.Label()
        GP4Xl = New System.Windows.Forms.Label()
        GSeP3 = New System.Windows.Forms.Panel()
        GP3B6 = New System.Windows.Forms.Label()
        GSeGtg = New System.Windows.Forms.Label()
        GSeGD4 = New System.Windows.Forms.Label()
        GSeGC3 = New System.Windows.Forms.Label()
        GSeGB2 = New System.Windows.Forms.Label()
        GSeGA1 = New System.Windows.Forms.Label()
        P3L0 = New System.Windows.Forms.Label()
        GSeP2 = New System.Windows.Forms.Panel()
        GP2BPIVD = New System.Windows.Forms.Label()
        GSeD18 = New System.Windows.Forms.Label()
        GSeD17 = New System.Windows.Forms.Label()
        GSeT18 = New System.Windows.Forms.Label()
        GSeT17 = New System.Windows.Forms.Label()
        GSeTscl = New System.Windows.Forms.Label()
        GSeD16 = New System.Windows.Forms.Label()
        GSeD15 = New System.Windows.Forms.Label()
        GSeD14 = New System.Windows.Forms.Label()
        GSeD13 = New System.Windows.Forms.Label()
        GSeD12 = New System.Windows.Forms.Label()
        GSeD11 = New System.Windows.Forms.Label()
        GSeD10 = New System.Windows.Forms.Label()
        GSeD09 = New System.Windows.Forms.Label()
        GSeD08 = New System.Windows.Forms.Label()
        GSeD07 = New System.Windows.Forms.Label()
        GSeD06 = New System.Windows.Forms.Label()
        GSeD05 = New System.Windows.Forms.Label()
        GSeD04 = New System.Windows.Forms.Label()
        GSeD03 = New System.Windows.Forms.Label()
        GSeD02 = New System.Windows.Forms.Label()
        GSeT16 = New System.Windows.Forms.Label()
        GSeT15 = New System.Windows.Forms.Label()
        GSeT14 = New System.Windows.Forms.Label()
        GSeT13 = New System.Windows.Forms.Label()
        GSeT12 = New System.Windows.Forms.Label()
        GSeT11 = New System.Windows.Forms.Label()
        GSeT10 = New System.Windows.Forms.Label()
        GSeT09 = New System.Windows.Forms.Label()
        GSeT08 = New System.Windows.Forms.Label()
        GSeT07 = New System.Windows.Forms.Label()
        GSeT06 = New System.Windows.Forms.Label()
        GSeT05 = New System.Windows.Forms.Label()
        GSeT04 = New System.Windows.Forms.Label()
        GSeT03 = New System.Windows.Forms.Label()
        GSeT02 = New System.Windows.Forms.Label()
        GSeD01 = New System.Windows.Forms.Label()
        GSeT00 = New System.Windows.Forms.Label()
        GSeT01 = New System.Windows.Forms.Label()
        GSeP5 = New System.Windows.Forms.Panel()
        GP5Tb2 = New System.Windows.Forms.TextBox()
        GP5Tb1 = New System.Windows.Forms.TextBox()
        GP5L9 = New System.Windows.Forms.Label()
        GP5L8 = New System.Windows.Forms.Label()
        GP5B3 = New System.Windows.Forms.Label()
        GP5L7 = New System.Windows.Forms.Label()
        GP5B2 = New System.Windows.Forms.Label()
        GP5L6 = New System.Windows.Forms.Label()
        GP5L5 = New System.Windows.Forms.Label()
        GP5L4 = New System.Windows.Forms.Label()
        GP5B1 = New System.Windows.Forms.Label()
        GP5L3 = New System.Windows.Forms.Label()
        GP5L2 = New System.Windows.Forms.Label()
        GP5L1 = New System.Windows.Forms.Label()
        GSeP1 = New System.Windows.Forms.Panel()
        GSP1Mi = New System.Windows.Forms.Label()
        GSP1No = New System.Windows.Forms.Label()
        GSP1Ma = New System.Windows.Forms.Label()
        GSP1Cl = New System.Windows.Forms.Label()
        GSeP6.SuspendLayout()
        GSeP7.SuspendLayout()
        GSeP8.SuspendLayout()
        GSeP9.SuspendLayout()
        GSeP4.SuspendLayout()
        GSeP3.SuspendLayout()
        GSeP2.SuspendLayout()
        GSeP5.SuspendLayout()
        GSeP1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GSeP6
        '
        GSeP6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        GSeP6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeP6.Controls.Add(GP6B4)
        GSeP6.Controls.Add(GP6B1)
        GSeP6.Controls.Add(GP6B3)
        GSeP6.Controls.Add(GP6B2)
        GSeP6.Location = New System.Drawing.Point(978, 186)
        GSeP6.Margin = New System.Windows.Forms.Padding(0)
        GSeP6.MaximumSize = New System.Drawing.Size(138, 29)
        GSeP6.MinimumSize = New System.Drawing.Size(138, 29)
        GSeP6.Name = "GSeP6"
        GSeP6.Size = New System.Drawing.Size(138, 29)
        GSeP6.TabIndex = 168
        '
        'GP6B4
        '
        GP6B4.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP6B4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP6B4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP6B4.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP6B4.Image = My.Resources.GSeGi
        GP6B4.Location = New System.Drawing.Point(101, 2)
        GP6B4.Margin = New System.Windows.Forms.Padding(0)
        GP6B4.MaximumSize = New System.Drawing.Size(30, 22)
        GP6B4.MinimumSize = New System.Drawing.Size(30, 22)
        GP6B4.Name = "GP6B4"
        GP6B4.Size = New System.Drawing.Size(30, 22)
        GP6B4.TabIndex = 169
        GP6B4.Text = "H.e."
        GP6B4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP6B1
        '
        GP6B1.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP6B1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP6B1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP6B1.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP6B1.Image = My.Resources.GSeGi
        GP6B1.Location = New System.Drawing.Point(5, 2)
        GP6B1.Margin = New System.Windows.Forms.Padding(0)
        GP6B1.MaximumSize = New System.Drawing.Size(30, 22)
        GP6B1.MinimumSize = New System.Drawing.Size(30, 22)
        GP6B1.Name = "GP6B1"
        GP6B1.Size = New System.Drawing.Size(30, 22)
        GP6B1.TabIndex = 26
        GP6B1.Text = "Sml."
        GP6B1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP6B3
        '
        GP6B3.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP6B3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP6B3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP6B3.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP6B3.Image = My.Resources.GSeGi
        GP6B3.Location = New System.Drawing.Point(69, 2)
        GP6B3.Margin = New System.Windows.Forms.Padding(0)
        GP6B3.MaximumSize = New System.Drawing.Size(30, 22)
        GP6B3.MinimumSize = New System.Drawing.Size(30, 22)
        GP6B3.Name = "GP6B3"
        GP6B3.Size = New System.Drawing.Size(30, 22)
        GP6B3.TabIndex = 22
        GP6B3.Text = "a.dft"
        GP6B3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP6B2
        '
        GP6B2.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP6B2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP6B2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP6B2.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP6B2.Image = My.Resources.GSeGi
        GP6B2.Location = New System.Drawing.Point(37, 2)
        GP6B2.Margin = New System.Windows.Forms.Padding(0)
        GP6B2.MaximumSize = New System.Drawing.Size(30, 22)
        GP6B2.MinimumSize = New System.Drawing.Size(30, 22)
        GP6B2.Name = "GP6B2"
        GP6B2.Size = New System.Drawing.Size(30, 22)
        GP6B2.TabIndex = 21
        GP6B2.Text = "S.Dt"
        GP6B2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeP7
        '
        GSeP7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        GSeP7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeP7.Controls.Add(GP7L15)
        GSeP7.Controls.Add(GP7L14)
        GSeP7.Controls.Add(GP7SL3)
        GSeP7.Controls.Add(GP7SL2)
        GSeP7.Controls.Add(GP7B4)
        GSeP7.Controls.Add(GP7B2)
        GSeP7.Controls.Add(GP7B3)
        GSeP7.Controls.Add(GP7B1)
        GSeP7.Controls.Add(GP7L10)
        GSeP7.Controls.Add(GP7L8)
        GSeP7.Controls.Add(GP7L12)
        GSeP7.Controls.Add(GP7L9)
        GSeP7.Controls.Add(GP7S3)
        GSeP7.Controls.Add(GP7S2)
        GSeP7.Controls.Add(GP7SL1)
        GSeP7.Controls.Add(GP7L7)
        GSeP7.Controls.Add(GP7S1)
        GSeP7.Controls.Add(GP7L6)
        GSeP7.Controls.Add(GP7L5)
        GSeP7.Controls.Add(GP7L4)
        GSeP7.Controls.Add(GP7L1)
        GSeP7.Controls.Add(GP7L3)
        GSeP7.Controls.Add(GP7L2)
        GSeP7.Location = New System.Drawing.Point(978, 216)
        GSeP7.Margin = New System.Windows.Forms.Padding(0)
        GSeP7.MaximumSize = New System.Drawing.Size(138, 264)
        GSeP7.MinimumSize = New System.Drawing.Size(138, 264)
        GSeP7.Name = "GSeP7"
        GSeP7.Size = New System.Drawing.Size(138, 264)
        GSeP7.TabIndex = 169
        '
        'GP7L15
        '
        GP7L15.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP7L15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP7L15.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP7L15.Location = New System.Drawing.Point(106, 217)
        GP7L15.Margin = New System.Windows.Forms.Padding(0)
        GP7L15.MaximumSize = New System.Drawing.Size(27, 14)
        GP7L15.MinimumSize = New System.Drawing.Size(27, 14)
        GP7L15.Name = "GP7L15"
        GP7L15.Size = New System.Drawing.Size(27, 14)
        GP7L15.TabIndex = 178
        GP7L15.Text = "aeq"
        GP7L15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP7L14
        '
        GP7L14.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP7L14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP7L14.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP7L14.Location = New System.Drawing.Point(22, 217)
        GP7L14.Margin = New System.Windows.Forms.Padding(0)
        GP7L14.MaximumSize = New System.Drawing.Size(27, 14)
        GP7L14.MinimumSize = New System.Drawing.Size(27, 14)
        GP7L14.Name = "GP7L14"
        GP7L14.Size = New System.Drawing.Size(27, 14)
        GP7L14.TabIndex = 177
        GP7L14.Text = "res"
        GP7L14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP7SL3
        '
        GP7SL3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP7SL3.ForeColor = System.Drawing.Color.FromArgb(182, 34, 122)
        GP7SL3.Location = New System.Drawing.Point(106, 146)
        GP7SL3.Margin = New System.Windows.Forms.Padding(0)
        GP7SL3.MaximumSize = New System.Drawing.Size(24, 16)
        GP7SL3.MinimumSize = New System.Drawing.Size(24, 16)
        GP7SL3.Name = "GP7SL3"
        GP7SL3.Size = New System.Drawing.Size(24, 16)
        GP7SL3.TabIndex = 173
        GP7SL3.Text = "123"
        GP7SL3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        GP7SL3.UseCompatibleTextRendering = True
        '
        'GP7SL2
        '
        GP7SL2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP7SL2.ForeColor = System.Drawing.Color.FromArgb(182, 34, 122)
        GP7SL2.Location = New System.Drawing.Point(64, 146)
        GP7SL2.Margin = New System.Windows.Forms.Padding(0)
        GP7SL2.MaximumSize = New System.Drawing.Size(24, 16)
        GP7SL2.MinimumSize = New System.Drawing.Size(24, 16)
        GP7SL2.Name = "GP7SL2"
        GP7SL2.Size = New System.Drawing.Size(24, 16)
        GP7SL2.TabIndex = 172
        GP7SL2.Text = "123"
        GP7SL2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        GP7SL2.UseCompatibleTextRendering = True
        '
        'GP7B4
        '
        GP7B4.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP7B4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP7B4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP7B4.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP7B4.Image = My.Resources.GSeGi
        GP7B4.Location = New System.Drawing.Point(101, 236)
        GP7B4.Margin = New System.Windows.Forms.Padding(0)
        GP7B4.MaximumSize = New System.Drawing.Size(30, 22)
        GP7B4.MinimumSize = New System.Drawing.Size(30, 22)
        GP7B4.Name = "GP7B4"
        GP7B4.Size = New System.Drawing.Size(30, 22)
        GP7B4.TabIndex = 180
        GP7B4.Text = "400"
        GP7B4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP7B2
        '
        GP7B2.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP7B2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP7B2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP7B2.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP7B2.Image = My.Resources.GSeGi
        GP7B2.Location = New System.Drawing.Point(37, 236)
        GP7B2.Margin = New System.Windows.Forms.Padding(0)
        GP7B2.MaximumSize = New System.Drawing.Size(30, 22)
        GP7B2.MinimumSize = New System.Drawing.Size(30, 22)
        GP7B2.Name = "GP7B2"
        GP7B2.Size = New System.Drawing.Size(30, 22)
        GP7B2.TabIndex = 178
        GP7B2.Text = "100"
        GP7B2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP7B3
        '
        GP7B3.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP7B3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP7B3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP7B3.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP7B3.Image = My.Resources.GSeGi
        GP7B3.Location = New System.Drawing.Point(69, 236)
        GP7B3.Margin = New System.Windows.Forms.Padding(0)
        GP7B3.MaximumSize = New System.Drawing.Size(30, 22)
        GP7B3.MinimumSize = New System.Drawing.Size(30, 22)
        GP7B3.Name = "GP7B3"
        GP7B3.Size = New System.Drawing.Size(30, 22)
        GP7B3.TabIndex = 179
        GP7B3.Text = "200"
        GP7B3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP7B1
        '
        GP7B1.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP7B1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP7B1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP7B1.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP7B1.Image = My.Resources.GSeGi
        GP7B1.Location = New System.Drawing.Point(5, 236)
        GP7B1.Margin = New System.Windows.Forms.Padding(0)
        GP7B1.MaximumSize = New System.Drawing.Size(30, 22)
        GP7B1.MinimumSize = New System.Drawing.Size(30, 22)
        GP7B1.Name = "GP7B1"
        GP7B1.Size = New System.Drawing.Size(30, 22)
        GP7B1.TabIndex = 170
        GP7B1.Text = "50"
        GP7B1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP7L10
        '
        GP7L10.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP7L10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP7L10.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP7L10.Location = New System.Drawing.Point(107, 79)
        GP7L10.Margin = New System.Windows.Forms.Padding(0)
        GP7L10.MaximumSize = New System.Drawing.Size(27, 14)
        GP7L10.MinimumSize = New System.Drawing.Size(27, 14)
        GP7L10.Name = "GP7L10"
        GP7L10.Size = New System.Drawing.Size(27, 14)
        GP7L10.TabIndex = 177
        GP7L10.Text = "IVÄ"
        GP7L10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP7L8
        '
        GP7L8.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP7L8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP7L8.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP7L8.Location = New System.Drawing.Point(23, 79)
        GP7L8.Margin = New System.Windows.Forms.Padding(0)
        GP7L8.MaximumSize = New System.Drawing.Size(27, 14)
        GP7L8.MinimumSize = New System.Drawing.Size(27, 14)
        GP7L8.Name = "GP7L8"
        GP7L8.Size = New System.Drawing.Size(27, 14)
        GP7L8.TabIndex = 176
        GP7L8.Text = "IVÄ"
        GP7L8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP7L12
        '
        GP7L12.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP7L12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP7L12.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP7L12.Location = New System.Drawing.Point(64, 217)
        GP7L12.Margin = New System.Windows.Forms.Padding(0)
        GP7L12.MaximumSize = New System.Drawing.Size(27, 14)
        GP7L12.MinimumSize = New System.Drawing.Size(27, 14)
        GP7L12.Name = "GP7L12"
        GP7L12.Size = New System.Drawing.Size(27, 14)
        GP7L12.TabIndex = 176
        GP7L12.Text = "-99"
        GP7L12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP7L9
        '
        GP7L9.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP7L9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP7L9.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP7L9.Location = New System.Drawing.Point(64, 79)
        GP7L9.Margin = New System.Windows.Forms.Padding(0)
        GP7L9.MaximumSize = New System.Drawing.Size(27, 14)
        GP7L9.MinimumSize = New System.Drawing.Size(27, 14)
        GP7L9.Name = "GP7L9"
        GP7L9.Size = New System.Drawing.Size(27, 14)
        GP7L9.TabIndex = 175
        GP7L9.Text = "400"
        GP7L9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP7S3
        '
        GP7S3.LargeChange = 1
        GP7S3.Location = New System.Drawing.Point(92, 81)
        GP7S3.MaximumSize = New System.Drawing.Size(14, 150)
        GP7S3.Minimum = 1
        GP7S3.MinimumSize = New System.Drawing.Size(14, 150)
        GP7S3.Name = "GP7S3"
        GP7S3.Size = New System.Drawing.Size(14, 150)
        GP7S3.TabIndex = 176
        GP7S3.Value = 50
        '
        'GP7S2
        '
        GP7S2.LargeChange = 1
        GP7S2.Location = New System.Drawing.Point(50, 81)
        GP7S2.MaximumSize = New System.Drawing.Size(14, 150)
        GP7S2.Minimum = 1
        GP7S2.MinimumSize = New System.Drawing.Size(14, 150)
        GP7S2.Name = "GP7S2"
        GP7S2.Size = New System.Drawing.Size(14, 150)
        GP7S2.TabIndex = 171
        GP7S2.Value = 50
        '
        'GP7SL1
        '
        GP7SL1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP7SL1.ForeColor = System.Drawing.Color.FromArgb(182, 34, 122)
        GP7SL1.Location = New System.Drawing.Point(22, 146)
        GP7SL1.Margin = New System.Windows.Forms.Padding(0)
        GP7SL1.MaximumSize = New System.Drawing.Size(24, 16)
        GP7SL1.MinimumSize = New System.Drawing.Size(24, 16)
        GP7SL1.Name = "GP7SL1"
        GP7SL1.Size = New System.Drawing.Size(24, 16)
        GP7SL1.TabIndex = 171
        GP7SL1.Text = "123"
        GP7SL1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        GP7SL1.UseCompatibleTextRendering = True
        '
        'GP7L7
        '
        GP7L7.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP7L7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP7L7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP7L7.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP7L7.Location = New System.Drawing.Point(69, 59)
        GP7L7.Margin = New System.Windows.Forms.Padding(0)
        GP7L7.MaximumSize = New System.Drawing.Size(60, 16)
        GP7L7.MinimumSize = New System.Drawing.Size(60, 16)
        GP7L7.Name = "GP7L7"
        GP7L7.Size = New System.Drawing.Size(60, 16)
        GP7L7.TabIndex = 175
        GP7L7.Text = "123,33% a"
        GP7L7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP7S1
        '
        GP7S1.LargeChange = 1
        GP7S1.Location = New System.Drawing.Point(8, 81)
        GP7S1.Maximum = 400
        GP7S1.MaximumSize = New System.Drawing.Size(14, 150)
        GP7S1.Minimum = 1
        GP7S1.MinimumSize = New System.Drawing.Size(14, 150)
        GP7S1.Name = "GP7S1"
        GP7S1.Size = New System.Drawing.Size(14, 150)
        GP7S1.TabIndex = 170
        GP7S1.Value = 50
        '
        'GP7L6
        '
        GP7L6.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP7L6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP7L6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP7L6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP7L6.Location = New System.Drawing.Point(5, 59)
        GP7L6.Margin = New System.Windows.Forms.Padding(0)
        GP7L6.MaximumSize = New System.Drawing.Size(60, 16)
        GP7L6.MinimumSize = New System.Drawing.Size(60, 16)
        GP7L6.Name = "GP7L6"
        GP7L6.Size = New System.Drawing.Size(60, 16)
        GP7L6.TabIndex = 174
        GP7L6.Text = "123,33% a"
        GP7L6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP7L5
        '
        GP7L5.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP7L5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP7L5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP7L5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP7L5.Location = New System.Drawing.Point(69, 39)
        GP7L5.Margin = New System.Windows.Forms.Padding(0)
        GP7L5.MaximumSize = New System.Drawing.Size(60, 16)
        GP7L5.MinimumSize = New System.Drawing.Size(60, 16)
        GP7L5.Name = "GP7L5"
        GP7L5.Size = New System.Drawing.Size(60, 16)
        GP7L5.TabIndex = 174
        GP7L5.Text = "101,22% E"
        GP7L5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP7L4
        '
        GP7L4.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP7L4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP7L4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP7L4.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP7L4.Location = New System.Drawing.Point(5, 39)
        GP7L4.Margin = New System.Windows.Forms.Padding(0)
        GP7L4.MaximumSize = New System.Drawing.Size(60, 16)
        GP7L4.MinimumSize = New System.Drawing.Size(60, 16)
        GP7L4.Name = "GP7L4"
        GP7L4.Size = New System.Drawing.Size(60, 16)
        GP7L4.TabIndex = 173
        GP7L4.Text = "123,33% E"
        GP7L4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP7L1
        '
        GP7L1.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP7L1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP7L1.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP7L1.Location = New System.Drawing.Point(3, 3)
        GP7L1.Margin = New System.Windows.Forms.Padding(0)
        GP7L1.MaximumSize = New System.Drawing.Size(131, 14)
        GP7L1.MinimumSize = New System.Drawing.Size(131, 14)
        GP7L1.Name = "GP7L1"
        GP7L1.Size = New System.Drawing.Size(131, 14)
        GP7L1.TabIndex = 172
        GP7L1.Text = "krzst.ld.Opt. lngst.ld.Opt."
        GP7L1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP7L3
        '
        GP7L3.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP7L3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP7L3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP7L3.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP7L3.Location = New System.Drawing.Point(69, 19)
        GP7L3.Margin = New System.Windows.Forms.Padding(0)
        GP7L3.MaximumSize = New System.Drawing.Size(60, 16)
        GP7L3.MinimumSize = New System.Drawing.Size(60, 16)
        GP7L3.Name = "GP7L3"
        GP7L3.Size = New System.Drawing.Size(60, 16)
        GP7L3.TabIndex = 173
        GP7L3.Text = "700 Tage"
        GP7L3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP7L2
        '
        GP7L2.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP7L2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP7L2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP7L2.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP7L2.Location = New System.Drawing.Point(5, 19)
        GP7L2.Margin = New System.Windows.Forms.Padding(0)
        GP7L2.MaximumSize = New System.Drawing.Size(60, 16)
        GP7L2.MinimumSize = New System.Drawing.Size(60, 16)
        GP7L2.Name = "GP7L2"
        GP7L2.Size = New System.Drawing.Size(60, 16)
        GP7L2.TabIndex = 172
        GP7L2.Text = "367 Tage"
        GP7L2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeP8
        '
        GSeP8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        GSeP8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeP8.Controls.Add(GP8LF2)
        GSeP8.Controls.Add(GP8L5)
        GSeP8.Controls.Add(GP8L4)
        GSeP8.Controls.Add(GP8L2)
        GSeP8.Controls.Add(GP8L3)
        GSeP8.Controls.Add(GP8S1)
        GSeP8.Controls.Add(GP8L1)
        GSeP8.Controls.Add(GP8LF1)
        GSeP8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        GSeP8.Location = New System.Drawing.Point(978, 481)
        GSeP8.Margin = New System.Windows.Forms.Padding(0)
        GSeP8.MaximumSize = New System.Drawing.Size(138, 216)
        GSeP8.MinimumSize = New System.Drawing.Size(138, 216)
        GSeP8.Name = "GSeP8"
        GSeP8.Size = New System.Drawing.Size(138, 216)
        GSeP8.TabIndex = 170
        '
        'GP8LF2
        '
        GP8LF2.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP8LF2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP8LF2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP8LF2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GP8LF2.ForeColor = System.Drawing.Color.FromArgb(182, 34, 122)
        GP8LF2.Location = New System.Drawing.Point(97, 3)
        GP8LF2.Margin = New System.Windows.Forms.Padding(0)
        GP8LF2.MaximumSize = New System.Drawing.Size(35, 206)
        GP8LF2.MinimumSize = New System.Drawing.Size(35, 206)
        GP8LF2.Name = "GP8LF2"
        GP8LF2.Size = New System.Drawing.Size(35, 206)
        GP8LF2.TabIndex = 174
        GP8LF2.Text = "42,33" & vbCrLf & "44,88"
        GP8LF2.TextAlign = System.Drawing.ContentAlignment.TopRight
        GP8LF2.UseCompatibleTextRendering = True
        '
        'GP8L5
        '
        GP8L5.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP8L5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP8L5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP8L5.Location = New System.Drawing.Point(5, 195)
        GP8L5.Margin = New System.Windows.Forms.Padding(0)
        GP8L5.MaximumSize = New System.Drawing.Size(33, 14)
        GP8L5.MinimumSize = New System.Drawing.Size(33, 14)
        GP8L5.Name = "GP8L5"
        GP8L5.Size = New System.Drawing.Size(33, 14)
        GP8L5.TabIndex = 177
        GP8L5.Text = "reset"
        GP8L5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP8L4
        '
        GP8L4.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP8L4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP8L4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GP8L4.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP8L4.Location = New System.Drawing.Point(22, 177)
        GP8L4.Margin = New System.Windows.Forms.Padding(0)
        GP8L4.MaximumSize = New System.Drawing.Size(24, 16)
        GP8L4.MinimumSize = New System.Drawing.Size(24, 16)
        GP8L4.Name = "GP8L4"
        GP8L4.Size = New System.Drawing.Size(24, 16)
        GP8L4.TabIndex = 176
        GP8L4.Text = "-25"
        GP8L4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP8L4.UseCompatibleTextRendering = True
        '
        'GP8L2
        '
        GP8L2.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP8L2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP8L2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GP8L2.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP8L2.Location = New System.Drawing.Point(22, 16)
        GP8L2.Margin = New System.Windows.Forms.Padding(0)
        GP8L2.MaximumSize = New System.Drawing.Size(24, 16)
        GP8L2.MinimumSize = New System.Drawing.Size(24, 16)
        GP8L2.Name = "GP8L2"
        GP8L2.Size = New System.Drawing.Size(24, 16)
        GP8L2.TabIndex = 175
        GP8L2.Text = "25"
        GP8L2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP8L2.UseCompatibleTextRendering = True
        '
        'GP8L3
        '
        GP8L3.AutoSize = True
        GP8L3.BackColor = System.Drawing.Color.FromArgb(0, 216, 228, 248)
        GP8L3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP8L3.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GP8L3.ForeColor = System.Drawing.Color.FromArgb(182, 34, 122)
        GP8L3.Location = New System.Drawing.Point(22, 75)
        GP8L3.Margin = New System.Windows.Forms.Padding(0)
        GP8L3.MaximumSize = New System.Drawing.Size(25, 16)
        GP8L3.MinimumSize = New System.Drawing.Size(23, 16)
        GP8L3.Name = "GP8L3"
        GP8L3.Size = New System.Drawing.Size(25, 16)
        GP8L3.TabIndex = 171
        GP8L3.Text = "-88.8"
        GP8L3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        GP8L3.UseCompatibleTextRendering = True
        '
        'GP8S1
        '
        GP8S1.LargeChange = 1
        GP8S1.Location = New System.Drawing.Point(8, 18)
        GP8S1.Maximum = 400
        GP8S1.MaximumSize = New System.Drawing.Size(14, 175)
        GP8S1.Minimum = 1
        GP8S1.MinimumSize = New System.Drawing.Size(14, 175)
        GP8S1.Name = "GP8S1"
        GP8S1.Size = New System.Drawing.Size(14, 175)
        GP8S1.TabIndex = 170
        GP8S1.Value = 50
        '
        'GP8L1
        '
        GP8L1.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP8L1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP8L1.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP8L1.Location = New System.Drawing.Point(2, 1)
        GP8L1.Margin = New System.Windows.Forms.Padding(0)
        GP8L1.MaximumSize = New System.Drawing.Size(40, 14)
        GP8L1.MinimumSize = New System.Drawing.Size(40, 14)
        GP8L1.Name = "GP8L1"
        GP8L1.Size = New System.Drawing.Size(40, 14)
        GP8L1.TabIndex = 172
        GP8L1.Text = "Wings:"
        GP8L1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP8L1.UseCompatibleTextRendering = True
        '
        'GP8LF1
        '
        GP8LF1.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP8LF1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP8LF1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP8LF1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GP8LF1.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP8LF1.Location = New System.Drawing.Point(41, 3)
        GP8LF1.Margin = New System.Windows.Forms.Padding(0)
        GP8LF1.MaximumSize = New System.Drawing.Size(55, 206)
        GP8LF1.MinimumSize = New System.Drawing.Size(55, 206)
        GP8LF1.Name = "GP8LF1"
        GP8LF1.Size = New System.Drawing.Size(55, 206)
        GP8LF1.TabIndex = 173
        GP8LF1.Text = " 1  42,33" & vbCrLf & " 2  35,88" & vbCrLf & " 3" & vbCrLf & " 4" & vbCrLf & " 5" & vbCrLf & " 6" & vbCrLf & " 7" & vbCrLf & " 8" & vbCrLf & " 9" & vbCrLf & "10" & vbCrLf & "11" & vbCrLf & "12" & vbCrLf & "13" & vbCrLf & "14" & vbCrLf & "15" & vbCrLf & "16 123,33"
        GP8LF1.TextAlign = System.Drawing.ContentAlignment.TopRight
        GP8LF1.UseCompatibleTextRendering = True
        '
        'GSeP9
        '
        GSeP9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        GSeP9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeP9.Controls.Add(LactC)
        GSeP9.Controls.Add(KdSpLg)
        GSeP9.Controls.Add(Lact)
        GSeP9.Controls.Add(GP9LHdg)
        GSeP9.Controls.Add(GP9TVAR)
        GSeP9.Controls.Add(GP9BVAR)
        GSeP9.Controls.Add(GP9LWb)
        GSeP9.Controls.Add(GP9BWb)
        GSeP9.Controls.Add(GP9LGr)
        GSeP9.Controls.Add(GP9BGr)
        GSeP9.Controls.Add(GP9LNDivT)
        GSeP9.Controls.Add(GP9LDivV)
        GSeP9.Controls.Add(GP9LDiv)
        GSeP9.Controls.Add(GP9BDiv)
        GSeP9.Controls.Add(LHlpUst)
        GSeP9.Controls.Add(GP9BnO)
        GSeP9.Controls.Add(GP9LHi)
        GSeP9.Controls.Add(GP9Hiup)
        GSeP9.Controls.Add(GP9Hidn)
        GSeP9.Controls.Add(GP9LDh)
        GSeP9.Controls.Add(GP9BDh)
        GSeP9.Controls.Add(GP9LVtg)
        GSeP9.Controls.Add(GP9BVtg)
        GSeP9.Controls.Add(GP9LStepr)
        GSeP9.Controls.Add(GP9BDAe)
        GSeP9.Controls.Add(GP9Stwg)
        GSeP9.Controls.Add(GP9Stup)
        GSeP9.Controls.Add(GP9Stdn)
        GSeP9.Controls.Add(GP9BDld)
        GSeP9.Controls.Add(GP9BSmsm)
        GSeP9.Controls.Add(GP9BStIm)
        GSeP9.Controls.Add(GP9BCopy)
        GSeP9.Controls.Add(GP9BAW)
        GSeP9.Controls.Add(GP9BSnl)
        GSeP9.Controls.Add(GP9BSns)
        GSeP9.Controls.Add(GP9BVtf)
        GSeP9.Controls.Add(GP9BAS)
        GSeP9.Controls.Add(GP9BArb)
        GSeP9.Controls.Add(GP9BSml)
        GSeP9.Controls.Add(GP9BMov)
        GSeP9.Controls.Add(GP9BAPI)
        GSeP9.Controls.Add(GP9BSM)
        GSeP9.Controls.Add(GP9BGZk)
        GSeP9.Controls.Add(GP9BGZg)
        GSeP9.Controls.Add(GP9BGd)
        GSeP9.Controls.Add(GP9Tb1)
        GSeP9.Controls.Add(GP9Kann)
        GSeP9.Controls.Add(GP9Info)
        GSeP9.Controls.Add(GP9BBer)
        GSeP9.Controls.Add(GP9LVf)
        GSeP9.Controls.Add(GP9EVf)
        GSeP9.Controls.Add(GP9EE)
        GSeP9.Controls.Add(GP9LE)
        GSeP9.Controls.Add(GP9BLVf)
        GSeP9.Controls.Add(GP9Z2)
        GSeP9.Controls.Add(GP9BEVf)
        GSeP9.Controls.Add(GP9LRz)
        GSeP9.Controls.Add(GP9BEE)
        GSeP9.Controls.Add(GP9Z1)
        GSeP9.Controls.Add(GP9BLE)
        GSeP9.Controls.Add(GP9S1)
        GSeP9.Location = New System.Drawing.Point(100, 545)
        GSeP9.Margin = New System.Windows.Forms.Padding(0)
        GSeP9.MaximumSize = New System.Drawing.Size(3000, 152)
        GSeP9.MinimumSize = New System.Drawing.Size(250, 152)
        GSeP9.Name = "GSeP9"
        GSeP9.Size = New System.Drawing.Size(1132, 152)
        GSeP9.TabIndex = 171
        '
        'LactC
        '
        LactC.AutoSize = True
        LactC.BackColor = System.Drawing.Color.FromArgb(178, 202, 246)
        LactC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LactC.Location = New System.Drawing.Point(747, 123)
        LactC.Name = "LactC"
        LactC.Size = New System.Drawing.Size(14, 13)
        LactC.TabIndex = 208
        LactC.Text = "c"
        LactC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'KdSpLg
        '
        KdSpLg.AutoSize = True
        KdSpLg.Location = New System.Drawing.Point(990, 78)
        KdSpLg.MaximumSize = New System.Drawing.Size(51, 20)
        KdSpLg.MinimumSize = New System.Drawing.Size(51, 20)
        KdSpLg.Name = "KdSpLg"
        KdSpLg.Size = New System.Drawing.Size(51, 20)
        KdSpLg.TabIndex = 207
        '
        'Lact
        '
        Lact.AutoSize = True
        Lact.BackColor = System.Drawing.Color.FromArgb(178, 202, 246)
        Lact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lact.Location = New System.Drawing.Point(3, 123)
        Lact.Name = "Lact"
        Lact.Size = New System.Drawing.Size(14, 13)
        Lact.TabIndex = 206
        Lact.Text = "a"
        Lact.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GP9LHdg
        '
        GP9LHdg.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP9LHdg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9LHdg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9LHdg.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9LHdg.Location = New System.Drawing.Point(915, 80)
        GP9LHdg.Margin = New System.Windows.Forms.Padding(0)
        GP9LHdg.MaximumSize = New System.Drawing.Size(65, 18)
        GP9LHdg.MinimumSize = New System.Drawing.Size(65, 18)
        GP9LHdg.Name = "GP9LHdg"
        GP9LHdg.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        GP9LHdg.Size = New System.Drawing.Size(65, 18)
        GP9LHdg.TabIndex = 205
        GP9LHdg.Text = "- - -"
        GP9LHdg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP9TVAR
        '
        GP9TVAR.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP9TVAR.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9TVAR.Location = New System.Drawing.Point(765, 79)
        GP9TVAR.Margin = New System.Windows.Forms.Padding(0)
        GP9TVAR.MaximumSize = New System.Drawing.Size(140, 20)
        GP9TVAR.MinimumSize = New System.Drawing.Size(140, 20)
        GP9TVAR.Name = "GP9TVAR"
        GP9TVAR.ShortcutsEnabled = False
        GP9TVAR.Size = New System.Drawing.Size(140, 20)
        GP9TVAR.TabIndex = 204
        GP9TVAR.Text = "C 97,33  b 12733 -123648"
        '
        'GP9BVAR
        '
        GP9BVAR.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BVAR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BVAR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BVAR.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BVAR.Image = My.Resources.GSeTu
        GP9BVAR.Location = New System.Drawing.Point(725, 79)
        GP9BVAR.Margin = New System.Windows.Forms.Padding(0)
        GP9BVAR.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BVAR.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BVAR.Name = "GP9BVAR"
        GP9BVAR.Size = New System.Drawing.Size(30, 22)
        GP9BVAR.TabIndex = 203
        GP9BVAR.Text = "VAR"
        GP9BVAR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BVAR.UseCompatibleTextRendering = True
        '
        'GP9LWb
        '
        GP9LWb.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP9LWb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9LWb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9LWb.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9LWb.Location = New System.Drawing.Point(765, 55)
        GP9LWb.Margin = New System.Windows.Forms.Padding(0)
        GP9LWb.MaximumSize = New System.Drawing.Size(215, 18)
        GP9LWb.MinimumSize = New System.Drawing.Size(215, 18)
        GP9LWb.Name = "GP9LWb"
        GP9LWb.Size = New System.Drawing.Size(215, 18)
        GP9LWb.TabIndex = 202
        GP9LWb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP9BWb
        '
        GP9BWb.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BWb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BWb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BWb.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BWb.Image = My.Resources.GSeTu
        GP9BWb.Location = New System.Drawing.Point(725, 54)
        GP9BWb.Margin = New System.Windows.Forms.Padding(0)
        GP9BWb.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BWb.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BWb.Name = "GP9BWb"
        GP9BWb.Size = New System.Drawing.Size(30, 22)
        GP9BWb.TabIndex = 201
        GP9BWb.Text = "Wb."
        GP9BWb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BWb.UseCompatibleTextRendering = True
        '
        'GP9LGr
        '
        GP9LGr.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP9LGr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9LGr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9LGr.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9LGr.Location = New System.Drawing.Point(765, 30)
        GP9LGr.Margin = New System.Windows.Forms.Padding(0)
        GP9LGr.MaximumSize = New System.Drawing.Size(215, 18)
        GP9LGr.MinimumSize = New System.Drawing.Size(215, 18)
        GP9LGr.Name = "GP9LGr"
        GP9LGr.Size = New System.Drawing.Size(215, 18)
        GP9LGr.TabIndex = 200
        GP9LGr.Text = "0"
        GP9LGr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP9BGr
        '
        GP9BGr.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BGr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BGr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BGr.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BGr.Image = My.Resources.GSeTu
        GP9BGr.Location = New System.Drawing.Point(725, 29)
        GP9BGr.Margin = New System.Windows.Forms.Padding(0)
        GP9BGr.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BGr.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BGr.Name = "GP9BGr"
        GP9BGr.Size = New System.Drawing.Size(30, 22)
        GP9BGr.TabIndex = 199
        GP9BGr.Text = "Gr.p"
        GP9BGr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BGr.UseCompatibleTextRendering = True
        '
        'GP9LNDivT
        '
        GP9LNDivT.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP9LNDivT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9LNDivT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9LNDivT.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9LNDivT.Location = New System.Drawing.Point(915, 5)
        GP9LNDivT.Margin = New System.Windows.Forms.Padding(0)
        GP9LNDivT.MaximumSize = New System.Drawing.Size(65, 18)
        GP9LNDivT.MinimumSize = New System.Drawing.Size(65, 18)
        GP9LNDivT.Name = "GP9LNDivT"
        GP9LNDivT.Size = New System.Drawing.Size(65, 18)
        GP9LNDivT.TabIndex = 198
        GP9LNDivT.Text = "- - -"
        GP9LNDivT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP9LDivV
        '
        GP9LDivV.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP9LDivV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9LDivV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9LDivV.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9LDivV.Location = New System.Drawing.Point(840, 5)
        GP9LDivV.Margin = New System.Windows.Forms.Padding(0)
        GP9LDivV.MaximumSize = New System.Drawing.Size(65, 18)
        GP9LDivV.MinimumSize = New System.Drawing.Size(65, 18)
        GP9LDivV.Name = "GP9LDivV"
        GP9LDivV.Size = New System.Drawing.Size(65, 18)
        GP9LDivV.TabIndex = 197
        GP9LDivV.Text = "0"
        GP9LDivV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP9LDiv
        '
        GP9LDiv.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP9LDiv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9LDiv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9LDiv.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9LDiv.Location = New System.Drawing.Point(765, 5)
        GP9LDiv.Margin = New System.Windows.Forms.Padding(0)
        GP9LDiv.MaximumSize = New System.Drawing.Size(65, 18)
        GP9LDiv.MinimumSize = New System.Drawing.Size(65, 18)
        GP9LDiv.Name = "GP9LDiv"
        GP9LDiv.Size = New System.Drawing.Size(65, 18)
        GP9LDiv.TabIndex = 196
        GP9LDiv.Text = "0"
        GP9LDiv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP9BDiv
        '
        GP9BDiv.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BDiv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BDiv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BDiv.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BDiv.Image = My.Resources.GSeTu
        GP9BDiv.Location = New System.Drawing.Point(725, 4)
        GP9BDiv.Margin = New System.Windows.Forms.Padding(0)
        GP9BDiv.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BDiv.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BDiv.Name = "GP9BDiv"
        GP9BDiv.Size = New System.Drawing.Size(30, 22)
        GP9BDiv.TabIndex = 195
        GP9BDiv.Text = "Div."
        GP9BDiv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BDiv.UseCompatibleTextRendering = True
        '
        'LHlpUst
        '
        LHlpUst.AutoSize = True
        LHlpUst.BackColor = System.Drawing.Color.FromArgb(178, 202, 246)
        LHlpUst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LHlpUst.Location = New System.Drawing.Point(3, 83)
        LHlpUst.Name = "LHlpUst"
        LHlpUst.Size = New System.Drawing.Size(14, 13)
        LHlpUst.TabIndex = 173
        LHlpUst.Text = "?"
        '
        'GP9BnO
        '
        GP9BnO.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BnO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BnO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BnO.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BnO.Image = My.Resources.GSeTu
        GP9BnO.Location = New System.Drawing.Point(572, 79)
        GP9BnO.Margin = New System.Windows.Forms.Padding(0)
        GP9BnO.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BnO.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BnO.Name = "GP9BnO"
        GP9BnO.Size = New System.Drawing.Size(30, 22)
        GP9BnO.TabIndex = 194
        GP9BnO.Text = "Ad."
        GP9BnO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BnO.UseCompatibleTextRendering = True
        '
        'GP9LHi
        '
        GP9LHi.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP9LHi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9LHi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9LHi.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9LHi.Location = New System.Drawing.Point(650, 82)
        GP9LHi.Margin = New System.Windows.Forms.Padding(0)
        GP9LHi.MaximumSize = New System.Drawing.Size(65, 18)
        GP9LHi.MinimumSize = New System.Drawing.Size(65, 18)
        GP9LHi.Name = "GP9LHi"
        GP9LHi.Size = New System.Drawing.Size(65, 18)
        GP9LHi.TabIndex = 193
        GP9LHi.Text = "18:44:30"
        GP9LHi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP9Hiup
        '
        GP9Hiup.AutoSize = True
        GP9Hiup.BackColor = System.Drawing.Color.FromArgb(0, 216, 228, 248)
        GP9Hiup.Image = My.Resources.up1a
        GP9Hiup.Location = New System.Drawing.Point(626, 82)
        GP9Hiup.MaximumSize = New System.Drawing.Size(18, 18)
        GP9Hiup.MinimumSize = New System.Drawing.Size(18, 18)
        GP9Hiup.Name = "GP9Hiup"
        GP9Hiup.Size = New System.Drawing.Size(18, 18)
        GP9Hiup.TabIndex = 192
        '
        'GP9Hidn
        '
        GP9Hidn.AutoSize = True
        GP9Hidn.BackColor = System.Drawing.Color.FromArgb(0, 216, 228, 248)
        GP9Hidn.Image = My.Resources.down1a
        GP9Hidn.Location = New System.Drawing.Point(607, 82)
        GP9Hidn.MaximumSize = New System.Drawing.Size(18, 18)
        GP9Hidn.MinimumSize = New System.Drawing.Size(18, 18)
        GP9Hidn.Name = "GP9Hidn"
        GP9Hidn.Size = New System.Drawing.Size(18, 18)
        GP9Hidn.TabIndex = 191
        '
        'GP9LDh
        '
        GP9LDh.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP9LDh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9LDh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9LDh.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9LDh.Location = New System.Drawing.Point(650, 56)
        GP9LDh.Margin = New System.Windows.Forms.Padding(0)
        GP9LDh.MaximumSize = New System.Drawing.Size(65, 18)
        GP9LDh.MinimumSize = New System.Drawing.Size(65, 18)
        GP9LDh.Name = "GP9LDh"
        GP9LDh.Size = New System.Drawing.Size(65, 18)
        GP9LDh.TabIndex = 190
        GP9LDh.Text = "-834728,55"
        GP9LDh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP9BDh
        '
        GP9BDh.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BDh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BDh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BDh.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BDh.Image = My.Resources.GSeTu
        GP9BDh.Location = New System.Drawing.Point(610, 54)
        GP9BDh.Margin = New System.Windows.Forms.Padding(0)
        GP9BDh.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BDh.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BDh.Name = "GP9BDh"
        GP9BDh.Size = New System.Drawing.Size(30, 22)
        GP9BDh.TabIndex = 189
        GP9BDh.Text = "Dhg."
        GP9BDh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BDh.UseCompatibleTextRendering = True
        '
        'GP9LVtg
        '
        GP9LVtg.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP9LVtg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9LVtg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9LVtg.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9LVtg.Location = New System.Drawing.Point(650, 31)
        GP9LVtg.Margin = New System.Windows.Forms.Padding(0)
        GP9LVtg.MaximumSize = New System.Drawing.Size(65, 18)
        GP9LVtg.MinimumSize = New System.Drawing.Size(65, 18)
        GP9LVtg.Name = "GP9LVtg"
        GP9LVtg.Size = New System.Drawing.Size(65, 18)
        GP9LVtg.TabIndex = 188
        GP9LVtg.Text = "-834728,55"
        GP9LVtg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP9BVtg
        '
        GP9BVtg.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BVtg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BVtg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BVtg.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BVtg.Image = My.Resources.GSeTu
        GP9BVtg.Location = New System.Drawing.Point(610, 29)
        GP9BVtg.Margin = New System.Windows.Forms.Padding(0)
        GP9BVtg.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BVtg.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BVtg.Name = "GP9BVtg"
        GP9BVtg.Size = New System.Drawing.Size(30, 22)
        GP9BVtg.TabIndex = 187
        GP9BVtg.Text = "Vtg."
        GP9BVtg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BVtg.UseCompatibleTextRendering = True
        '
        'GP9LStepr
        '
        GP9LStepr.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP9LStepr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9LStepr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9LStepr.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9LStepr.Location = New System.Drawing.Point(650, 5)
        GP9LStepr.Margin = New System.Windows.Forms.Padding(0)
        GP9LStepr.MaximumSize = New System.Drawing.Size(65, 18)
        GP9LStepr.MinimumSize = New System.Drawing.Size(65, 18)
        GP9LStepr.Name = "GP9LStepr"
        GP9LStepr.Size = New System.Drawing.Size(65, 18)
        GP9LStepr.TabIndex = 186
        GP9LStepr.Text = "-834728,55"
        GP9LStepr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP9BDAe
        '
        GP9BDAe.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BDAe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BDAe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BDAe.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BDAe.Image = My.Resources.GSeTu
        GP9BDAe.Location = New System.Drawing.Point(572, 29)
        GP9BDAe.Margin = New System.Windows.Forms.Padding(0)
        GP9BDAe.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BDAe.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BDAe.Name = "GP9BDAe"
        GP9BDAe.Size = New System.Drawing.Size(30, 22)
        GP9BDAe.TabIndex = 185
        GP9BDAe.Text = "DAe"
        GP9BDAe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BDAe.UseCompatibleTextRendering = True
        '
        'GP9Stwg
        '
        GP9Stwg.AutoSize = True
        GP9Stwg.BackColor = System.Drawing.Color.FromArgb(0, 200, 0)
        GP9Stwg.Location = New System.Drawing.Point(610, 19)
        GP9Stwg.MaximumSize = New System.Drawing.Size(30, 6)
        GP9Stwg.MinimumSize = New System.Drawing.Size(30, 6)
        GP9Stwg.Name = "GP9Stwg"
        GP9Stwg.Size = New System.Drawing.Size(30, 6)
        GP9Stwg.TabIndex = 175
        '
        'GP9Stup
        '
        GP9Stup.AutoSize = True
        GP9Stup.BackColor = System.Drawing.Color.FromArgb(0, 216, 228, 248)
        GP9Stup.Image = My.Resources.up1a
        GP9Stup.Location = New System.Drawing.Point(626, 2)
        GP9Stup.MaximumSize = New System.Drawing.Size(18, 18)
        GP9Stup.MinimumSize = New System.Drawing.Size(18, 18)
        GP9Stup.Name = "GP9Stup"
        GP9Stup.Size = New System.Drawing.Size(18, 18)
        GP9Stup.TabIndex = 174
        '
        'GP9Stdn
        '
        GP9Stdn.AutoSize = True
        GP9Stdn.BackColor = System.Drawing.Color.FromArgb(0, 216, 228, 248)
        GP9Stdn.Image = My.Resources.down1a
        GP9Stdn.Location = New System.Drawing.Point(607, 2)
        GP9Stdn.MaximumSize = New System.Drawing.Size(18, 18)
        GP9Stdn.MinimumSize = New System.Drawing.Size(18, 18)
        GP9Stdn.Name = "GP9Stdn"
        GP9Stdn.Size = New System.Drawing.Size(18, 18)
        GP9Stdn.TabIndex = 173
        '
        'GP9BDld
        '
        GP9BDld.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BDld.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BDld.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BDld.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BDld.Image = My.Resources.GSeTu
        GP9BDld.Location = New System.Drawing.Point(572, 54)
        GP9BDld.Margin = New System.Windows.Forms.Padding(0)
        GP9BDld.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BDld.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BDld.Name = "GP9BDld"
        GP9BDld.Size = New System.Drawing.Size(30, 22)
        GP9BDld.TabIndex = 179
        GP9BDld.Text = "Dld."
        GP9BDld.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BDld.UseCompatibleTextRendering = True
        '
        'GP9BSmsm
        '
        GP9BSmsm.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BSmsm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BSmsm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BSmsm.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BSmsm.Image = My.Resources.GSeTu
        GP9BSmsm.Location = New System.Drawing.Point(572, 4)
        GP9BSmsm.Margin = New System.Windows.Forms.Padding(0)
        GP9BSmsm.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BSmsm.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BSmsm.Name = "GP9BSmsm"
        GP9BSmsm.Size = New System.Drawing.Size(30, 22)
        GP9BSmsm.TabIndex = 178
        GP9BSmsm.Text = "Smo"
        GP9BSmsm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BSmsm.UseCompatibleTextRendering = True
        GP9BSmsm.Visible = False
        '
        'GP9BStIm
        '
        GP9BStIm.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BStIm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BStIm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BStIm.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BStIm.Image = My.Resources.GSeTu
        GP9BStIm.Location = New System.Drawing.Point(534, 79)
        GP9BStIm.Margin = New System.Windows.Forms.Padding(0)
        GP9BStIm.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BStIm.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BStIm.Name = "GP9BStIm"
        GP9BStIm.Size = New System.Drawing.Size(30, 22)
        GP9BStIm.TabIndex = 179
        GP9BStIm.Text = "SI"
        GP9BStIm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BStIm.UseCompatibleTextRendering = True
        '
        'GP9BCopy
        '
        GP9BCopy.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BCopy.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BCopy.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BCopy.Image = My.Resources.GSeTu
        GP9BCopy.Location = New System.Drawing.Point(534, 54)
        GP9BCopy.Margin = New System.Windows.Forms.Padding(0)
        GP9BCopy.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BCopy.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BCopy.Name = "GP9BCopy"
        GP9BCopy.Size = New System.Drawing.Size(30, 22)
        GP9BCopy.TabIndex = 178
        GP9BCopy.Text = "C"
        GP9BCopy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BCopy.UseCompatibleTextRendering = True
        '
        'GP9BAW
        '
        GP9BAW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BAW.Cursor = System.Windows.Forms.Cursors.Hand
        GP9BAW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BAW.Image = My.Resources.GSeTu
        GP9BAW.Location = New System.Drawing.Point(534, 29)
        GP9BAW.Margin = New System.Windows.Forms.Padding(0)
        GP9BAW.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BAW.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BAW.Name = "GP9BAW"
        GP9BAW.Size = New System.Drawing.Size(30, 22)
        GP9BAW.TabIndex = 184
        GP9BAW.Text = "Aw."
        GP9BAW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP9BSnl
        '
        GP9BSnl.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BSnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BSnl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BSnl.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BSnl.Image = My.Resources.GSeTu
        GP9BSnl.Location = New System.Drawing.Point(496, 79)
        GP9BSnl.Margin = New System.Windows.Forms.Padding(0)
        GP9BSnl.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BSnl.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BSnl.Name = "GP9BSnl"
        GP9BSnl.Size = New System.Drawing.Size(30, 22)
        GP9BSnl.TabIndex = 179
        GP9BSnl.Text = "Sn.l"
        GP9BSnl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BSnl.UseCompatibleTextRendering = True
        '
        'GP9BSns
        '
        GP9BSns.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BSns.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BSns.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BSns.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BSns.Image = My.Resources.GSeTu
        GP9BSns.Location = New System.Drawing.Point(496, 54)
        GP9BSns.Margin = New System.Windows.Forms.Padding(0)
        GP9BSns.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BSns.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BSns.Name = "GP9BSns"
        GP9BSns.Size = New System.Drawing.Size(30, 22)
        GP9BSns.TabIndex = 178
        GP9BSns.Text = "Sn.s"
        GP9BSns.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BSns.UseCompatibleTextRendering = True
        '
        'GP9BVtf
        '
        GP9BVtf.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BVtf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BVtf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BVtf.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BVtf.Image = My.Resources.GSeTu
        GP9BVtf.Location = New System.Drawing.Point(458, 79)
        GP9BVtf.Margin = New System.Windows.Forms.Padding(0)
        GP9BVtf.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BVtf.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BVtf.Name = "GP9BVtf"
        GP9BVtf.Size = New System.Drawing.Size(30, 22)
        GP9BVtf.TabIndex = 183
        GP9BVtf.Text = "Vtf."
        GP9BVtf.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BVtf.UseCompatibleTextRendering = True
        '
        'GP9BAS
        '
        GP9BAS.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BAS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BAS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BAS.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BAS.Image = My.Resources.GSeTu
        GP9BAS.Location = New System.Drawing.Point(496, 29)
        GP9BAS.Margin = New System.Windows.Forms.Padding(0)
        GP9BAS.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BAS.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BAS.Name = "GP9BAS"
        GP9BAS.Size = New System.Drawing.Size(30, 22)
        GP9BAS.TabIndex = 182
        GP9BAS.Text = "A.S."
        GP9BAS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BAS.UseCompatibleTextRendering = True
        '
        'GP9BArb
        '
        GP9BArb.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BArb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BArb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BArb.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BArb.Image = My.Resources.GSeTu
        GP9BArb.Location = New System.Drawing.Point(496, 4)
        GP9BArb.Margin = New System.Windows.Forms.Padding(0)
        GP9BArb.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BArb.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BArb.Name = "GP9BArb"
        GP9BArb.Size = New System.Drawing.Size(30, 22)
        GP9BArb.TabIndex = 181
        GP9BArb.Text = "Arb."
        GP9BArb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BArb.UseCompatibleTextRendering = True
        '
        'GP9BSml
        '
        GP9BSml.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BSml.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BSml.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BSml.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BSml.Image = My.Resources.GSeTu
        GP9BSml.Location = New System.Drawing.Point(534, 4)
        GP9BSml.Margin = New System.Windows.Forms.Padding(0)
        GP9BSml.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BSml.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BSml.Name = "GP9BSml"
        GP9BSml.Size = New System.Drawing.Size(30, 22)
        GP9BSml.TabIndex = 177
        GP9BSml.Text = "Sml"
        GP9BSml.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BSml.UseCompatibleTextRendering = True
        GP9BSml.Visible = False
        '
        'GP9BMov
        '
        GP9BMov.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BMov.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BMov.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BMov.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BMov.Image = My.Resources.GSeTu
        GP9BMov.Location = New System.Drawing.Point(458, 54)
        GP9BMov.Margin = New System.Windows.Forms.Padding(0)
        GP9BMov.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BMov.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BMov.Name = "GP9BMov"
        GP9BMov.Size = New System.Drawing.Size(30, 22)
        GP9BMov.TabIndex = 178
        GP9BMov.Text = "Mov"
        GP9BMov.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BMov.UseCompatibleTextRendering = True
        '
        'GP9BAPI
        '
        GP9BAPI.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BAPI.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BAPI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BAPI.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BAPI.Image = My.Resources.GSeTu
        GP9BAPI.Location = New System.Drawing.Point(458, 29)
        GP9BAPI.Margin = New System.Windows.Forms.Padding(0)
        GP9BAPI.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BAPI.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BAPI.Name = "GP9BAPI"
        GP9BAPI.Size = New System.Drawing.Size(30, 22)
        GP9BAPI.TabIndex = 179
        GP9BAPI.Text = "API"
        GP9BAPI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BAPI.UseCompatibleTextRendering = True
        '
        'GP9BSM
        '
        GP9BSM.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BSM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BSM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BSM.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BSM.Image = My.Resources.GSeTu
        GP9BSM.Location = New System.Drawing.Point(458, 4)
        GP9BSM.Margin = New System.Windows.Forms.Padding(0)
        GP9BSM.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BSM.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BSM.Name = "GP9BSM"
        GP9BSM.Size = New System.Drawing.Size(30, 22)
        GP9BSM.TabIndex = 180
        GP9BSM.Text = "S.M."
        GP9BSM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BSM.UseCompatibleTextRendering = True
        '
        'GP9BGZk
        '
        GP9BGZk.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BGZk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BGZk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BGZk.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BGZk.Image = My.Resources.GSeTu
        GP9BGZk.Location = New System.Drawing.Point(420, 54)
        GP9BGZk.Margin = New System.Windows.Forms.Padding(0)
        GP9BGZk.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BGZk.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BGZk.Name = "GP9BGZk"
        GP9BGZk.Size = New System.Drawing.Size(30, 22)
        GP9BGZk.TabIndex = 174
        GP9BGZk.Text = "Z <"
        GP9BGZk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BGZk.UseCompatibleTextRendering = True
        '
        'GP9BGZg
        '
        GP9BGZg.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BGZg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BGZg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BGZg.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BGZg.Image = My.Resources.GSeTu
        GP9BGZg.Location = New System.Drawing.Point(420, 29)
        GP9BGZg.Margin = New System.Windows.Forms.Padding(0)
        GP9BGZg.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BGZg.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BGZg.Name = "GP9BGZg"
        GP9BGZg.Size = New System.Drawing.Size(30, 22)
        GP9BGZg.TabIndex = 175
        GP9BGZg.Text = "Z >"
        GP9BGZg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BGZg.UseCompatibleTextRendering = True
        '
        'GP9BGd
        '
        GP9BGd.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BGd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BGd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BGd.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BGd.Image = My.Resources.GSeTu
        GP9BGd.Location = New System.Drawing.Point(420, 4)
        GP9BGd.Margin = New System.Windows.Forms.Padding(0)
        GP9BGd.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BGd.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BGd.Name = "GP9BGd"
        GP9BGd.Size = New System.Drawing.Size(30, 22)
        GP9BGd.TabIndex = 176
        GP9BGd.Text = "G.d."
        GP9BGd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BGd.UseCompatibleTextRendering = True
        '
        'GP9Tb1
        '
        GP9Tb1.BackColor = System.Drawing.Color.FromArgb(253, 253, 253)
        GP9Tb1.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9Tb1.Location = New System.Drawing.Point(343, 79)
        GP9Tb1.Margin = New System.Windows.Forms.Padding(0)
        GP9Tb1.MaximumSize = New System.Drawing.Size(70, 20)
        GP9Tb1.MinimumSize = New System.Drawing.Size(70, 20)
        GP9Tb1.Name = "GP9Tb1"
        GP9Tb1.Size = New System.Drawing.Size(70, 20)
        GP9Tb1.TabIndex = 179
        GP9Tb1.Text = "123000,00"
        GP9Tb1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GP9Kann
        '
        GP9Kann.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9Kann.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9Kann.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9Kann.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9Kann.Location = New System.Drawing.Point(128, 80)
        GP9Kann.Margin = New System.Windows.Forms.Padding(0)
        GP9Kann.MaximumSize = New System.Drawing.Size(205, 18)
        GP9Kann.MinimumSize = New System.Drawing.Size(205, 18)
        GP9Kann.Name = "GP9Kann"
        GP9Kann.Size = New System.Drawing.Size(205, 18)
        GP9Kann.TabIndex = 173
        GP9Kann.Text = " Kursannahme nach dem ersten Verfall:"
        GP9Kann.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GP9Info
        '
        GP9Info.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9Info.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9Info.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9Info.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9Info.Location = New System.Drawing.Point(128, 5)
        GP9Info.Margin = New System.Windows.Forms.Padding(0)
        GP9Info.MaximumSize = New System.Drawing.Size(285, 68)
        GP9Info.MinimumSize = New System.Drawing.Size(285, 68)
        GP9Info.Name = "GP9Info"
        GP9Info.Size = New System.Drawing.Size(285, 68)
        GP9Info.TabIndex = 175
        GP9Info.Text = resources.GetString("GP9Info.Text")
        GP9Info.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GP9BBer
        '
        GP9BBer.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BBer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BBer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BBer.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BBer.Image = My.Resources.GSeTu
        GP9BBer.Location = New System.Drawing.Point(420, 79)
        GP9BBer.Margin = New System.Windows.Forms.Padding(0)
        GP9BBer.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BBer.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BBer.Name = "GP9BBer"
        GP9BBer.Size = New System.Drawing.Size(30, 22)
        GP9BBer.TabIndex = 173
        GP9BBer.Text = "Md."
        GP9BBer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BBer.UseCompatibleTextRendering = True
        GP9BBer.Visible = False
        '
        'GP9LVf
        '
        GP9LVf.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP9LVf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9LVf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9LVf.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9LVf.Location = New System.Drawing.Point(57, 80)
        GP9LVf.Margin = New System.Windows.Forms.Padding(0)
        GP9LVf.MaximumSize = New System.Drawing.Size(65, 18)
        GP9LVf.MinimumSize = New System.Drawing.Size(65, 18)
        GP9LVf.Name = "GP9LVf"
        GP9LVf.Size = New System.Drawing.Size(65, 18)
        GP9LVf.TabIndex = 178
        GP9LVf.Text = "14.12.2010"
        GP9LVf.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9LVf.UseCompatibleTextRendering = True
        '
        'GP9EVf
        '
        GP9EVf.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP9EVf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9EVf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9EVf.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9EVf.Location = New System.Drawing.Point(57, 55)
        GP9EVf.Margin = New System.Windows.Forms.Padding(0)
        GP9EVf.MaximumSize = New System.Drawing.Size(65, 18)
        GP9EVf.MinimumSize = New System.Drawing.Size(65, 18)
        GP9EVf.Name = "GP9EVf"
        GP9EVf.Size = New System.Drawing.Size(65, 18)
        GP9EVf.TabIndex = 178
        GP9EVf.Text = "14.12.2010"
        GP9EVf.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9EVf.UseCompatibleTextRendering = True
        '
        'GP9EE
        '
        GP9EE.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP9EE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9EE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9EE.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9EE.Location = New System.Drawing.Point(57, 30)
        GP9EE.Margin = New System.Windows.Forms.Padding(0)
        GP9EE.MaximumSize = New System.Drawing.Size(65, 18)
        GP9EE.MinimumSize = New System.Drawing.Size(65, 18)
        GP9EE.Name = "GP9EE"
        GP9EE.Size = New System.Drawing.Size(65, 18)
        GP9EE.TabIndex = 178
        GP9EE.Text = "14.12.2010"
        GP9EE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9EE.UseCompatibleTextRendering = True
        '
        'GP9LE
        '
        GP9LE.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP9LE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9LE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9LE.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9LE.Location = New System.Drawing.Point(57, 5)
        GP9LE.Margin = New System.Windows.Forms.Padding(0)
        GP9LE.MaximumSize = New System.Drawing.Size(65, 18)
        GP9LE.MinimumSize = New System.Drawing.Size(65, 18)
        GP9LE.Name = "GP9LE"
        GP9LE.Size = New System.Drawing.Size(65, 18)
        GP9LE.TabIndex = 177
        GP9LE.Text = "14.12.2010"
        GP9LE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9LE.UseCompatibleTextRendering = True
        '
        'GP9BLVf
        '
        GP9BLVf.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BLVf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BLVf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BLVf.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BLVf.Image = My.Resources.GSeTu
        GP9BLVf.Location = New System.Drawing.Point(21, 79)
        GP9BLVf.Margin = New System.Windows.Forms.Padding(0)
        GP9BLVf.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BLVf.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BLVf.Name = "GP9BLVf"
        GP9BLVf.Size = New System.Drawing.Size(30, 22)
        GP9BLVf.TabIndex = 175
        GP9BLVf.Text = "L.Vf"
        GP9BLVf.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP9Z2
        '
        GP9Z2.BackColor = System.Drawing.Color.FromArgb(182, 34, 122)
        GP9Z2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9Z2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GP9Z2.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9Z2.Location = New System.Drawing.Point(21, 105)
        GP9Z2.Margin = New System.Windows.Forms.Padding(0)
        GP9Z2.MaximumSize = New System.Drawing.Size(2500, 3)
        GP9Z2.MinimumSize = New System.Drawing.Size(100, 3)
        GP9Z2.Name = "GP9Z2"
        GP9Z2.Size = New System.Drawing.Size(400, 3)
        GP9Z2.TabIndex = 173
        GP9Z2.Text = "  "
        GP9Z2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP9BEVf
        '
        GP9BEVf.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BEVf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BEVf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BEVf.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BEVf.Image = My.Resources.GSeTu
        GP9BEVf.Location = New System.Drawing.Point(21, 54)
        GP9BEVf.Margin = New System.Windows.Forms.Padding(0)
        GP9BEVf.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BEVf.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BEVf.Name = "GP9BEVf"
        GP9BEVf.Size = New System.Drawing.Size(30, 22)
        GP9BEVf.TabIndex = 174
        GP9BEVf.Text = "E.Vf"
        GP9BEVf.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BEVf.UseCompatibleTextRendering = True
        '
        'GP9LRz
        '
        GP9LRz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9LRz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GP9LRz.ForeColor = System.Drawing.Color.FromArgb(182, 34, 122)
        GP9LRz.Location = New System.Drawing.Point(43, 109)
        GP9LRz.Margin = New System.Windows.Forms.Padding(0)
        GP9LRz.MaximumSize = New System.Drawing.Size(130, 14)
        GP9LRz.MinimumSize = New System.Drawing.Size(130, 14)
        GP9LRz.Name = "GP9LRz"
        GP9LRz.Size = New System.Drawing.Size(130, 14)
        GP9LRz.TabIndex = 172
        GP9LRz.Text = "Mon - 27.12.2010 - 3412"
        GP9LRz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9LRz.UseCompatibleTextRendering = True
        '
        'GP9BEE
        '
        GP9BEE.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BEE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BEE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BEE.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BEE.Image = My.Resources.GSeTu
        GP9BEE.Location = New System.Drawing.Point(21, 29)
        GP9BEE.Margin = New System.Windows.Forms.Padding(0)
        GP9BEE.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BEE.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BEE.Name = "GP9BEE"
        GP9BEE.Size = New System.Drawing.Size(30, 22)
        GP9BEE.TabIndex = 173
        GP9BEE.Text = "E.E."
        GP9BEE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BEE.UseCompatibleTextRendering = True
        '
        'GP9Z1
        '
        GP9Z1.BackColor = System.Drawing.Color.FromArgb(182, 34, 122)
        GP9Z1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9Z1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GP9Z1.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9Z1.Location = New System.Drawing.Point(21, 140)
        GP9Z1.Margin = New System.Windows.Forms.Padding(0)
        GP9Z1.MaximumSize = New System.Drawing.Size(2500, 3)
        GP9Z1.MinimumSize = New System.Drawing.Size(100, 3)
        GP9Z1.Name = "GP9Z1"
        GP9Z1.Size = New System.Drawing.Size(400, 3)
        GP9Z1.TabIndex = 172
        GP9Z1.Text = "  "
        GP9Z1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP9BLE
        '
        GP9BLE.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP9BLE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP9BLE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP9BLE.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP9BLE.Image = My.Resources.GSeTu
        GP9BLE.Location = New System.Drawing.Point(21, 4)
        GP9BLE.Margin = New System.Windows.Forms.Padding(0)
        GP9BLE.MaximumSize = New System.Drawing.Size(30, 22)
        GP9BLE.MinimumSize = New System.Drawing.Size(30, 22)
        GP9BLE.Name = "GP9BLE"
        GP9BLE.Size = New System.Drawing.Size(30, 22)
        GP9BLE.TabIndex = 172
        GP9BLE.Text = "L.E."
        GP9BLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP9BLE.UseCompatibleTextRendering = True
        '
        'GP9S1
        '
        GP9S1.LargeChange = 1
        GP9S1.Location = New System.Drawing.Point(20, 124)
        GP9S1.Maximum = 500
        GP9S1.Name = "GP9S1"
        GP9S1.Size = New System.Drawing.Size(725, 14)
        GP9S1.TabIndex = 0
        '
        'GSeMf1
        '
        GSeMf1.Interval = 500
        '
        'GrFld
        '
        GrFld.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GrFld.Cursor = System.Windows.Forms.Cursors.Default
        GrFld.Location = New System.Drawing.Point(100, 4)
        GrFld.Name = "GrFld"
        GrFld.Size = New System.Drawing.Size(765, 529)
        GrFld.TabIndex = 172
        '
        'GrRTgrzn
        '
        GrRTgrzn.Interval = 1000
        '
        'GrAutorefresh
        '
        GrAutorefresh.Interval = 1000
        '
        'GSeP4
        '
        GSeP4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        GSeP4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeP4.Controls.Add(GP4lin)
        GSeP4.Controls.Add(GP4res)
        GSeP4.Controls.Add(GP4Det)
        GSeP4.Controls.Add(GP4Fk)
        GSeP4.Controls.Add(GP4Ske)
        GSeP4.Controls.Add(GP4Xl)
        GSeP4.Location = New System.Drawing.Point(4, 4)
        GSeP4.MaximumSize = New System.Drawing.Size(82, 85)
        GSeP4.MinimumSize = New System.Drawing.Size(82, 85)
        GSeP4.Name = "GSeP4"
        GSeP4.Size = New System.Drawing.Size(82, 85)
        GSeP4.TabIndex = 3
        '
        'GP4lin
        '
        GP4lin.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP4lin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP4lin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP4lin.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP4lin.Image = My.Resources.GSeGi
        GP4lin.Location = New System.Drawing.Point(43, 55)
        GP4lin.Margin = New System.Windows.Forms.Padding(0)
        GP4lin.MaximumSize = New System.Drawing.Size(30, 22)
        GP4lin.MinimumSize = New System.Drawing.Size(30, 22)
        GP4lin.Name = "GP4lin"
        GP4lin.Size = New System.Drawing.Size(30, 22)
        GP4lin.TabIndex = 20
        GP4lin.Text = "Lin."
        GP4lin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP4res
        '
        GP4res.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP4res.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP4res.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP4res.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP4res.Image = My.Resources.GSeGi
        GP4res.Location = New System.Drawing.Point(5, 55)
        GP4res.Margin = New System.Windows.Forms.Padding(0)
        GP4res.MaximumSize = New System.Drawing.Size(30, 22)
        GP4res.MinimumSize = New System.Drawing.Size(30, 22)
        GP4res.Name = "GP4res"
        GP4res.Size = New System.Drawing.Size(30, 22)
        GP4res.TabIndex = 20
        GP4res.Text = "res."
        GP4res.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP4Det
        '
        GP4Det.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP4Det.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP4Det.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP4Det.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP4Det.Image = My.Resources.GSeGi
        GP4Det.Location = New System.Drawing.Point(43, 30)
        GP4Det.Margin = New System.Windows.Forms.Padding(0)
        GP4Det.MaximumSize = New System.Drawing.Size(30, 22)
        GP4Det.MinimumSize = New System.Drawing.Size(30, 22)
        GP4Det.Name = "GP4Det"
        GP4Det.Size = New System.Drawing.Size(30, 22)
        GP4Det.TabIndex = 20
        GP4Det.Text = "Det."
        GP4Det.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP4Fk
        '
        GP4Fk.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP4Fk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP4Fk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP4Fk.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP4Fk.Image = My.Resources.GSeGi
        GP4Fk.Location = New System.Drawing.Point(5, 30)
        GP4Fk.Margin = New System.Windows.Forms.Padding(0)
        GP4Fk.MaximumSize = New System.Drawing.Size(30, 22)
        GP4Fk.MinimumSize = New System.Drawing.Size(30, 22)
        GP4Fk.Name = "GP4Fk"
        GP4Fk.Size = New System.Drawing.Size(30, 22)
        GP4Fk.TabIndex = 20
        GP4Fk.Text = "Fk."
        GP4Fk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP4Ske
        '
        GP4Ske.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP4Ske.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP4Ske.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP4Ske.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP4Ske.Image = My.Resources.GSeGi
        GP4Ske.Location = New System.Drawing.Point(43, 5)
        GP4Ske.Margin = New System.Windows.Forms.Padding(0)
        GP4Ske.MaximumSize = New System.Drawing.Size(30, 22)
        GP4Ske.MinimumSize = New System.Drawing.Size(30, 22)
        GP4Ske.Name = "GP4Ske"
        GP4Ske.Size = New System.Drawing.Size(30, 22)
        GP4Ske.TabIndex = 21
        GP4Ske.Text = "Ske"
        GP4Ske.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP4Xl
        '
        GP4Xl.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP4Xl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP4Xl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP4Xl.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP4Xl.Image = My.Resources.GSeGi
        GP4Xl.Location = New System.Drawing.Point(5, 5)
        GP4Xl.Margin = New System.Windows.Forms.Padding(0)
        GP4Xl.MaximumSize = New System.Drawing.Size(30, 22)
        GP4Xl.MinimumSize = New System.Drawing.Size(30, 22)
        GP4Xl.Name = "GP4Xl"
        GP4Xl.Size = New System.Drawing.Size(30, 22)
        GP4Xl.TabIndex = 20
        GP4Xl.Text = "X-lg."
        GP4Xl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeP3
        '
        GSeP3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        GSeP3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeP3.Controls.Add(GP3B6)
        GSeP3.Controls.Add(GSeGtg)
        GSeP3.Controls.Add(GSeGD4)
        GSeP3.Controls.Add(GSeGC3)
        GSeP3.Controls.Add(GSeGB2)
        GSeP3.Controls.Add(GSeGA1)
        GSeP3.Controls.Add(P3L0)
        GSeP3.Location = New System.Drawing.Point(4, 90)
        GSeP3.MaximumSize = New System.Drawing.Size(82, 104)
        GSeP3.MinimumSize = New System.Drawing.Size(82, 104)
        GSeP3.Name = "GSeP3"
        GSeP3.Size = New System.Drawing.Size(82, 104)
        GSeP3.TabIndex = 2
        '
        'GP3B6
        '
        GP3B6.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP3B6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP3B6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP3B6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP3B6.Image = My.Resources.GSeGi
        GP3B6.Location = New System.Drawing.Point(43, 72)
        GP3B6.Margin = New System.Windows.Forms.Padding(0)
        GP3B6.MaximumSize = New System.Drawing.Size(30, 22)
        GP3B6.MinimumSize = New System.Drawing.Size(30, 22)
        GP3B6.Name = "GP3B6"
        GP3B6.Size = New System.Drawing.Size(30, 22)
        GP3B6.TabIndex = 27
        GP3B6.Text = "Ges"
        GP3B6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeGtg
        '
        GSeGtg.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeGtg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeGtg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeGtg.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeGtg.Image = My.Resources.GSeGu
        GSeGtg.Location = New System.Drawing.Point(5, 72)
        GSeGtg.Margin = New System.Windows.Forms.Padding(0)
        GSeGtg.MaximumSize = New System.Drawing.Size(30, 22)
        GSeGtg.MinimumSize = New System.Drawing.Size(30, 22)
        GSeGtg.Name = "GSeGtg"
        GSeGtg.Size = New System.Drawing.Size(30, 22)
        GSeGtg.TabIndex = 21
        GSeGtg.Text = "G.tg"
        GSeGtg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeGD4
        '
        GSeGD4.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeGD4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeGD4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeGD4.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeGD4.Image = My.Resources.GSeGu
        GSeGD4.Location = New System.Drawing.Point(43, 47)
        GSeGD4.Margin = New System.Windows.Forms.Padding(0)
        GSeGD4.MaximumSize = New System.Drawing.Size(30, 22)
        GSeGD4.MinimumSize = New System.Drawing.Size(30, 22)
        GSeGD4.Name = "GSeGD4"
        GSeGD4.Size = New System.Drawing.Size(30, 22)
        GSeGD4.TabIndex = 20
        GSeGD4.Text = "D"
        GSeGD4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeGC3
        '
        GSeGC3.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeGC3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeGC3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeGC3.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeGC3.Image = My.Resources.GSeGu
        GSeGC3.Location = New System.Drawing.Point(5, 47)
        GSeGC3.Margin = New System.Windows.Forms.Padding(0)
        GSeGC3.MaximumSize = New System.Drawing.Size(30, 22)
        GSeGC3.MinimumSize = New System.Drawing.Size(30, 22)
        GSeGC3.Name = "GSeGC3"
        GSeGC3.Size = New System.Drawing.Size(30, 22)
        GSeGC3.TabIndex = 20
        GSeGC3.Text = "C"
        GSeGC3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeGB2
        '
        GSeGB2.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeGB2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeGB2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeGB2.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeGB2.Image = My.Resources.GSeGu
        GSeGB2.Location = New System.Drawing.Point(43, 22)
        GSeGB2.Margin = New System.Windows.Forms.Padding(0)
        GSeGB2.MaximumSize = New System.Drawing.Size(30, 22)
        GSeGB2.MinimumSize = New System.Drawing.Size(30, 22)
        GSeGB2.Name = "GSeGB2"
        GSeGB2.Size = New System.Drawing.Size(30, 22)
        GSeGB2.TabIndex = 20
        GSeGB2.Text = "B"
        GSeGB2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeGA1
        '
        GSeGA1.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeGA1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeGA1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeGA1.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeGA1.Image = My.Resources.GSeGu
        GSeGA1.Location = New System.Drawing.Point(5, 22)
        GSeGA1.Margin = New System.Windows.Forms.Padding(0)
        GSeGA1.MaximumSize = New System.Drawing.Size(30, 22)
        GSeGA1.MinimumSize = New System.Drawing.Size(30, 22)
        GSeGA1.Name = "GSeGA1"
        GSeGA1.Size = New System.Drawing.Size(30, 22)
        GSeGA1.TabIndex = 19
        GSeGA1.Text = "A"
        GSeGA1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'P3L0
        '
        P3L0.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        P3L0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        P3L0.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        P3L0.Location = New System.Drawing.Point(4, 1)
        P3L0.Margin = New System.Windows.Forms.Padding(0)
        P3L0.MaximumSize = New System.Drawing.Size(70, 16)
        P3L0.MinimumSize = New System.Drawing.Size(70, 16)
        P3L0.Name = "P3L0"
        P3L0.Size = New System.Drawing.Size(70, 16)
        P3L0.TabIndex = 4
        P3L0.Text = "Gruppierung"
        P3L0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeP2
        '
        GSeP2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        GSeP2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeP2.Controls.Add(GP2BPIVD)
        GSeP2.Controls.Add(GSeD18)
        GSeP2.Controls.Add(GSeD17)
        GSeP2.Controls.Add(GSeT18)
        GSeP2.Controls.Add(GSeT17)
        GSeP2.Controls.Add(GSeTscl)
        GSeP2.Controls.Add(GSeD16)
        GSeP2.Controls.Add(GSeD15)
        GSeP2.Controls.Add(GSeD14)
        GSeP2.Controls.Add(GSeD13)
        GSeP2.Controls.Add(GSeD12)
        GSeP2.Controls.Add(GSeD11)
        GSeP2.Controls.Add(GSeD10)
        GSeP2.Controls.Add(GSeD09)
        GSeP2.Controls.Add(GSeD08)
        GSeP2.Controls.Add(GSeD07)
        GSeP2.Controls.Add(GSeD06)
        GSeP2.Controls.Add(GSeD05)
        GSeP2.Controls.Add(GSeD04)
        GSeP2.Controls.Add(GSeD03)
        GSeP2.Controls.Add(GSeD02)
        GSeP2.Controls.Add(GSeT16)
        GSeP2.Controls.Add(GSeT15)
        GSeP2.Controls.Add(GSeT14)
        GSeP2.Controls.Add(GSeT13)
        GSeP2.Controls.Add(GSeT12)
        GSeP2.Controls.Add(GSeT11)
        GSeP2.Controls.Add(GSeT10)
        GSeP2.Controls.Add(GSeT09)
        GSeP2.Controls.Add(GSeT08)
        GSeP2.Controls.Add(GSeT07)
        GSeP2.Controls.Add(GSeT06)
        GSeP2.Controls.Add(GSeT05)
        GSeP2.Controls.Add(GSeT04)
        GSeP2.Controls.Add(GSeT03)
        GSeP2.Controls.Add(GSeT02)
        GSeP2.Controls.Add(GSeD01)
        GSeP2.Controls.Add(GSeT00)
        GSeP2.Controls.Add(GSeT01)
        GSeP2.Location = New System.Drawing.Point(4, 195)
        GSeP2.MaximumSize = New System.Drawing.Size(82, 502)
        GSeP2.MinimumSize = New System.Drawing.Size(82, 502)
        GSeP2.Name = "GSeP2"
        GSeP2.Size = New System.Drawing.Size(82, 502)
        GSeP2.TabIndex = 1
        '
        'GP2BPIVD
        '
        GP2BPIVD.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP2BPIVD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP2BPIVD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP2BPIVD.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP2BPIVD.Image = My.Resources.GSeGu
        GP2BPIVD.Location = New System.Drawing.Point(43, 471)
        GP2BPIVD.Margin = New System.Windows.Forms.Padding(0)
        GP2BPIVD.MaximumSize = New System.Drawing.Size(30, 22)
        GP2BPIVD.MinimumSize = New System.Drawing.Size(30, 22)
        GP2BPIVD.Name = "GP2BPIVD"
        GP2BPIVD.Size = New System.Drawing.Size(30, 22)
        GP2BPIVD.TabIndex = 172
        GP2BPIVD.Text = "Prd."
        GP2BPIVD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        GP2BPIVD.UseCompatibleTextRendering = True
        '
        'GSeD18
        '
        GSeD18.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeD18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeD18.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeD18.Location = New System.Drawing.Point(38, 446)
        GSeD18.Margin = New System.Windows.Forms.Padding(0)
        GSeD18.MaximumSize = New System.Drawing.Size(40, 22)
        GSeD18.MinimumSize = New System.Drawing.Size(40, 22)
        GSeD18.Name = "GSeD18"
        GSeD18.Size = New System.Drawing.Size(40, 22)
        GSeD18.TabIndex = 34
        GSeD18.Text = "17,34"
        GSeD18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeD17
        '
        GSeD17.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeD17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeD17.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeD17.Location = New System.Drawing.Point(38, 421)
        GSeD17.Margin = New System.Windows.Forms.Padding(0)
        GSeD17.MaximumSize = New System.Drawing.Size(40, 22)
        GSeD17.MinimumSize = New System.Drawing.Size(40, 22)
        GSeD17.Name = "GSeD17"
        GSeD17.Size = New System.Drawing.Size(40, 22)
        GSeD17.TabIndex = 33
        GSeD17.Text = "17,34"
        GSeD17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeT18
        '
        GSeT18.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeT18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeT18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeT18.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeT18.Image = My.Resources.GSeTu
        GSeT18.Location = New System.Drawing.Point(5, 446)
        GSeT18.Margin = New System.Windows.Forms.Padding(0)
        GSeT18.MaximumSize = New System.Drawing.Size(30, 22)
        GSeT18.MinimumSize = New System.Drawing.Size(30, 22)
        GSeT18.Name = "GSeT18"
        GSeT18.Size = New System.Drawing.Size(30, 22)
        GSeT18.TabIndex = 19
        GSeT18.Text = "U-2"
        GSeT18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeT17
        '
        GSeT17.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeT17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeT17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeT17.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeT17.Image = My.Resources.GSeTu
        GSeT17.Location = New System.Drawing.Point(5, 421)
        GSeT17.Margin = New System.Windows.Forms.Padding(0)
        GSeT17.MaximumSize = New System.Drawing.Size(30, 22)
        GSeT17.MinimumSize = New System.Drawing.Size(30, 22)
        GSeT17.Name = "GSeT17"
        GSeT17.Size = New System.Drawing.Size(30, 22)
        GSeT17.TabIndex = 18
        GSeT17.Text = "U-1"
        GSeT17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeTscl
        '
        GSeTscl.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeTscl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeTscl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeTscl.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeTscl.Image = My.Resources.GSeTu
        GSeTscl.Location = New System.Drawing.Point(5, 471)
        GSeTscl.Margin = New System.Windows.Forms.Padding(0)
        GSeTscl.MaximumSize = New System.Drawing.Size(30, 22)
        GSeTscl.MinimumSize = New System.Drawing.Size(30, 22)
        GSeTscl.Name = "GSeTscl"
        GSeTscl.Size = New System.Drawing.Size(30, 22)
        GSeTscl.TabIndex = 18
        GSeTscl.Text = "S/Cl"
        GSeTscl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeD16
        '
        GSeD16.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeD16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeD16.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeD16.Location = New System.Drawing.Point(38, 396)
        GSeD16.Margin = New System.Windows.Forms.Padding(0)
        GSeD16.MaximumSize = New System.Drawing.Size(40, 22)
        GSeD16.MinimumSize = New System.Drawing.Size(40, 22)
        GSeD16.Name = "GSeD16"
        GSeD16.Size = New System.Drawing.Size(40, 22)
        GSeD16.TabIndex = 32
        GSeD16.Text = "17,34"
        GSeD16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeD15
        '
        GSeD15.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeD15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeD15.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeD15.Location = New System.Drawing.Point(38, 371)
        GSeD15.Margin = New System.Windows.Forms.Padding(0)
        GSeD15.MaximumSize = New System.Drawing.Size(40, 22)
        GSeD15.MinimumSize = New System.Drawing.Size(40, 22)
        GSeD15.Name = "GSeD15"
        GSeD15.Size = New System.Drawing.Size(40, 22)
        GSeD15.TabIndex = 31
        GSeD15.Text = "17,34"
        GSeD15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeD14
        '
        GSeD14.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeD14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeD14.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeD14.Location = New System.Drawing.Point(38, 346)
        GSeD14.Margin = New System.Windows.Forms.Padding(0)
        GSeD14.MaximumSize = New System.Drawing.Size(40, 22)
        GSeD14.MinimumSize = New System.Drawing.Size(40, 22)
        GSeD14.Name = "GSeD14"
        GSeD14.Size = New System.Drawing.Size(40, 22)
        GSeD14.TabIndex = 30
        GSeD14.Text = "17,34"
        GSeD14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeD13
        '
        GSeD13.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeD13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeD13.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeD13.Location = New System.Drawing.Point(38, 321)
        GSeD13.Margin = New System.Windows.Forms.Padding(0)
        GSeD13.MaximumSize = New System.Drawing.Size(40, 22)
        GSeD13.MinimumSize = New System.Drawing.Size(40, 22)
        GSeD13.Name = "GSeD13"
        GSeD13.Size = New System.Drawing.Size(40, 22)
        GSeD13.TabIndex = 29
        GSeD13.Text = "17,34"
        GSeD13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeD12
        '
        GSeD12.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeD12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeD12.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeD12.Location = New System.Drawing.Point(38, 296)
        GSeD12.Margin = New System.Windows.Forms.Padding(0)
        GSeD12.MaximumSize = New System.Drawing.Size(40, 22)
        GSeD12.MinimumSize = New System.Drawing.Size(40, 22)
        GSeD12.Name = "GSeD12"
        GSeD12.Size = New System.Drawing.Size(40, 22)
        GSeD12.TabIndex = 28
        GSeD12.Text = "17,34"
        GSeD12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeD11
        '
        GSeD11.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeD11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeD11.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeD11.Location = New System.Drawing.Point(38, 271)
        GSeD11.Margin = New System.Windows.Forms.Padding(0)
        GSeD11.MaximumSize = New System.Drawing.Size(40, 22)
        GSeD11.MinimumSize = New System.Drawing.Size(40, 22)
        GSeD11.Name = "GSeD11"
        GSeD11.Size = New System.Drawing.Size(40, 22)
        GSeD11.TabIndex = 27
        GSeD11.Text = "17,34"
        GSeD11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeD10
        '
        GSeD10.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeD10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeD10.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeD10.Location = New System.Drawing.Point(38, 246)
        GSeD10.Margin = New System.Windows.Forms.Padding(0)
        GSeD10.MaximumSize = New System.Drawing.Size(40, 22)
        GSeD10.MinimumSize = New System.Drawing.Size(40, 22)
        GSeD10.Name = "GSeD10"
        GSeD10.Size = New System.Drawing.Size(40, 22)
        GSeD10.TabIndex = 26
        GSeD10.Text = "17,34"
        GSeD10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeD09
        '
        GSeD09.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeD09.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeD09.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeD09.Location = New System.Drawing.Point(38, 221)
        GSeD09.Margin = New System.Windows.Forms.Padding(0)
        GSeD09.MaximumSize = New System.Drawing.Size(40, 22)
        GSeD09.MinimumSize = New System.Drawing.Size(40, 22)
        GSeD09.Name = "GSeD09"
        GSeD09.Size = New System.Drawing.Size(40, 22)
        GSeD09.TabIndex = 25
        GSeD09.Text = "17,34"
        GSeD09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeD08
        '
        GSeD08.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeD08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeD08.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeD08.Location = New System.Drawing.Point(38, 196)
        GSeD08.Margin = New System.Windows.Forms.Padding(0)
        GSeD08.MaximumSize = New System.Drawing.Size(40, 22)
        GSeD08.MinimumSize = New System.Drawing.Size(40, 22)
        GSeD08.Name = "GSeD08"
        GSeD08.Size = New System.Drawing.Size(40, 22)
        GSeD08.TabIndex = 24
        GSeD08.Text = "17,34"
        GSeD08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeD07
        '
        GSeD07.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeD07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeD07.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeD07.Location = New System.Drawing.Point(38, 171)
        GSeD07.Margin = New System.Windows.Forms.Padding(0)
        GSeD07.MaximumSize = New System.Drawing.Size(40, 22)
        GSeD07.MinimumSize = New System.Drawing.Size(40, 22)
        GSeD07.Name = "GSeD07"
        GSeD07.Size = New System.Drawing.Size(40, 22)
        GSeD07.TabIndex = 23
        GSeD07.Text = "17,34"
        GSeD07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeD06
        '
        GSeD06.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeD06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeD06.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeD06.Location = New System.Drawing.Point(38, 146)
        GSeD06.Margin = New System.Windows.Forms.Padding(0)
        GSeD06.MaximumSize = New System.Drawing.Size(40, 22)
        GSeD06.MinimumSize = New System.Drawing.Size(40, 22)
        GSeD06.Name = "GSeD06"
        GSeD06.Size = New System.Drawing.Size(40, 22)
        GSeD06.TabIndex = 22
        GSeD06.Text = "17,34"
        GSeD06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeD05
        '
        GSeD05.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeD05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeD05.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeD05.Location = New System.Drawing.Point(38, 121)
        GSeD05.Margin = New System.Windows.Forms.Padding(0)
        GSeD05.MaximumSize = New System.Drawing.Size(40, 22)
        GSeD05.MinimumSize = New System.Drawing.Size(40, 22)
        GSeD05.Name = "GSeD05"
        GSeD05.Size = New System.Drawing.Size(40, 22)
        GSeD05.TabIndex = 21
        GSeD05.Text = "17,34"
        GSeD05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeD04
        '
        GSeD04.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeD04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeD04.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeD04.Location = New System.Drawing.Point(38, 96)
        GSeD04.Margin = New System.Windows.Forms.Padding(0)
        GSeD04.MaximumSize = New System.Drawing.Size(40, 22)
        GSeD04.MinimumSize = New System.Drawing.Size(40, 22)
        GSeD04.Name = "GSeD04"
        GSeD04.Size = New System.Drawing.Size(40, 22)
        GSeD04.TabIndex = 20
        GSeD04.Text = "17,34"
        GSeD04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeD03
        '
        GSeD03.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeD03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeD03.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeD03.Location = New System.Drawing.Point(38, 71)
        GSeD03.Margin = New System.Windows.Forms.Padding(0)
        GSeD03.MaximumSize = New System.Drawing.Size(40, 22)
        GSeD03.MinimumSize = New System.Drawing.Size(40, 22)
        GSeD03.Name = "GSeD03"
        GSeD03.Size = New System.Drawing.Size(40, 22)
        GSeD03.TabIndex = 19
        GSeD03.Text = "17,34"
        GSeD03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeD02
        '
        GSeD02.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeD02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeD02.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeD02.Location = New System.Drawing.Point(38, 46)
        GSeD02.Margin = New System.Windows.Forms.Padding(0)
        GSeD02.MaximumSize = New System.Drawing.Size(40, 22)
        GSeD02.MinimumSize = New System.Drawing.Size(40, 22)
        GSeD02.Name = "GSeD02"
        GSeD02.Size = New System.Drawing.Size(40, 22)
        GSeD02.TabIndex = 18
        GSeD02.Text = "17,34"
        GSeD02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeT16
        '
        GSeT16.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeT16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeT16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeT16.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeT16.Image = My.Resources.GSeTu
        GSeT16.Location = New System.Drawing.Point(5, 396)
        GSeT16.Margin = New System.Windows.Forms.Padding(0)
        GSeT16.MaximumSize = New System.Drawing.Size(30, 22)
        GSeT16.MinimumSize = New System.Drawing.Size(30, 22)
        GSeT16.Name = "GSeT16"
        GSeT16.Size = New System.Drawing.Size(30, 22)
        GSeT16.TabIndex = 17
        GSeT16.Text = "16"
        GSeT16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeT15
        '
        GSeT15.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeT15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeT15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeT15.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeT15.Image = My.Resources.GSeTu
        GSeT15.Location = New System.Drawing.Point(5, 371)
        GSeT15.Margin = New System.Windows.Forms.Padding(0)
        GSeT15.MaximumSize = New System.Drawing.Size(30, 22)
        GSeT15.MinimumSize = New System.Drawing.Size(30, 22)
        GSeT15.Name = "GSeT15"
        GSeT15.Size = New System.Drawing.Size(30, 22)
        GSeT15.TabIndex = 16
        GSeT15.Text = "15"
        GSeT15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeT14
        '
        GSeT14.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeT14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeT14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeT14.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeT14.Image = My.Resources.GSeTu
        GSeT14.Location = New System.Drawing.Point(5, 346)
        GSeT14.Margin = New System.Windows.Forms.Padding(0)
        GSeT14.MaximumSize = New System.Drawing.Size(30, 22)
        GSeT14.MinimumSize = New System.Drawing.Size(30, 22)
        GSeT14.Name = "GSeT14"
        GSeT14.Size = New System.Drawing.Size(30, 22)
        GSeT14.TabIndex = 15
        GSeT14.Text = "14"
        GSeT14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeT13
        '
        GSeT13.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeT13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeT13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeT13.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeT13.Image = My.Resources.GSeTu
        GSeT13.Location = New System.Drawing.Point(5, 321)
        GSeT13.Margin = New System.Windows.Forms.Padding(0)
        GSeT13.MaximumSize = New System.Drawing.Size(30, 22)
        GSeT13.MinimumSize = New System.Drawing.Size(30, 22)
        GSeT13.Name = "GSeT13"
        GSeT13.Size = New System.Drawing.Size(30, 22)
        GSeT13.TabIndex = 14
        GSeT13.Text = "13"
        GSeT13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeT12
        '
        GSeT12.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeT12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeT12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeT12.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeT12.Image = My.Resources.GSeTu
        GSeT12.Location = New System.Drawing.Point(5, 296)
        GSeT12.Margin = New System.Windows.Forms.Padding(0)
        GSeT12.MaximumSize = New System.Drawing.Size(30, 22)
        GSeT12.MinimumSize = New System.Drawing.Size(30, 22)
        GSeT12.Name = "GSeT12"
        GSeT12.Size = New System.Drawing.Size(30, 22)
        GSeT12.TabIndex = 13
        GSeT12.Text = "12"
        GSeT12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeT11
        '
        GSeT11.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeT11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeT11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeT11.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeT11.Image = My.Resources.GSeTu
        GSeT11.Location = New System.Drawing.Point(5, 271)
        GSeT11.Margin = New System.Windows.Forms.Padding(0)
        GSeT11.MaximumSize = New System.Drawing.Size(30, 22)
        GSeT11.MinimumSize = New System.Drawing.Size(30, 22)
        GSeT11.Name = "GSeT11"
        GSeT11.Size = New System.Drawing.Size(30, 22)
        GSeT11.TabIndex = 12
        GSeT11.Text = "11"
        GSeT11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeT10
        '
        GSeT10.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeT10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeT10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeT10.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeT10.Image = My.Resources.GSeTu
        GSeT10.Location = New System.Drawing.Point(5, 246)
        GSeT10.Margin = New System.Windows.Forms.Padding(0)
        GSeT10.MaximumSize = New System.Drawing.Size(30, 22)
        GSeT10.MinimumSize = New System.Drawing.Size(30, 22)
        GSeT10.Name = "GSeT10"
        GSeT10.Size = New System.Drawing.Size(30, 22)
        GSeT10.TabIndex = 11
        GSeT10.Text = "10"
        GSeT10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeT09
        '
        GSeT09.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeT09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeT09.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeT09.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeT09.Image = My.Resources.GSeTu
        GSeT09.Location = New System.Drawing.Point(5, 221)
        GSeT09.Margin = New System.Windows.Forms.Padding(0)
        GSeT09.MaximumSize = New System.Drawing.Size(30, 22)
        GSeT09.MinimumSize = New System.Drawing.Size(30, 22)
        GSeT09.Name = "GSeT09"
        GSeT09.Size = New System.Drawing.Size(30, 22)
        GSeT09.TabIndex = 7
        GSeT09.Text = "9"
        GSeT09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeT08
        '
        GSeT08.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeT08.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeT08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeT08.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeT08.Image = My.Resources.GSeTu
        GSeT08.Location = New System.Drawing.Point(5, 196)
        GSeT08.Margin = New System.Windows.Forms.Padding(0)
        GSeT08.MaximumSize = New System.Drawing.Size(30, 22)
        GSeT08.MinimumSize = New System.Drawing.Size(30, 22)
        GSeT08.Name = "GSeT08"
        GSeT08.Size = New System.Drawing.Size(30, 22)
        GSeT08.TabIndex = 10
        GSeT08.Text = "8"
        GSeT08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeT07
        '
        GSeT07.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeT07.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeT07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeT07.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeT07.Image = My.Resources.GSeTu
        GSeT07.Location = New System.Drawing.Point(5, 171)
        GSeT07.Margin = New System.Windows.Forms.Padding(0)
        GSeT07.MaximumSize = New System.Drawing.Size(30, 22)
        GSeT07.MinimumSize = New System.Drawing.Size(30, 22)
        GSeT07.Name = "GSeT07"
        GSeT07.Size = New System.Drawing.Size(30, 22)
        GSeT07.TabIndex = 9
        GSeT07.Text = "7"
        GSeT07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeT06
        '
        GSeT06.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeT06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeT06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeT06.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeT06.Image = My.Resources.GSeTu
        GSeT06.Location = New System.Drawing.Point(5, 146)
        GSeT06.Margin = New System.Windows.Forms.Padding(0)
        GSeT06.MaximumSize = New System.Drawing.Size(30, 22)
        GSeT06.MinimumSize = New System.Drawing.Size(30, 22)
        GSeT06.Name = "GSeT06"
        GSeT06.Size = New System.Drawing.Size(30, 22)
        GSeT06.TabIndex = 8
        GSeT06.Text = "6"
        GSeT06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeT05
        '
        GSeT05.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeT05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeT05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeT05.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeT05.Image = My.Resources.GSeTu
        GSeT05.Location = New System.Drawing.Point(5, 121)
        GSeT05.Margin = New System.Windows.Forms.Padding(0)
        GSeT05.MaximumSize = New System.Drawing.Size(30, 22)
        GSeT05.MinimumSize = New System.Drawing.Size(30, 22)
        GSeT05.Name = "GSeT05"
        GSeT05.Size = New System.Drawing.Size(30, 22)
        GSeT05.TabIndex = 7
        GSeT05.Text = "5"
        GSeT05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeT04
        '
        GSeT04.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeT04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeT04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeT04.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeT04.Image = My.Resources.GSeTu
        GSeT04.Location = New System.Drawing.Point(5, 96)
        GSeT04.Margin = New System.Windows.Forms.Padding(0)
        GSeT04.MaximumSize = New System.Drawing.Size(30, 22)
        GSeT04.MinimumSize = New System.Drawing.Size(30, 22)
        GSeT04.Name = "GSeT04"
        GSeT04.Size = New System.Drawing.Size(30, 22)
        GSeT04.TabIndex = 6
        GSeT04.Text = "4"
        GSeT04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeT03
        '
        GSeT03.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeT03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeT03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeT03.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeT03.Image = My.Resources.GSeTu
        GSeT03.Location = New System.Drawing.Point(5, 71)
        GSeT03.Margin = New System.Windows.Forms.Padding(0)
        GSeT03.MaximumSize = New System.Drawing.Size(30, 22)
        GSeT03.MinimumSize = New System.Drawing.Size(30, 22)
        GSeT03.Name = "GSeT03"
        GSeT03.Size = New System.Drawing.Size(30, 22)
        GSeT03.TabIndex = 5
        GSeT03.Text = "3"
        GSeT03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeT02
        '
        GSeT02.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeT02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeT02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeT02.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeT02.Image = My.Resources.GSeTu
        GSeT02.Location = New System.Drawing.Point(5, 46)
        GSeT02.Margin = New System.Windows.Forms.Padding(0)
        GSeT02.MaximumSize = New System.Drawing.Size(30, 22)
        GSeT02.MinimumSize = New System.Drawing.Size(30, 22)
        GSeT02.Name = "GSeT02"
        GSeT02.Size = New System.Drawing.Size(30, 22)
        GSeT02.TabIndex = 4
        GSeT02.Text = "2"
        GSeT02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeD01
        '
        GSeD01.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeD01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeD01.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeD01.Location = New System.Drawing.Point(38, 21)
        GSeD01.Margin = New System.Windows.Forms.Padding(0)
        GSeD01.MaximumSize = New System.Drawing.Size(40, 22)
        GSeD01.MinimumSize = New System.Drawing.Size(40, 22)
        GSeD01.Name = "GSeD01"
        GSeD01.Size = New System.Drawing.Size(40, 22)
        GSeD01.TabIndex = 4
        GSeD01.Text = "99,99"
        GSeD01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeT00
        '
        GSeT00.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeT00.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeT00.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeT00.Location = New System.Drawing.Point(3, 1)
        GSeT00.Margin = New System.Windows.Forms.Padding(0)
        GSeT00.MaximumSize = New System.Drawing.Size(77, 16)
        GSeT00.MinimumSize = New System.Drawing.Size(75, 16)
        GSeT00.Name = "GSeT00"
        GSeT00.Size = New System.Drawing.Size(77, 16)
        GSeT00.TabIndex = 4
        GSeT00.Text = "Trade   Diff.i.%"
        GSeT00.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GSeT01
        '
        GSeT01.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GSeT01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeT01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GSeT01.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSeT01.Image = My.Resources.GSeTu
        GSeT01.Location = New System.Drawing.Point(5, 21)
        GSeT01.Margin = New System.Windows.Forms.Padding(0)
        GSeT01.MaximumSize = New System.Drawing.Size(30, 22)
        GSeT01.MinimumSize = New System.Drawing.Size(30, 22)
        GSeT01.Name = "GSeT01"
        GSeT01.Size = New System.Drawing.Size(30, 22)
        GSeT01.TabIndex = 3
        GSeT01.Text = "1"
        GSeT01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeP5
        '
        GSeP5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        GSeP5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GSeP5.Controls.Add(GP5Tb2)
        GSeP5.Controls.Add(GP5Tb1)
        GSeP5.Controls.Add(GP5L9)
        GSeP5.Controls.Add(GP5L8)
        GSeP5.Controls.Add(GP5B3)
        GSeP5.Controls.Add(GP5L7)
        GSeP5.Controls.Add(GP5B2)
        GSeP5.Controls.Add(GP5L6)
        GSeP5.Controls.Add(GP5L5)
        GSeP5.Controls.Add(GP5L4)
        GSeP5.Controls.Add(GP5B1)
        GSeP5.Controls.Add(GP5L3)
        GSeP5.Controls.Add(GP5L2)
        GSeP5.Controls.Add(GP5L1)
        GSeP5.Location = New System.Drawing.Point(978, 19)
        GSeP5.Margin = New System.Windows.Forms.Padding(0)
        GSeP5.MaximumSize = New System.Drawing.Size(138, 166)
        GSeP5.MinimumSize = New System.Drawing.Size(138, 166)
        GSeP5.Name = "GSeP5"
        GSeP5.Size = New System.Drawing.Size(138, 166)
        GSeP5.TabIndex = 4
        '
        'GP5Tb2
        '
        GP5Tb2.AllowDrop = True
        GP5Tb2.BackColor = System.Drawing.Color.FromArgb(213, 239, 255)
        GP5Tb2.BorderStyle = System.Windows.Forms.BorderStyle.None
        GP5Tb2.Cursor = System.Windows.Forms.Cursors.Default
        GP5Tb2.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP5Tb2.Location = New System.Drawing.Point(71, 144)
        GP5Tb2.Margin = New System.Windows.Forms.Padding(0)
        GP5Tb2.MaximumSize = New System.Drawing.Size(58, 14)
        GP5Tb2.MaxLength = 10
        GP5Tb2.MinimumSize = New System.Drawing.Size(58, 14)
        GP5Tb2.Name = "GP5Tb2"
        GP5Tb2.Size = New System.Drawing.Size(58, 13)
        GP5Tb2.TabIndex = 2
        GP5Tb2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GP5Tb1
        '
        GP5Tb1.AllowDrop = True
        GP5Tb1.BackColor = System.Drawing.Color.FromArgb(213, 239, 255)
        GP5Tb1.BorderStyle = System.Windows.Forms.BorderStyle.None
        GP5Tb1.Cursor = System.Windows.Forms.Cursors.Default
        GP5Tb1.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP5Tb1.Location = New System.Drawing.Point(6, 144)
        GP5Tb1.Margin = New System.Windows.Forms.Padding(0)
        GP5Tb1.MaximumSize = New System.Drawing.Size(58, 14)
        GP5Tb1.MaxLength = 10
        GP5Tb1.MinimumSize = New System.Drawing.Size(58, 14)
        GP5Tb1.Name = "GP5Tb1"
        GP5Tb1.Size = New System.Drawing.Size(58, 13)
        GP5Tb1.TabIndex = 1
        GP5Tb1.Text = "125478,33"
        GP5Tb1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GP5L9
        '
        GP5L9.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP5L9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP5L9.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP5L9.Location = New System.Drawing.Point(5, 128)
        GP5L9.Margin = New System.Windows.Forms.Padding(0)
        GP5L9.MaximumSize = New System.Drawing.Size(130, 14)
        GP5L9.MinimumSize = New System.Drawing.Size(130, 14)
        GP5L9.Name = "GP5L9"
        GP5L9.Size = New System.Drawing.Size(130, 14)
        GP5L9.TabIndex = 167
        GP5L9.Text = "Orj.Marke 1  Orj.Marke 2"
        GP5L9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP5L8
        '
        GP5L8.AutoSize = True
        GP5L8.BackColor = System.Drawing.Color.FromArgb(0, 216, 228, 248)
        GP5L8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP5L8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GP5L8.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP5L8.Image = My.Resources.C4BhlFbr
        GP5L8.Location = New System.Drawing.Point(7, 123)
        GP5L8.MaximumSize = New System.Drawing.Size(122, 3)
        GP5L8.MinimumSize = New System.Drawing.Size(122, 3)
        GP5L8.Name = "GP5L8"
        GP5L8.Size = New System.Drawing.Size(122, 3)
        GP5L8.TabIndex = 166
        GP5L8.Text = "  "
        GP5L8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP5B3
        '
        GP5B3.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP5B3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP5B3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP5B3.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP5B3.Image = My.Resources.GSeGi
        GP5B3.Location = New System.Drawing.Point(100, 94)
        GP5B3.Margin = New System.Windows.Forms.Padding(0)
        GP5B3.MaximumSize = New System.Drawing.Size(30, 22)
        GP5B3.MinimumSize = New System.Drawing.Size(30, 22)
        GP5B3.Name = "GP5B3"
        GP5B3.Size = New System.Drawing.Size(30, 22)
        GP5B3.TabIndex = 26
        GP5B3.Text = "Det."
        GP5B3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP5L7
        '
        GP5L7.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP5L7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP5L7.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP5L7.Location = New System.Drawing.Point(4, 92)
        GP5L7.Margin = New System.Windows.Forms.Padding(0)
        GP5L7.MaximumSize = New System.Drawing.Size(130, 26)
        GP5L7.MinimumSize = New System.Drawing.Size(92, 26)
        GP5L7.Name = "GP5L7"
        GP5L7.Size = New System.Drawing.Size(92, 26)
        GP5L7.TabIndex = 24
        GP5L7.Text = "Volatilität u. Aus-" & vbCrLf & "lenkung. Details:"
        '
        'GP5B2
        '
        GP5B2.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP5B2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP5B2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP5B2.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP5B2.Image = My.Resources.GSeGi
        GP5B2.Location = New System.Drawing.Point(100, 68)
        GP5B2.Margin = New System.Windows.Forms.Padding(0)
        GP5B2.MaximumSize = New System.Drawing.Size(30, 22)
        GP5B2.MinimumSize = New System.Drawing.Size(30, 22)
        GP5B2.Name = "GP5B2"
        GP5B2.Size = New System.Drawing.Size(30, 22)
        GP5B2.TabIndex = 22
        GP5B2.Text = "Ausl"
        GP5B2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP5L6
        '
        GP5L6.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP5L6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP5L6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP5L6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP5L6.Location = New System.Drawing.Point(45, 69)
        GP5L6.Margin = New System.Windows.Forms.Padding(0)
        GP5L6.MaximumSize = New System.Drawing.Size(50, 20)
        GP5L6.MinimumSize = New System.Drawing.Size(50, 20)
        GP5L6.Name = "GP5L6"
        GP5L6.Size = New System.Drawing.Size(50, 20)
        GP5L6.TabIndex = 25
        GP5L6.Text = "+ -36,2%"
        GP5L6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP5L5
        '
        GP5L5.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP5L5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP5L5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP5L5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP5L5.Location = New System.Drawing.Point(6, 69)
        GP5L5.Margin = New System.Windows.Forms.Padding(0)
        GP5L5.MaximumSize = New System.Drawing.Size(35, 20)
        GP5L5.MinimumSize = New System.Drawing.Size(35, 20)
        GP5L5.Name = "GP5L5"
        GP5L5.Size = New System.Drawing.Size(35, 20)
        GP5L5.TabIndex = 24
        GP5L5.Text = "3659"
        GP5L5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP5L4
        '
        GP5L4.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP5L4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP5L4.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP5L4.Location = New System.Drawing.Point(3, 53)
        GP5L4.Margin = New System.Windows.Forms.Padding(0)
        GP5L4.MaximumSize = New System.Drawing.Size(130, 15)
        GP5L4.MinimumSize = New System.Drawing.Size(130, 15)
        GP5L4.Name = "GP5L4"
        GP5L4.Size = New System.Drawing.Size(130, 15)
        GP5L4.TabIndex = 23
        GP5L4.Text = "Tage Auslenkung show"
        GP5L4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP5B1
        '
        GP5B1.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP5B1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP5B1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP5B1.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP5B1.Image = My.Resources.GSeGi
        GP5B1.Location = New System.Drawing.Point(100, 30)
        GP5B1.Margin = New System.Windows.Forms.Padding(0)
        GP5B1.MaximumSize = New System.Drawing.Size(30, 22)
        GP5B1.MinimumSize = New System.Drawing.Size(30, 22)
        GP5B1.Name = "GP5B1"
        GP5B1.Size = New System.Drawing.Size(30, 22)
        GP5B1.TabIndex = 21
        GP5B1.Text = "Dev"
        GP5B1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP5L3
        '
        GP5L3.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP5L3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP5L3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP5L3.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP5L3.Location = New System.Drawing.Point(45, 31)
        GP5L3.Margin = New System.Windows.Forms.Padding(0)
        GP5L3.MaximumSize = New System.Drawing.Size(50, 20)
        GP5L3.MinimumSize = New System.Drawing.Size(50, 20)
        GP5L3.Name = "GP5L3"
        GP5L3.Size = New System.Drawing.Size(50, 20)
        GP5L3.TabIndex = 6
        GP5L3.Text = "836,25%"
        GP5L3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP5L2
        '
        GP5L2.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        GP5L2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GP5L2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP5L2.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP5L2.Location = New System.Drawing.Point(5, 31)
        GP5L2.Margin = New System.Windows.Forms.Padding(0)
        GP5L2.MaximumSize = New System.Drawing.Size(35, 20)
        GP5L2.MinimumSize = New System.Drawing.Size(35, 20)
        GP5L2.Name = "GP5L2"
        GP5L2.Size = New System.Drawing.Size(35, 20)
        GP5L2.TabIndex = 5
        GP5L2.Text = "3659"
        GP5L2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GP5L1
        '
        GP5L1.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        GP5L1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        GP5L1.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GP5L1.Location = New System.Drawing.Point(3, 1)
        GP5L1.Margin = New System.Windows.Forms.Padding(0)
        GP5L1.MaximumSize = New System.Drawing.Size(130, 28)
        GP5L1.MinimumSize = New System.Drawing.Size(130, 28)
        GP5L1.Name = "GP5L1"
        GP5L1.Size = New System.Drawing.Size(130, 28)
        GP5L1.TabIndex = 22
        GP5L1.Text = "Volatilität u. Auslenkung:" & vbCrLf & "Tage   hist.Vola    show"
        GP5L1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSeP1
        '
        GSeP1.BackColor = System.Drawing.Color.FromArgb(184, 209, 247)
        GSeP1.BackgroundImage = My.Resources.GMinomacl
        GSeP1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        GSeP1.Controls.Add(GSP1Mi)
        GSeP1.Controls.Add(GSP1No)
        GSeP1.Controls.Add(GSP1Ma)
        GSeP1.Controls.Add(GSP1Cl)
        GSeP1.Location = New System.Drawing.Point(978, 0)
        GSeP1.Margin = New System.Windows.Forms.Padding(0)
        GSeP1.MaximumSize = New System.Drawing.Size(142, 16)
        GSeP1.MinimumSize = New System.Drawing.Size(142, 16)
        GSeP1.Name = "GSeP1"
        GSeP1.Size = New System.Drawing.Size(142, 16)
        GSeP1.TabIndex = 0
        '
        'GSP1Mi
        '
        GSP1Mi.AutoSize = True
        GSP1Mi.BackColor = System.Drawing.Color.FromArgb(0, 103, 241)
        GSP1Mi.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        GSP1Mi.Image = My.Resources.M2
        GSP1Mi.Location = New System.Drawing.Point(4, 0)
        GSP1Mi.MaximumSize = New System.Drawing.Size(32, 14)
        GSP1Mi.MinimumSize = New System.Drawing.Size(32, 14)
        GSP1Mi.Name = "GSP1Mi"
        GSP1Mi.Size = New System.Drawing.Size(32, 14)
        GSP1Mi.TabIndex = 2
        GSP1Mi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSP1No
        '
        GSP1No.AutoSize = True
        GSP1No.BackColor = System.Drawing.Color.FromArgb(0, 103, 241)
        GSP1No.Image = My.Resources.Nnormn
        GSP1No.Location = New System.Drawing.Point(37, 0)
        GSP1No.MaximumSize = New System.Drawing.Size(32, 14)
        GSP1No.MinimumSize = New System.Drawing.Size(32, 14)
        GSP1No.Name = "GSP1No"
        GSP1No.Size = New System.Drawing.Size(32, 14)
        GSP1No.TabIndex = 3
        GSP1No.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSP1Ma
        '
        GSP1Ma.AutoSize = True
        GSP1Ma.BackColor = System.Drawing.Color.FromArgb(0, 103, 241)
        GSP1Ma.Image = My.Resources.Nmaxn
        GSP1Ma.Location = New System.Drawing.Point(70, 0)
        GSP1Ma.MaximumSize = New System.Drawing.Size(32, 14)
        GSP1Ma.MinimumSize = New System.Drawing.Size(32, 14)
        GSP1Ma.Name = "GSP1Ma"
        GSP1Ma.Size = New System.Drawing.Size(32, 14)
        GSP1Ma.TabIndex = 4
        GSP1Ma.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSP1Cl
        '
        GSP1Cl.AutoSize = True
        GSP1Cl.BackColor = System.Drawing.Color.FromArgb(0, 103, 241)
        GSP1Cl.Image = My.Resources.C2
        GSP1Cl.Location = New System.Drawing.Point(103, 0)
        GSP1Cl.MaximumSize = New System.Drawing.Size(32, 14)
        GSP1Cl.MinimumSize = New System.Drawing.Size(32, 14)
        GSP1Cl.Name = "GSP1Cl"
        GSP1Cl.Size = New System.Drawing.Size(32, 14)
        GSP1Cl.TabIndex = 1
        GSP1Cl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GSentw
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        ClientSize = New System.Drawing.Size(1116, 706)
        ControlBox = False
        Me.Controls.Add(GrFld)
        Me.Controls.Add(GSeP9)
        Me.Controls.Add(GSeP8)
        Me.Controls.Add(GSeP7)
        Me.Controls.Add(GSeP6)
        Me.Controls.Add(GSeP5)
        Me.Controls.Add(GSeP4)
        Me.Controls.Add(GSeP3)
        Me.Controls.Add(GSeP2)
        Me.Controls.Add(GSeP1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        MinimumSize = New System.Drawing.Size(520, 400)
        Me.Name = "GSentw"
        Text = "GSentw"
        TransparencyKey = System.Drawing.Color.FromArgb(139, 136, 117)
        GSeP6.ResumeLayout(False)
        GSeP7.ResumeLayout(False)
        GSeP8.ResumeLayout(False)
        GSeP8.PerformLayout()
        GSeP9.ResumeLayout(False)
        GSeP9.PerformLayout()
        GSeP4.ResumeLayout(False)
        GSeP3.ResumeLayout(False)
        GSeP2.ResumeLayout(False)
        GSeP5.ResumeLayout(False)
        GSeP5.PerformLayout()
        GSeP1.ResumeLayout(False)
        GSeP1.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents THFSt As System.Windows.Forms.Timer
    Friend WithEvents GSeP6 As System.Windows.Forms.Panel
    Friend WithEvents GP6B4 As System.Windows.Forms.Label
    Friend WithEvents GP6B1 As System.Windows.Forms.Label
    Friend WithEvents GP6B3 As System.Windows.Forms.Label
    Friend WithEvents GP6B2 As System.Windows.Forms.Label
    Friend WithEvents GSeP7 As System.Windows.Forms.Panel
    Friend WithEvents GP7L15 As System.Windows.Forms.Label
    Friend WithEvents GP7L14 As System.Windows.Forms.Label
    Friend WithEvents GP7SL3 As System.Windows.Forms.Label
    Friend WithEvents GP7SL2 As System.Windows.Forms.Label
    Friend WithEvents GP7B4 As System.Windows.Forms.Label
    Friend WithEvents GP7B2 As System.Windows.Forms.Label
    Friend WithEvents GP7B3 As System.Windows.Forms.Label
    Friend WithEvents GP7B1 As System.Windows.Forms.Label
    Friend WithEvents GP7L10 As System.Windows.Forms.Label
    Friend WithEvents GP7L8 As System.Windows.Forms.Label
    Friend WithEvents GP7L12 As System.Windows.Forms.Label
    Friend WithEvents GP7L9 As System.Windows.Forms.Label
    Friend WithEvents GP7S3 As System.Windows.Forms.VScrollBar
    Friend WithEvents GP7S2 As System.Windows.Forms.VScrollBar
    Friend WithEvents GP7SL1 As System.Windows.Forms.Label
    Friend WithEvents GP7L7 As System.Windows.Forms.Label
    Friend WithEvents GP7S1 As System.Windows.Forms.VScrollBar
    Friend WithEvents GP7L6 As System.Windows.Forms.Label
    Friend WithEvents GP7L5 As System.Windows.Forms.Label
    Friend WithEvents GP7L4 As System.Windows.Forms.Label
    Friend WithEvents GP7L1 As System.Windows.Forms.Label
    Friend WithEvents GP7L3 As System.Windows.Forms.Label
    Friend WithEvents GP7L2 As System.Windows.Forms.Label
    Friend WithEvents GSeP8 As System.Windows.Forms.Panel
    Friend WithEvents GP8LF2 As System.Windows.Forms.Label
    Friend WithEvents GP8L5 As System.Windows.Forms.Label
    Friend WithEvents GP8L4 As System.Windows.Forms.Label
    Friend WithEvents GP8L2 As System.Windows.Forms.Label
    Friend WithEvents GP8L3 As System.Windows.Forms.Label
    Friend WithEvents GP8S1 As System.Windows.Forms.VScrollBar
    Friend WithEvents GP8L1 As System.Windows.Forms.Label
    Friend WithEvents GP8LF1 As System.Windows.Forms.Label
    Friend WithEvents GSeP9 As System.Windows.Forms.Panel
    Friend WithEvents GSeMf1 As System.Windows.Forms.Timer
    Friend WithEvents GP9TMov As System.Windows.Forms.Timer
    Friend WithEvents GP9LHdg As System.Windows.Forms.Label
    Friend WithEvents GP9TVAR As System.Windows.Forms.TextBox
    Friend WithEvents GP9BVAR As System.Windows.Forms.Label
    Friend WithEvents GP9LWb As System.Windows.Forms.Label
    Friend WithEvents GP9BWb As System.Windows.Forms.Label
    Friend WithEvents GP9LGr As System.Windows.Forms.Label
    Friend WithEvents GP9BGr As System.Windows.Forms.Label
    Friend WithEvents GP9LNDivT As System.Windows.Forms.Label
    Friend WithEvents GP9LDivV As System.Windows.Forms.Label
    Friend WithEvents GP9LDiv As System.Windows.Forms.Label
    Friend WithEvents GP9BDiv As System.Windows.Forms.Label
    Friend WithEvents LHlpUst As System.Windows.Forms.Label
    Friend WithEvents GP9BnO As System.Windows.Forms.Label
    Friend WithEvents GP9LHi As System.Windows.Forms.Label
    Friend WithEvents GP9Hiup As System.Windows.Forms.Label
    Friend WithEvents GP9Hidn As System.Windows.Forms.Label
    Friend WithEvents GP9LDh As System.Windows.Forms.Label
    Friend WithEvents GP9BDh As System.Windows.Forms.Label
    Friend WithEvents GP9LVtg As System.Windows.Forms.Label
    Friend WithEvents GP9BVtg As System.Windows.Forms.Label
    Friend WithEvents GP9LStepr As System.Windows.Forms.Label
    Friend WithEvents GP9BDAe As System.Windows.Forms.Label
    Friend WithEvents GP9Stwg As System.Windows.Forms.Label
    Friend WithEvents GP9Stup As System.Windows.Forms.Label
    Friend WithEvents GP9Stdn As System.Windows.Forms.Label
    Friend WithEvents GP9BDld As System.Windows.Forms.Label
    Friend WithEvents GP9BSmsm As System.Windows.Forms.Label
    Friend WithEvents GP9BStIm As System.Windows.Forms.Label
    Friend WithEvents GP9BCopy As System.Windows.Forms.Label
    Friend WithEvents GP9BAW As System.Windows.Forms.Label
    Friend WithEvents GP9BSnl As System.Windows.Forms.Label
    Friend WithEvents GP9BSns As System.Windows.Forms.Label
    Friend WithEvents GP9BVtf As System.Windows.Forms.Label
    Friend WithEvents GP9BAS As System.Windows.Forms.Label
    Friend WithEvents GP9BArb As System.Windows.Forms.Label
    Friend WithEvents GP9BSml As System.Windows.Forms.Label
    Friend WithEvents GP9BMov As System.Windows.Forms.Label
    Friend WithEvents GP9BAPI As System.Windows.Forms.Label
    Friend WithEvents GP9BSM As System.Windows.Forms.Label
    Friend WithEvents GP9BGZk As System.Windows.Forms.Label
    Friend WithEvents GP9BGZg As System.Windows.Forms.Label
    Friend WithEvents GP9BGd As System.Windows.Forms.Label
    Friend WithEvents GP9Tb1 As System.Windows.Forms.TextBox
    Friend WithEvents GP9Kann As System.Windows.Forms.Label
    Friend WithEvents GP9Info As System.Windows.Forms.Label
    Friend WithEvents GP9BBer As System.Windows.Forms.Label
    Friend WithEvents GP9LVf As System.Windows.Forms.Label
    Friend WithEvents GP9EVf As System.Windows.Forms.Label
    Friend WithEvents GP9EE As System.Windows.Forms.Label
    Friend WithEvents GP9LE As System.Windows.Forms.Label
    Friend WithEvents GP9BLVf As System.Windows.Forms.Label
    Friend WithEvents GP9Z2 As System.Windows.Forms.Label
    Friend WithEvents GP9BEVf As System.Windows.Forms.Label
    Friend WithEvents GP9LRz As System.Windows.Forms.Label
    Friend WithEvents GP9BEE As System.Windows.Forms.Label
    Friend WithEvents GP9Z1 As System.Windows.Forms.Label
    Friend WithEvents GP9BLE As System.Windows.Forms.Label
    Friend WithEvents GP9S1 As System.Windows.Forms.HScrollBar
    Friend WithEvents GrFld As System.Windows.Forms.Panel
    Friend WithEvents GrAutorefresh As System.Windows.Forms.Timer
    Friend WithEvents GrRTgrzn As System.Windows.Forms.Timer
    Friend WithEvents GSeP4 As System.Windows.Forms.Panel
    Friend WithEvents GP4lin As System.Windows.Forms.Label
    Friend WithEvents GP4res As System.Windows.Forms.Label
    Friend WithEvents GP4Det As System.Windows.Forms.Label
    Friend WithEvents GP4Fk As System.Windows.Forms.Label
    Friend WithEvents GP4Ske As System.Windows.Forms.Label
    Friend WithEvents GP4Xl As System.Windows.Forms.Label
    Friend WithEvents GSeP3 As System.Windows.Forms.Panel
    Friend WithEvents GP3B6 As System.Windows.Forms.Label
    Friend WithEvents GSeGtg As System.Windows.Forms.Label
    Friend WithEvents GSeGD4 As System.Windows.Forms.Label
    Friend WithEvents GSeGC3 As System.Windows.Forms.Label
    Friend WithEvents GSeGB2 As System.Windows.Forms.Label
    Friend WithEvents GSeGA1 As System.Windows.Forms.Label
    Friend WithEvents P3L0 As System.Windows.Forms.Label
    Friend WithEvents GSeP2 As System.Windows.Forms.Panel
    Friend WithEvents GP2BPIVD As System.Windows.Forms.Label
    Friend WithEvents GSeD18 As System.Windows.Forms.Label
    Friend WithEvents GSeD17 As System.Windows.Forms.Label
    Friend WithEvents GSeT18 As System.Windows.Forms.Label
    Friend WithEvents GSeT17 As System.Windows.Forms.Label
    Friend WithEvents GSeTscl As System.Windows.Forms.Label
    Friend WithEvents GSeD16 As System.Windows.Forms.Label
    Friend WithEvents GSeD15 As System.Windows.Forms.Label
    Friend WithEvents GSeD14 As System.Windows.Forms.Label
    Friend WithEvents GSeD13 As System.Windows.Forms.Label
    Friend WithEvents GSeD12 As System.Windows.Forms.Label
    Friend WithEvents GSeD11 As System.Windows.Forms.Label
    Friend WithEvents GSeD10 As System.Windows.Forms.Label
    Friend WithEvents GSeD09 As System.Windows.Forms.Label
    Friend WithEvents GSeD08 As System.Windows.Forms.Label
    Friend WithEvents GSeD07 As System.Windows.Forms.Label
    Friend WithEvents GSeD06 As System.Windows.Forms.Label
    Friend WithEvents GSeD05 As System.Windows.Forms.Label
    Friend WithEvents GSeD04 As System.Windows.Forms.Label
    Friend WithEvents GSeD03 As System.Windows.Forms.Label
    Friend WithEvents GSeD02 As System.Windows.Forms.Label
    Friend WithEvents GSeT16 As System.Windows.Forms.Label
    Friend WithEvents GSeT15 As System.Windows.Forms.Label
    Friend WithEvents GSeT14 As System.Windows.Forms.Label
    Friend WithEvents GSeT13 As System.Windows.Forms.Label
    Friend WithEvents GSeT12 As System.Windows.Forms.Label
    Friend WithEvents GSeT11 As System.Windows.Forms.Label
    Friend WithEvents GSeT10 As System.Windows.Forms.Label
    Friend WithEvents GSeT09 As System.Windows.Forms.Label
    Friend WithEvents GSeT08 As System.Windows.Forms.Label
    Friend WithEvents GSeT07 As System.Windows.Forms.Label
    Friend WithEvents GSeT06 As System.Windows.Forms.Label
    Friend WithEvents GSeT05 As System.Windows.Forms.Label
    Friend WithEvents GSeT04 As System.Windows.Forms.Label
    Friend WithEvents GSeT03 As System.Windows.Forms.Label
    Friend WithEvents GSeT02 As System.Windows.Forms.Label
    Friend WithEvents GSeD01 As System.Windows.Forms.Label
    Friend WithEvents GSeT00 As System.Windows.Forms.Label
    Friend WithEvents GSeT01 As System.Windows.Forms.Label
    Friend WithEvents GSeP5 As System.Windows.Forms.Panel
    Friend WithEvents GP5Tb2 As System.Windows.Forms.TextBox
    Friend WithEvents GP5Tb1 As System.Windows.Forms.TextBox
    Friend WithEvents GP5L9 As System.Windows.Forms.Label
    Friend WithEvents GP5L8 As System.Windows.Forms.Label
    Friend WithEvents GP5B3 As System.Windows.Forms.Label
    Friend WithEvents GP5L7 As System.Windows.Forms.Label
    Friend WithEvents GP5B2 As System.Windows.Forms.Label
    Friend WithEvents GP5L6 As System.Windows.Forms.Label
    Friend WithEvents GP5L5 As System.Windows.Forms.Label
    Friend WithEvents GP5L4 As System.Windows.Forms.Label
    Friend WithEvents GP5B1 As System.Windows.Forms.Label
    Friend WithEvents GP5L3 As System.Windows.Forms.Label
    Friend WithEvents GP5L2 As System.Windows.Forms.Label
    Friend WithEvents GP5L1 As System.Windows.Forms.Label
    Friend WithEvents GSeP1 As System.Windows.Forms.Panel
    Friend WithEvents GSP1Mi As System.Windows.Forms.Label
    Friend WithEvents GSP1No As System.Windows.Forms.Label
    Friend WithEvents GSP1Ma As System.Windows.Forms.Label
    Friend WithEvents GSP1Cl As System.Windows.Forms.Label
    Friend WithEvents LactC As Label
    Friend WithEvents KdSpLg As Label
    Friend WithEvents Lact As Label
End Class
