Partial Class Form12
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form12))
        Me.LUHELP = New System.Windows.Forms.Label()
        Me.LUSWT = New System.Windows.Forms.Label()
        Me.LUHELPT = New System.Windows.Forms.Label()
        Me.LUSW = New System.Windows.Forms.Label()
        Me.UDlClose = New System.Windows.Forms.Label()
        Me.THFSt = New System.Windows.Forms.Timer(Me.components)
        Me.Zllbl = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.TimerInt = New System.Windows.Forms.Timer(Me.components)
        Me.F12Dk1 = New System.Windows.Forms.Label()
        Me.F12DemoS = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.F12Ball = New System.Windows.Forms.Label()
        Me.F12B1 = New System.Windows.Forms.Label()
        Me.UPDATEEND = New System.Windows.Forms.Label()
        Me.F12B2 = New System.Windows.Forms.Label()
        Me.F12A1 = New System.Windows.Forms.Label()
        Me.F12A2 = New System.Windows.Forms.Label()
        Me.F12B3 = New System.Windows.Forms.Label()
        Me.F12A3 = New System.Windows.Forms.Label()
        Me.F12B4 = New System.Windows.Forms.Label()
        Me.F12A4 = New System.Windows.Forms.Label()
        Me.F12B5 = New System.Windows.Forms.Label()
        Me.F12A5 = New System.Windows.Forms.Label()
        Me.F12B6 = New System.Windows.Forms.Label()
        Me.F12A6 = New System.Windows.Forms.Label()
        Me.F12B7 = New System.Windows.Forms.Label()
        Me.F12A7 = New System.Windows.Forms.Label()
        Me.F12B8 = New System.Windows.Forms.Label()
        Me.F12A8 = New System.Windows.Forms.Label()
        Me.F12B9 = New System.Windows.Forms.Label()
        Me.F12A9 = New System.Windows.Forms.Label()
        Me.F12B10 = New System.Windows.Forms.Label()
        Me.F12A10 = New System.Windows.Forms.Label()
        Me.F12D1 = New System.Windows.Forms.Label()
        Me.F12D2 = New System.Windows.Forms.Label()
        Me.F12D3 = New System.Windows.Forms.Label()
        Me.F12D4 = New System.Windows.Forms.Label()
        Me.F12D5 = New System.Windows.Forms.Label()
        Me.F12D6 = New System.Windows.Forms.Label()
        Me.F12D7 = New System.Windows.Forms.Label()
        Me.F12D8 = New System.Windows.Forms.Label()
        Me.F12D9 = New System.Windows.Forms.Label()
        Me.F12D10 = New System.Windows.Forms.Label()
        Me.F12U1 = New System.Windows.Forms.TextBox()
        Me.F12U2 = New System.Windows.Forms.TextBox()
        Me.F12U3 = New System.Windows.Forms.TextBox()
        Me.F12U4 = New System.Windows.Forms.TextBox()
        Me.F12U5 = New System.Windows.Forms.TextBox()
        Me.F12U6 = New System.Windows.Forms.TextBox()
        Me.F12U7 = New System.Windows.Forms.TextBox()
        Me.F12U8 = New System.Windows.Forms.TextBox()
        Me.F12U9 = New System.Windows.Forms.TextBox()
        Me.F12U10 = New System.Windows.Forms.TextBox()
        Me.F12P1 = New System.Windows.Forms.TextBox()
        Me.F12P2 = New System.Windows.Forms.TextBox()
        Me.F12P3 = New System.Windows.Forms.TextBox()
        Me.F12P4 = New System.Windows.Forms.TextBox()
        Me.F12P5 = New System.Windows.Forms.TextBox()
        Me.F12P6 = New System.Windows.Forms.TextBox()
        Me.F12P7 = New System.Windows.Forms.TextBox()
        Me.F12P8 = New System.Windows.Forms.TextBox()
        Me.F12P9 = New System.Windows.Forms.TextBox()
        Me.F12P10 = New System.Windows.Forms.TextBox()
        Me.KdSpLg = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LUHELP
        '
        Me.LUHELP.AutoSize = True
        Me.LUHELP.ForeColor = System.Drawing.Color.Firebrick
        Me.LUHELP.Image = My.Resources.BUdn
        Me.LUHELP.Location = New System.Drawing.Point(36, 60)
        Me.LUHELP.MaximumSize = New System.Drawing.Size(130, 20)
        Me.LUHELP.MinimumSize = New System.Drawing.Size(130, 20)
        Me.LUHELP.Name = "LUHELP"
        Me.LUHELP.Size = New System.Drawing.Size(130, 20)
        Me.LUHELP.TabIndex = 1
        Me.LUHELP.Text = "Help - Update"
        Me.LUHELP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LUSWT
        '
        Me.LUSWT.AutoSize = True
        Me.LUSWT.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.LUSWT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LUSWT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LUSWT.Location = New System.Drawing.Point(194, 25)
        Me.LUSWT.MaximumSize = New System.Drawing.Size(404, 20)
        Me.LUSWT.MinimumSize = New System.Drawing.Size(404, 20)
        Me.LUSWT.Name = "LUSWT"
        Me.LUSWT.Size = New System.Drawing.Size(404, 20)
        Me.LUSWT.TabIndex = 3
        Me.LUSWT.Text = "- - -"
        Me.LUSWT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LUHELPT
        '
        Me.LUHELPT.AutoSize = True
        Me.LUHELPT.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.LUHELPT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LUHELPT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LUHELPT.Location = New System.Drawing.Point(194, 60)
        Me.LUHELPT.MaximumSize = New System.Drawing.Size(404, 20)
        Me.LUHELPT.MinimumSize = New System.Drawing.Size(404, 20)
        Me.LUHELPT.Name = "LUHELPT"
        Me.LUHELPT.Size = New System.Drawing.Size(404, 20)
        Me.LUHELPT.TabIndex = 4
        Me.LUHELPT.Text = "- - -"
        Me.LUHELPT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LUSW
        '
        Me.LUSW.AutoSize = True
        Me.LUSW.ForeColor = System.Drawing.Color.Firebrick
        Me.LUSW.Image = My.Resources.BUdn
        Me.LUSW.Location = New System.Drawing.Point(36, 25)
        Me.LUSW.MaximumSize = New System.Drawing.Size(130, 20)
        Me.LUSW.MinimumSize = New System.Drawing.Size(130, 20)
        Me.LUSW.Name = "LUSW"
        Me.LUSW.Size = New System.Drawing.Size(130, 20)
        Me.LUSW.TabIndex = 0
        Me.LUSW.Text = "Software - Update"
        Me.LUSW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UDlClose
        '
        Me.UDlClose.AutoSize = True
        Me.UDlClose.BackColor = System.Drawing.Color.Transparent
        Me.UDlClose.Image = My.Resources.C2
        Me.UDlClose.Location = New System.Drawing.Point(587, 7)
        Me.UDlClose.MaximumSize = New System.Drawing.Size(30, 12)
        Me.UDlClose.MinimumSize = New System.Drawing.Size(30, 12)
        Me.UDlClose.Name = "UDlClose"
        Me.UDlClose.Size = New System.Drawing.Size(30, 12)
        Me.UDlClose.TabIndex = 34
        '
        'Zllbl
        '
        Me.Zllbl.AutoSize = True
        Me.Zllbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Zllbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(9, Byte), Integer))
        Me.Zllbl.Location = New System.Drawing.Point(4, 3)
        Me.Zllbl.MaximumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.MinimumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.Name = "Zllbl"
        Me.Zllbl.Size = New System.Drawing.Size(12, 16)
        Me.Zllbl.TabIndex = 120
        Me.Zllbl.Text = "8"
        Me.Zllbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ProgressBar1.Location = New System.Drawing.Point(36, 100)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(562, 15)
        Me.ProgressBar1.TabIndex = 121
        '
        'TimerInt
        '
        Me.TimerInt.Interval = 5000
        '
        'F12Dk1
        '
        Me.F12Dk1.AutoSize = True
        Me.F12Dk1.BackColor = System.Drawing.Color.Red
        Me.F12Dk1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12Dk1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12Dk1.Location = New System.Drawing.Point(36, 130)
        Me.F12Dk1.MaximumSize = New System.Drawing.Size(562, 3)
        Me.F12Dk1.MinimumSize = New System.Drawing.Size(562, 3)
        Me.F12Dk1.Name = "F12Dk1"
        Me.F12Dk1.Size = New System.Drawing.Size(562, 3)
        Me.F12Dk1.TabIndex = 123
        Me.F12Dk1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12DemoS
        '
        Me.F12DemoS.AutoSize = True
        Me.F12DemoS.ForeColor = System.Drawing.Color.Firebrick
        Me.F12DemoS.Image = My.Resources.BUdn
        Me.F12DemoS.Location = New System.Drawing.Point(36, 142)
        Me.F12DemoS.MaximumSize = New System.Drawing.Size(130, 20)
        Me.F12DemoS.MinimumSize = New System.Drawing.Size(130, 20)
        Me.F12DemoS.Name = "F12DemoS"
        Me.F12DemoS.Size = New System.Drawing.Size(130, 20)
        Me.F12DemoS.TabIndex = 124
        Me.F12DemoS.Text = "Demo - Strategien"
        Me.F12DemoS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Red
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(36, 173)
        Me.Label1.MaximumSize = New System.Drawing.Size(562, 3)
        Me.Label1.MinimumSize = New System.Drawing.Size(562, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(562, 3)
        Me.Label1.TabIndex = 125
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12Ball
        '
        Me.F12Ball.AutoSize = True
        Me.F12Ball.ForeColor = System.Drawing.Color.Firebrick
        Me.F12Ball.Image = My.Resources.BUdn
        Me.F12Ball.Location = New System.Drawing.Point(36, 184)
        Me.F12Ball.MaximumSize = New System.Drawing.Size(130, 20)
        Me.F12Ball.MinimumSize = New System.Drawing.Size(130, 20)
        Me.F12Ball.Name = "F12Ball"
        Me.F12Ball.Size = New System.Drawing.Size(130, 20)
        Me.F12Ball.TabIndex = 126
        Me.F12Ball.Text = "Alle Börsensegmente"
        Me.F12Ball.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12B1
        '
        Me.F12B1.AutoSize = True
        Me.F12B1.ForeColor = System.Drawing.Color.Firebrick
        Me.F12B1.Image = My.Resources.BUdn
        Me.F12B1.Location = New System.Drawing.Point(36, 214)
        Me.F12B1.MaximumSize = New System.Drawing.Size(130, 20)
        Me.F12B1.MinimumSize = New System.Drawing.Size(130, 20)
        Me.F12B1.Name = "F12B1"
        Me.F12B1.Size = New System.Drawing.Size(130, 20)
        Me.F12B1.TabIndex = 127
        Me.F12B1.Text = "EUREX - Settlements"
        Me.F12B1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UPDATEEND
        '
        Me.UPDATEEND.AutoSize = True
        Me.UPDATEEND.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.UPDATEEND.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UPDATEEND.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.UPDATEEND.Location = New System.Drawing.Point(194, 184)
        Me.UPDATEEND.MaximumSize = New System.Drawing.Size(404, 20)
        Me.UPDATEEND.MinimumSize = New System.Drawing.Size(404, 20)
        Me.UPDATEEND.Name = "UPDATEEND"
        Me.UPDATEEND.Size = New System.Drawing.Size(404, 20)
        Me.UPDATEEND.TabIndex = 128
        Me.UPDATEEND.Text = "- - -"
        Me.UPDATEEND.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12B2
        '
        Me.F12B2.AutoSize = True
        Me.F12B2.ForeColor = System.Drawing.Color.Firebrick
        Me.F12B2.Image = My.Resources.BUdn
        Me.F12B2.Location = New System.Drawing.Point(36, 244)
        Me.F12B2.MaximumSize = New System.Drawing.Size(130, 20)
        Me.F12B2.MinimumSize = New System.Drawing.Size(130, 20)
        Me.F12B2.Name = "F12B2"
        Me.F12B2.Size = New System.Drawing.Size(130, 20)
        Me.F12B2.TabIndex = 131
        Me.F12B2.Text = "Demo - Daten"
        Me.F12B2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12A1
        '
        Me.F12A1.AutoSize = True
        Me.F12A1.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12A1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12A1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12A1.Location = New System.Drawing.Point(374, 215)
        Me.F12A1.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12A1.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12A1.Name = "F12A1"
        Me.F12A1.Size = New System.Drawing.Size(70, 20)
        Me.F12A1.TabIndex = 132
        Me.F12A1.Text = "Ablaufdat."
        Me.F12A1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12A2
        '
        Me.F12A2.AutoSize = True
        Me.F12A2.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12A2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12A2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12A2.Location = New System.Drawing.Point(374, 245)
        Me.F12A2.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12A2.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12A2.Name = "F12A2"
        Me.F12A2.Size = New System.Drawing.Size(70, 20)
        Me.F12A2.TabIndex = 135
        Me.F12A2.Text = "Ablaufdat."
        Me.F12A2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12B3
        '
        Me.F12B3.AutoSize = True
        Me.F12B3.ForeColor = System.Drawing.Color.Firebrick
        Me.F12B3.Image = My.Resources.BUdn
        Me.F12B3.Location = New System.Drawing.Point(36, 274)
        Me.F12B3.MaximumSize = New System.Drawing.Size(130, 20)
        Me.F12B3.MinimumSize = New System.Drawing.Size(130, 20)
        Me.F12B3.Name = "F12B3"
        Me.F12B3.Size = New System.Drawing.Size(130, 20)
        Me.F12B3.TabIndex = 136
        Me.F12B3.Text = "B3 (leer)"
        Me.F12B3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12A3
        '
        Me.F12A3.AutoSize = True
        Me.F12A3.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12A3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12A3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12A3.Location = New System.Drawing.Point(374, 275)
        Me.F12A3.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12A3.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12A3.Name = "F12A3"
        Me.F12A3.Size = New System.Drawing.Size(70, 20)
        Me.F12A3.TabIndex = 139
        Me.F12A3.Text = "Ablaufdat"
        Me.F12A3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12B4
        '
        Me.F12B4.AutoSize = True
        Me.F12B4.ForeColor = System.Drawing.Color.Firebrick
        Me.F12B4.Image = My.Resources.BUdn
        Me.F12B4.Location = New System.Drawing.Point(36, 304)
        Me.F12B4.MaximumSize = New System.Drawing.Size(130, 20)
        Me.F12B4.MinimumSize = New System.Drawing.Size(130, 20)
        Me.F12B4.Name = "F12B4"
        Me.F12B4.Size = New System.Drawing.Size(130, 20)
        Me.F12B4.TabIndex = 140
        Me.F12B4.Text = "B4 (leer)"
        Me.F12B4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12A4
        '
        Me.F12A4.AutoSize = True
        Me.F12A4.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12A4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12A4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12A4.Location = New System.Drawing.Point(374, 305)
        Me.F12A4.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12A4.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12A4.Name = "F12A4"
        Me.F12A4.Size = New System.Drawing.Size(70, 20)
        Me.F12A4.TabIndex = 143
        Me.F12A4.Text = "Ablaufdat"
        Me.F12A4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12B5
        '
        Me.F12B5.AutoSize = True
        Me.F12B5.ForeColor = System.Drawing.Color.Firebrick
        Me.F12B5.Image = My.Resources.BUdn
        Me.F12B5.Location = New System.Drawing.Point(36, 334)
        Me.F12B5.MaximumSize = New System.Drawing.Size(130, 20)
        Me.F12B5.MinimumSize = New System.Drawing.Size(130, 20)
        Me.F12B5.Name = "F12B5"
        Me.F12B5.Size = New System.Drawing.Size(130, 20)
        Me.F12B5.TabIndex = 144
        Me.F12B5.Text = "B5 (leer)"
        Me.F12B5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12A5
        '
        Me.F12A5.AutoSize = True
        Me.F12A5.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12A5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12A5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12A5.Location = New System.Drawing.Point(374, 335)
        Me.F12A5.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12A5.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12A5.Name = "F12A5"
        Me.F12A5.Size = New System.Drawing.Size(70, 20)
        Me.F12A5.TabIndex = 147
        Me.F12A5.Text = "Ablaufdat"
        Me.F12A5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12B6
        '
        Me.F12B6.AutoSize = True
        Me.F12B6.ForeColor = System.Drawing.Color.Firebrick
        Me.F12B6.Image = My.Resources.BUdn
        Me.F12B6.Location = New System.Drawing.Point(36, 364)
        Me.F12B6.MaximumSize = New System.Drawing.Size(130, 20)
        Me.F12B6.MinimumSize = New System.Drawing.Size(130, 20)
        Me.F12B6.Name = "F12B6"
        Me.F12B6.Size = New System.Drawing.Size(130, 20)
        Me.F12B6.TabIndex = 148
        Me.F12B6.Text = "B6 (leer)"
        Me.F12B6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12A6
        '
        Me.F12A6.AutoSize = True
        Me.F12A6.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12A6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12A6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12A6.Location = New System.Drawing.Point(374, 365)
        Me.F12A6.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12A6.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12A6.Name = "F12A6"
        Me.F12A6.Size = New System.Drawing.Size(70, 20)
        Me.F12A6.TabIndex = 151
        Me.F12A6.Text = "Ablaufdat"
        Me.F12A6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12B7
        '
        Me.F12B7.AutoSize = True
        Me.F12B7.ForeColor = System.Drawing.Color.Firebrick
        Me.F12B7.Image = My.Resources.BUdn
        Me.F12B7.Location = New System.Drawing.Point(36, 394)
        Me.F12B7.MaximumSize = New System.Drawing.Size(130, 20)
        Me.F12B7.MinimumSize = New System.Drawing.Size(130, 20)
        Me.F12B7.Name = "F12B7"
        Me.F12B7.Size = New System.Drawing.Size(130, 20)
        Me.F12B7.TabIndex = 152
        Me.F12B7.Text = "CBOE - middle bid/ask"
        Me.F12B7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12A7
        '
        Me.F12A7.AutoSize = True
        Me.F12A7.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12A7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12A7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12A7.Location = New System.Drawing.Point(374, 395)
        Me.F12A7.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12A7.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12A7.Name = "F12A7"
        Me.F12A7.Size = New System.Drawing.Size(70, 20)
        Me.F12A7.TabIndex = 155
        Me.F12A7.Text = "Ablaufdat"
        Me.F12A7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12B8
        '
        Me.F12B8.AutoSize = True
        Me.F12B8.ForeColor = System.Drawing.Color.Firebrick
        Me.F12B8.Image = My.Resources.BUdn
        Me.F12B8.Location = New System.Drawing.Point(36, 424)
        Me.F12B8.MaximumSize = New System.Drawing.Size(130, 20)
        Me.F12B8.MinimumSize = New System.Drawing.Size(130, 20)
        Me.F12B8.Name = "F12B8"
        Me.F12B8.Size = New System.Drawing.Size(130, 20)
        Me.F12B8.TabIndex = 156
        Me.F12B8.Text = "CME - Settlements"
        Me.F12B8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12A8
        '
        Me.F12A8.AutoSize = True
        Me.F12A8.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12A8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12A8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12A8.Location = New System.Drawing.Point(374, 425)
        Me.F12A8.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12A8.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12A8.Name = "F12A8"
        Me.F12A8.Size = New System.Drawing.Size(70, 20)
        Me.F12A8.TabIndex = 159
        Me.F12A8.Text = "Ablaufdat"
        Me.F12A8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12B9
        '
        Me.F12B9.AutoSize = True
        Me.F12B9.ForeColor = System.Drawing.Color.Firebrick
        Me.F12B9.Image = My.Resources.BUdn
        Me.F12B9.Location = New System.Drawing.Point(36, 454)
        Me.F12B9.MaximumSize = New System.Drawing.Size(130, 20)
        Me.F12B9.MinimumSize = New System.Drawing.Size(130, 20)
        Me.F12B9.Name = "F12B9"
        Me.F12B9.Size = New System.Drawing.Size(130, 20)
        Me.F12B9.TabIndex = 160
        Me.F12B9.Text = "CBOE - Settlments"
        Me.F12B9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12A9
        '
        Me.F12A9.AutoSize = True
        Me.F12A9.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12A9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12A9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12A9.Location = New System.Drawing.Point(374, 455)
        Me.F12A9.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12A9.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12A9.Name = "F12A9"
        Me.F12A9.Size = New System.Drawing.Size(70, 20)
        Me.F12A9.TabIndex = 163
        Me.F12A9.Text = "Ablaufdat"
        Me.F12A9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12B10
        '
        Me.F12B10.AutoSize = True
        Me.F12B10.ForeColor = System.Drawing.Color.Firebrick
        Me.F12B10.Image = My.Resources.BUdn
        Me.F12B10.Location = New System.Drawing.Point(36, 484)
        Me.F12B10.MaximumSize = New System.Drawing.Size(130, 20)
        Me.F12B10.MinimumSize = New System.Drawing.Size(130, 20)
        Me.F12B10.Name = "F12B10"
        Me.F12B10.Size = New System.Drawing.Size(130, 20)
        Me.F12B10.TabIndex = 164
        Me.F12B10.Text = "B3-BOVESPA (Stlmnts)"
        Me.F12B10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12A10
        '
        Me.F12A10.AutoSize = True
        Me.F12A10.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12A10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12A10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12A10.Location = New System.Drawing.Point(374, 484)
        Me.F12A10.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12A10.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12A10.Name = "F12A10"
        Me.F12A10.Size = New System.Drawing.Size(70, 20)
        Me.F12A10.TabIndex = 167
        Me.F12A10.Text = "Ablaufdat"
        Me.F12A10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12D1
        '
        Me.F12D1.AutoSize = True
        Me.F12D1.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12D1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12D1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12D1.Location = New System.Drawing.Point(463, 215)
        Me.F12D1.MaximumSize = New System.Drawing.Size(135, 20)
        Me.F12D1.MinimumSize = New System.Drawing.Size(135, 20)
        Me.F12D1.Name = "F12D1"
        Me.F12D1.Size = New System.Drawing.Size(135, 20)
        Me.F12D1.TabIndex = 168
        Me.F12D1.Text = "26.10.2020 -14.01.2022"
        Me.F12D1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12D2
        '
        Me.F12D2.AutoSize = True
        Me.F12D2.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12D2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12D2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12D2.Location = New System.Drawing.Point(463, 245)
        Me.F12D2.MaximumSize = New System.Drawing.Size(135, 20)
        Me.F12D2.MinimumSize = New System.Drawing.Size(135, 20)
        Me.F12D2.Name = "F12D2"
        Me.F12D2.Size = New System.Drawing.Size(135, 20)
        Me.F12D2.TabIndex = 169
        Me.F12D2.Text = "26.10.2020 -14.01.2022"
        Me.F12D2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12D3
        '
        Me.F12D3.AutoSize = True
        Me.F12D3.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12D3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12D3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12D3.Location = New System.Drawing.Point(463, 275)
        Me.F12D3.MaximumSize = New System.Drawing.Size(135, 20)
        Me.F12D3.MinimumSize = New System.Drawing.Size(135, 20)
        Me.F12D3.Name = "F12D3"
        Me.F12D3.Size = New System.Drawing.Size(135, 20)
        Me.F12D3.TabIndex = 170
        Me.F12D3.Text = "26.10.2020 -14.01.2022"
        Me.F12D3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12D4
        '
        Me.F12D4.AutoSize = True
        Me.F12D4.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12D4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12D4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12D4.Location = New System.Drawing.Point(463, 305)
        Me.F12D4.MaximumSize = New System.Drawing.Size(135, 20)
        Me.F12D4.MinimumSize = New System.Drawing.Size(135, 20)
        Me.F12D4.Name = "F12D4"
        Me.F12D4.Size = New System.Drawing.Size(135, 20)
        Me.F12D4.TabIndex = 171
        Me.F12D4.Text = "26.10.2020 -14.01.2022"
        Me.F12D4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12D5
        '
        Me.F12D5.AutoSize = True
        Me.F12D5.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12D5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12D5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12D5.Location = New System.Drawing.Point(463, 335)
        Me.F12D5.MaximumSize = New System.Drawing.Size(135, 20)
        Me.F12D5.MinimumSize = New System.Drawing.Size(135, 20)
        Me.F12D5.Name = "F12D5"
        Me.F12D5.Size = New System.Drawing.Size(135, 20)
        Me.F12D5.TabIndex = 172
        Me.F12D5.Text = "26.10.2020 -14.01.2022"
        Me.F12D5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12D6
        '
        Me.F12D6.AutoSize = True
        Me.F12D6.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12D6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12D6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12D6.Location = New System.Drawing.Point(463, 365)
        Me.F12D6.MaximumSize = New System.Drawing.Size(135, 20)
        Me.F12D6.MinimumSize = New System.Drawing.Size(135, 20)
        Me.F12D6.Name = "F12D6"
        Me.F12D6.Size = New System.Drawing.Size(135, 20)
        Me.F12D6.TabIndex = 173
        Me.F12D6.Text = "26.10.2020 -14.01.2022"
        Me.F12D6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12D7
        '
        Me.F12D7.AutoSize = True
        Me.F12D7.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12D7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12D7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12D7.Location = New System.Drawing.Point(463, 395)
        Me.F12D7.MaximumSize = New System.Drawing.Size(135, 20)
        Me.F12D7.MinimumSize = New System.Drawing.Size(135, 20)
        Me.F12D7.Name = "F12D7"
        Me.F12D7.Size = New System.Drawing.Size(135, 20)
        Me.F12D7.TabIndex = 174
        Me.F12D7.Text = "26.10.2020 -14.01.2022"
        Me.F12D7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12D8
        '
        Me.F12D8.AutoSize = True
        Me.F12D8.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12D8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12D8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12D8.Location = New System.Drawing.Point(463, 425)
        Me.F12D8.MaximumSize = New System.Drawing.Size(135, 20)
        Me.F12D8.MinimumSize = New System.Drawing.Size(135, 20)
        Me.F12D8.Name = "F12D8"
        Me.F12D8.Size = New System.Drawing.Size(135, 20)
        Me.F12D8.TabIndex = 175
        Me.F12D8.Text = "26.10.2020 -14.01.2022"
        Me.F12D8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12D9
        '
        Me.F12D9.AutoSize = True
        Me.F12D9.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12D9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12D9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12D9.Location = New System.Drawing.Point(463, 455)
        Me.F12D9.MaximumSize = New System.Drawing.Size(135, 20)
        Me.F12D9.MinimumSize = New System.Drawing.Size(135, 20)
        Me.F12D9.Name = "F12D9"
        Me.F12D9.Size = New System.Drawing.Size(135, 20)
        Me.F12D9.TabIndex = 176
        Me.F12D9.Text = "26.10.2020 -14.01.2022"
        Me.F12D9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12D10
        '
        Me.F12D10.AutoSize = True
        Me.F12D10.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12D10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F12D10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12D10.Location = New System.Drawing.Point(463, 485)
        Me.F12D10.MaximumSize = New System.Drawing.Size(135, 20)
        Me.F12D10.MinimumSize = New System.Drawing.Size(135, 20)
        Me.F12D10.Name = "F12D10"
        Me.F12D10.Size = New System.Drawing.Size(135, 20)
        Me.F12D10.TabIndex = 177
        Me.F12D10.Text = "26.10.2020 -14.01.2022"
        Me.F12D10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F12U1
        '
        Me.F12U1.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12U1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F12U1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F12U1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12U1.Location = New System.Drawing.Point(194, 215)
        Me.F12U1.Margin = New System.Windows.Forms.Padding(0)
        Me.F12U1.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12U1.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12U1.Name = "F12U1"
        Me.F12U1.Size = New System.Drawing.Size(70, 20)
        Me.F12U1.TabIndex = 178
        Me.F12U1.Text = "Username"
        Me.F12U1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F12U2
        '
        Me.F12U2.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12U2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F12U2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F12U2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12U2.Location = New System.Drawing.Point(194, 246)
        Me.F12U2.Margin = New System.Windows.Forms.Padding(0)
        Me.F12U2.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12U2.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12U2.Name = "F12U2"
        Me.F12U2.Size = New System.Drawing.Size(70, 20)
        Me.F12U2.TabIndex = 179
        Me.F12U2.Text = "Username"
        Me.F12U2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F12U3
        '
        Me.F12U3.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12U3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F12U3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F12U3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12U3.Location = New System.Drawing.Point(194, 276)
        Me.F12U3.Margin = New System.Windows.Forms.Padding(0)
        Me.F12U3.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12U3.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12U3.Name = "F12U3"
        Me.F12U3.Size = New System.Drawing.Size(70, 20)
        Me.F12U3.TabIndex = 180
        Me.F12U3.Text = "Username"
        Me.F12U3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F12U4
        '
        Me.F12U4.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12U4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F12U4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F12U4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12U4.Location = New System.Drawing.Point(194, 306)
        Me.F12U4.Margin = New System.Windows.Forms.Padding(0)
        Me.F12U4.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12U4.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12U4.Name = "F12U4"
        Me.F12U4.Size = New System.Drawing.Size(70, 20)
        Me.F12U4.TabIndex = 181
        Me.F12U4.Text = "Username"
        Me.F12U4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F12U5
        '
        Me.F12U5.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12U5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F12U5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F12U5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12U5.Location = New System.Drawing.Point(194, 336)
        Me.F12U5.Margin = New System.Windows.Forms.Padding(0)
        Me.F12U5.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12U5.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12U5.Name = "F12U5"
        Me.F12U5.Size = New System.Drawing.Size(70, 20)
        Me.F12U5.TabIndex = 182
        Me.F12U5.Text = "Username"
        Me.F12U5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F12U6
        '
        Me.F12U6.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12U6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F12U6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F12U6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12U6.Location = New System.Drawing.Point(194, 366)
        Me.F12U6.Margin = New System.Windows.Forms.Padding(0)
        Me.F12U6.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12U6.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12U6.Name = "F12U6"
        Me.F12U6.Size = New System.Drawing.Size(70, 20)
        Me.F12U6.TabIndex = 183
        Me.F12U6.Text = "Username"
        Me.F12U6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F12U7
        '
        Me.F12U7.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12U7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F12U7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F12U7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12U7.Location = New System.Drawing.Point(194, 396)
        Me.F12U7.Margin = New System.Windows.Forms.Padding(0)
        Me.F12U7.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12U7.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12U7.Name = "F12U7"
        Me.F12U7.Size = New System.Drawing.Size(70, 20)
        Me.F12U7.TabIndex = 184
        Me.F12U7.Text = "Username"
        Me.F12U7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F12U8
        '
        Me.F12U8.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12U8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F12U8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F12U8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12U8.Location = New System.Drawing.Point(194, 426)
        Me.F12U8.Margin = New System.Windows.Forms.Padding(0)
        Me.F12U8.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12U8.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12U8.Name = "F12U8"
        Me.F12U8.Size = New System.Drawing.Size(70, 20)
        Me.F12U8.TabIndex = 185
        Me.F12U8.Text = "Username"
        Me.F12U8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F12U9
        '
        Me.F12U9.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12U9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F12U9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F12U9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12U9.Location = New System.Drawing.Point(194, 456)
        Me.F12U9.Margin = New System.Windows.Forms.Padding(0)
        Me.F12U9.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12U9.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12U9.Name = "F12U9"
        Me.F12U9.Size = New System.Drawing.Size(70, 20)
        Me.F12U9.TabIndex = 186
        Me.F12U9.Text = "Username"
        Me.F12U9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F12U10
        '
        Me.F12U10.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12U10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F12U10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F12U10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12U10.Location = New System.Drawing.Point(194, 484)
        Me.F12U10.Margin = New System.Windows.Forms.Padding(0)
        Me.F12U10.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12U10.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12U10.Name = "F12U10"
        Me.F12U10.Size = New System.Drawing.Size(70, 20)
        Me.F12U10.TabIndex = 187
        Me.F12U10.Text = "Username"
        Me.F12U10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F12P1
        '
        Me.F12P1.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12P1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F12P1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F12P1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12P1.Location = New System.Drawing.Point(285, 216)
        Me.F12P1.Margin = New System.Windows.Forms.Padding(0)
        Me.F12P1.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12P1.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12P1.Name = "F12P1"
        Me.F12P1.Size = New System.Drawing.Size(70, 20)
        Me.F12P1.TabIndex = 188
        Me.F12P1.Text = "Password"
        Me.F12P1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F12P2
        '
        Me.F12P2.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12P2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F12P2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F12P2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12P2.Location = New System.Drawing.Point(285, 246)
        Me.F12P2.Margin = New System.Windows.Forms.Padding(0)
        Me.F12P2.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12P2.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12P2.Name = "F12P2"
        Me.F12P2.Size = New System.Drawing.Size(70, 20)
        Me.F12P2.TabIndex = 189
        Me.F12P2.Text = "Password"
        Me.F12P2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F12P3
        '
        Me.F12P3.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12P3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F12P3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F12P3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12P3.Location = New System.Drawing.Point(285, 276)
        Me.F12P3.Margin = New System.Windows.Forms.Padding(0)
        Me.F12P3.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12P3.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12P3.Name = "F12P3"
        Me.F12P3.Size = New System.Drawing.Size(70, 20)
        Me.F12P3.TabIndex = 190
        Me.F12P3.Text = "Password"
        Me.F12P3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F12P4
        '
        Me.F12P4.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12P4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F12P4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F12P4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12P4.Location = New System.Drawing.Point(285, 306)
        Me.F12P4.Margin = New System.Windows.Forms.Padding(0)
        Me.F12P4.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12P4.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12P4.Name = "F12P4"
        Me.F12P4.Size = New System.Drawing.Size(70, 20)
        Me.F12P4.TabIndex = 191
        Me.F12P4.Text = "Password"
        Me.F12P4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F12P5
        '
        Me.F12P5.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12P5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F12P5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F12P5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12P5.Location = New System.Drawing.Point(285, 336)
        Me.F12P5.Margin = New System.Windows.Forms.Padding(0)
        Me.F12P5.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12P5.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12P5.Name = "F12P5"
        Me.F12P5.Size = New System.Drawing.Size(70, 20)
        Me.F12P5.TabIndex = 192
        Me.F12P5.Text = "Password"
        Me.F12P5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F12P6
        '
        Me.F12P6.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12P6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F12P6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F12P6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12P6.Location = New System.Drawing.Point(285, 366)
        Me.F12P6.Margin = New System.Windows.Forms.Padding(0)
        Me.F12P6.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12P6.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12P6.Name = "F12P6"
        Me.F12P6.Size = New System.Drawing.Size(70, 20)
        Me.F12P6.TabIndex = 193
        Me.F12P6.Text = "Password"
        Me.F12P6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F12P7
        '
        Me.F12P7.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12P7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F12P7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F12P7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12P7.Location = New System.Drawing.Point(285, 396)
        Me.F12P7.Margin = New System.Windows.Forms.Padding(0)
        Me.F12P7.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12P7.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12P7.Name = "F12P7"
        Me.F12P7.Size = New System.Drawing.Size(70, 20)
        Me.F12P7.TabIndex = 194
        Me.F12P7.Text = "Password"
        Me.F12P7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F12P8
        '
        Me.F12P8.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12P8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F12P8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F12P8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12P8.Location = New System.Drawing.Point(285, 426)
        Me.F12P8.Margin = New System.Windows.Forms.Padding(0)
        Me.F12P8.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12P8.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12P8.Name = "F12P8"
        Me.F12P8.Size = New System.Drawing.Size(70, 20)
        Me.F12P8.TabIndex = 195
        Me.F12P8.Text = "Password"
        Me.F12P8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F12P9
        '
        Me.F12P9.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12P9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F12P9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F12P9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12P9.Location = New System.Drawing.Point(285, 454)
        Me.F12P9.Margin = New System.Windows.Forms.Padding(0)
        Me.F12P9.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12P9.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12P9.Name = "F12P9"
        Me.F12P9.Size = New System.Drawing.Size(70, 20)
        Me.F12P9.TabIndex = 196
        Me.F12P9.Text = "Password"
        Me.F12P9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F12P10
        '
        Me.F12P10.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F12P10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F12P10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F12P10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F12P10.Location = New System.Drawing.Point(285, 484)
        Me.F12P10.Margin = New System.Windows.Forms.Padding(0)
        Me.F12P10.MaximumSize = New System.Drawing.Size(70, 20)
        Me.F12P10.MinimumSize = New System.Drawing.Size(70, 20)
        Me.F12P10.Name = "F12P10"
        Me.F12P10.Size = New System.Drawing.Size(70, 20)
        Me.F12P10.TabIndex = 197
        Me.F12P10.Text = "Password"
        Me.F12P10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KdSpLg
        '
        Me.KdSpLg.AutoSize = True
        Me.KdSpLg.Image = My.Resources.LOGOLYNXd
        Me.KdSpLg.Location = New System.Drawing.Point(547, 142)
        Me.KdSpLg.MaximumSize = New System.Drawing.Size(51, 20)
        Me.KdSpLg.MinimumSize = New System.Drawing.Size(51, 20)
        Me.KdSpLg.Name = "KdSpLg"
        Me.KdSpLg.Size = New System.Drawing.Size(51, 20)
        Me.KdSpLg.TabIndex = 198
        '
        'Form12
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackgroundImage = My.Resources.Downldf1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(626, 535)
        Me.Controls.Add(Me.KdSpLg)
        Me.Controls.Add(Me.F12P10)
        Me.Controls.Add(Me.F12P9)
        Me.Controls.Add(Me.F12P8)
        Me.Controls.Add(Me.F12P7)
        Me.Controls.Add(Me.F12P6)
        Me.Controls.Add(Me.F12P5)
        Me.Controls.Add(Me.F12P4)
        Me.Controls.Add(Me.F12P3)
        Me.Controls.Add(Me.F12P2)
        Me.Controls.Add(Me.F12P1)
        Me.Controls.Add(Me.F12U10)
        Me.Controls.Add(Me.F12U9)
        Me.Controls.Add(Me.F12U8)
        Me.Controls.Add(Me.F12U7)
        Me.Controls.Add(Me.F12U6)
        Me.Controls.Add(Me.F12U5)
        Me.Controls.Add(Me.F12U4)
        Me.Controls.Add(Me.F12U3)
        Me.Controls.Add(Me.F12U2)
        Me.Controls.Add(Me.F12U1)
        Me.Controls.Add(Me.F12D10)
        Me.Controls.Add(Me.F12D9)
        Me.Controls.Add(Me.F12D8)
        Me.Controls.Add(Me.F12D7)
        Me.Controls.Add(Me.F12D6)
        Me.Controls.Add(Me.F12D5)
        Me.Controls.Add(Me.F12D4)
        Me.Controls.Add(Me.F12D3)
        Me.Controls.Add(Me.F12D2)
        Me.Controls.Add(Me.F12D1)
        Me.Controls.Add(Me.F12A10)
        Me.Controls.Add(Me.F12B10)
        Me.Controls.Add(Me.F12A9)
        Me.Controls.Add(Me.F12B9)
        Me.Controls.Add(Me.F12A8)
        Me.Controls.Add(Me.F12B8)
        Me.Controls.Add(Me.F12A7)
        Me.Controls.Add(Me.F12B7)
        Me.Controls.Add(Me.F12A6)
        Me.Controls.Add(Me.F12B6)
        Me.Controls.Add(Me.F12A5)
        Me.Controls.Add(Me.F12B5)
        Me.Controls.Add(Me.F12A4)
        Me.Controls.Add(Me.F12B4)
        Me.Controls.Add(Me.F12A3)
        Me.Controls.Add(Me.F12B3)
        Me.Controls.Add(Me.F12A2)
        Me.Controls.Add(Me.F12A1)
        Me.Controls.Add(Me.F12B2)
        Me.Controls.Add(Me.UPDATEEND)
        Me.Controls.Add(Me.F12B1)
        Me.Controls.Add(Me.F12Ball)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.F12DemoS)
        Me.Controls.Add(Me.F12Dk1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Zllbl)
        Me.Controls.Add(Me.UDlClose)
        Me.Controls.Add(Me.LUHELPT)
        Me.Controls.Add(Me.LUSWT)
        Me.Controls.Add(Me.LUHELP)
        Me.Controls.Add(Me.LUSW)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(626, 535)
        Me.MinimumSize = New System.Drawing.Size(626, 535)
        Me.Name = "Form12"
        Me.Text = "Update"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
