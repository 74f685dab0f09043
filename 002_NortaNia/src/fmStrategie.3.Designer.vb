Partial Class fmStrategie
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'COZins14
        '
        Me.COZins14.Size = New System.Drawing.Size(40, 20)
        Me.COZins14.TabIndex = 41
        Me.COZins14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COStAz14
        '
        Me.COStAz14.AutoSize = True
        Me.COStAz14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COStAz14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COStAz14.Location = New System.Drawing.Point(330, 5)
        Me.COStAz14.Name = "COStAz14"
        Me.COStAz14.Size = New System.Drawing.Size(17, 16)
        Me.COStAz14.TabIndex = 39
        Me.COStAz14.Text = "A"
        '
        'COSH14
        '
        Me.COSH14.AutoSize = True
        Me.COSH14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COSH14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COSH14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COSH14.Location = New System.Drawing.Point(458, 3)
        Me.COSH14.MinimumSize = New System.Drawing.Size(72, 18)
        Me.COSH14.Name = "COSH14"
        Me.COSH14.Size = New System.Drawing.Size(72, 18)
        Me.COSH14.TabIndex = 40
        Me.COSH14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COTheta14
        '
        Me.COTheta14.AutoSize = True
        Me.COTheta14.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COTheta14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COTheta14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTheta14.Location = New System.Drawing.Point(878, 3)
        Me.COTheta14.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COTheta14.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COTheta14.Name = "COTheta14"
        Me.COTheta14.Size = New System.Drawing.Size(51, 20)
        Me.COTheta14.TabIndex = 40
        Me.COTheta14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COVega14
        '
        Me.COVega14.AutoSize = True
        Me.COVega14.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COVega14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COVega14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COVega14.Location = New System.Drawing.Point(823, 3)
        Me.COVega14.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COVega14.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COVega14.Name = "COVega14"
        Me.COVega14.Size = New System.Drawing.Size(51, 20)
        Me.COVega14.TabIndex = 40
        Me.COVega14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COGamma14
        '
        Me.COGamma14.AutoSize = True
        Me.COGamma14.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COGamma14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COGamma14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COGamma14.Location = New System.Drawing.Point(768, 3)
        Me.COGamma14.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COGamma14.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COGamma14.Name = "COGamma14"
        Me.COGamma14.Size = New System.Drawing.Size(51, 20)
        Me.COGamma14.TabIndex = 40
        Me.COGamma14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CODelta14
        '
        Me.CODelta14.AutoSize = True
        Me.CODelta14.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CODelta14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CODelta14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CODelta14.Location = New System.Drawing.Point(713, 3)
        Me.CODelta14.MaximumSize = New System.Drawing.Size(51, 20)
        Me.CODelta14.MinimumSize = New System.Drawing.Size(51, 20)
        Me.CODelta14.Name = "CODelta14"
        Me.CODelta14.Size = New System.Drawing.Size(51, 20)
        Me.CODelta14.TabIndex = 40
        Me.CODelta14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COIDivid14
        '
        Me.COIDivid14.AutoSize = True
        Me.COIDivid14.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COIDivid14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COIDivid14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COIDivid14.Location = New System.Drawing.Point(669, 3)
        Me.COIDivid14.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid14.MinimumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid14.Name = "COIDivid14"
        Me.COIDivid14.Size = New System.Drawing.Size(40, 20)
        Me.COIDivid14.TabIndex = 40
        Me.COIDivid14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'COHdt14
        '
        Me.COHdt14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COHdt14.DropDownHeight = 200
        Me.COHdt14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COHdt14.FormattingEnabled = True
        Me.COHdt14.IntegralHeight = False
        Me.COHdt14.Location = New System.Drawing.Point(63, 2)
        Me.COHdt14.Name = "COHdt14"
        Me.COHdt14.Size = New System.Drawing.Size(65, 21)
        Me.COHdt14.TabIndex = 39
        '
        'COIV14
        '
        Me.COIV14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COIV14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COIV14.Location = New System.Drawing.Point(581, 2)
        Me.COIV14.Name = "COIV14"
        Me.COIV14.Size = New System.Drawing.Size(40, 20)
        Me.COIV14.TabIndex = 40
        Me.COIV14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COLfzt14
        '
        Me.COLfzt14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COLfzt14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COLfzt14.Location = New System.Drawing.Point(537, 2)
        Me.COLfzt14.Name = "COLfzt14"
        Me.COLfzt14.Size = New System.Drawing.Size(40, 20)
        Me.COLfzt14.TabIndex = 40
        Me.COLfzt14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COKontrakte14
        '
        Me.COKontrakte14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COKontrakte14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COKontrakte14.Location = New System.Drawing.Point(401, 2)
        Me.COKontrakte14.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.COKontrakte14.Name = "COKontrakte14"
        Me.COKontrakte14.Size = New System.Drawing.Size(53, 20)
        Me.COKontrakte14.TabIndex = 38
        Me.COKontrakte14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKontrakte14.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'COPraemie14
        '
        Me.COPraemie14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COPraemie14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COPraemie14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COPraemie14.Location = New System.Drawing.Point(347, 2)
        Me.COPraemie14.Margin = New System.Windows.Forms.Padding(1)
        Me.COPraemie14.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie14.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie14.Name = "COPraemie14"
        Me.COPraemie14.Size = New System.Drawing.Size(51, 20)
        Me.COPraemie14.TabIndex = 39
        Me.COPraemie14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COKurs14
        '
        Me.COKurs14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COKurs14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COKurs14.Location = New System.Drawing.Point(132, 2)
        Me.COKurs14.Name = "COKurs14"
        Me.COKurs14.Size = New System.Drawing.Size(57, 20)
        Me.COKurs14.TabIndex = 38
        Me.COKurs14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COStrike14
        '
        Me.COStrike14.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COStrike14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COStrike14.DropDownHeight = 200
        Me.COStrike14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COStrike14.FormattingEnabled = True
        Me.COStrike14.IntegralHeight = False
        Me.COStrike14.Location = New System.Drawing.Point(263, 2)
        Me.COStrike14.Name = "COStrike14"
        Me.COStrike14.Size = New System.Drawing.Size(65, 21)
        Me.COStrike14.TabIndex = 40
        '
        'COVerf14
        '
        Me.COVerf14.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COVerf14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COVerf14.DropDownHeight = 200
        Me.COVerf14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COVerf14.FormattingEnabled = True
        Me.COVerf14.IntegralHeight = False
        Me.COVerf14.Location = New System.Drawing.Point(194, 2)
        Me.COVerf14.Name = "COVerf14"
        Me.COVerf14.Size = New System.Drawing.Size(65, 21)
        Me.COVerf14.TabIndex = 39
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.COTyp13)
        Me.Panel13.Controls.Add(Me.COAktion13)
        Me.Panel13.Controls.Add(Me.COZins13)
        Me.Panel13.Controls.Add(Me.COStAz13)
        Me.Panel13.Controls.Add(Me.COSH13)
        Me.Panel13.Controls.Add(Me.COTheta13)
        Me.Panel13.Controls.Add(Me.COVega13)
        Me.Panel13.Controls.Add(Me.COGamma13)
        Me.Panel13.Controls.Add(Me.CODelta13)
        Me.Panel13.Controls.Add(Me.COIDivid13)
        Me.Panel13.Controls.Add(Me.COHdt13)
        Me.Panel13.Controls.Add(Me.COIV13)
        Me.Panel13.Controls.Add(Me.COLfzt13)
        Me.Panel13.Controls.Add(Me.COKontrakte13)
        Me.Panel13.Controls.Add(Me.COPraemie13)
        Me.Panel13.Controls.Add(Me.COKurs13)
        Me.Panel13.Controls.Add(Me.COStrike13)
        Me.Panel13.Controls.Add(Me.COVerf13)
        Me.Panel13.Location = New System.Drawing.Point(69, 438)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(935, 26)
        Me.Panel13.TabIndex = 89
        '
        'COTyp13
        '
        Me.COTyp13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTyp13.FlatAppearance.BorderSize = 0
        Me.COTyp13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTyp13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTyp13.Location = New System.Drawing.Point(32, 2)
        Me.COTyp13.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTyp13.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTyp13.Name = "COTyp13"
        Me.COTyp13.Size = New System.Drawing.Size(27, 23)
        Me.COTyp13.TabIndex = 76
        Me.COTyp13.Text = "Call"
        Me.COTyp13.UseVisualStyleBackColor = True
        '
        'COAktion13
        '
        Me.COAktion13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COAktion13.FlatAppearance.BorderSize = 0
        Me.COAktion13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COAktion13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COAktion13.Location = New System.Drawing.Point(2, 2)
        Me.COAktion13.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COAktion13.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COAktion13.Name = "COAktion13"
        Me.COAktion13.Size = New System.Drawing.Size(27, 23)
        Me.COAktion13.TabIndex = 75
        Me.COAktion13.Text = "Buy"
        Me.COAktion13.UseVisualStyleBackColor = True
        '
        'COZins13
        '
        Me.COZins13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COZins13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COZins13.Location = New System.Drawing.Point(625, 3)
        Me.COZins13.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COZins13.Name = "COZins13"
        Me.COZins13.Size = New System.Drawing.Size(40, 20)
        Me.COZins13.TabIndex = 41
        Me.COZins13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COStAz13
        '
        Me.COStAz13.AutoSize = True
        Me.COStAz13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COStAz13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COStAz13.Location = New System.Drawing.Point(330, 5)
        Me.COStAz13.Name = "COStAz13"
        Me.COStAz13.Size = New System.Drawing.Size(17, 16)
        Me.COStAz13.TabIndex = 39
        Me.COStAz13.Text = "A"
        '
        'COSH13
        '
        Me.COSH13.AutoSize = True
        Me.COSH13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COSH13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COSH13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COSH13.Location = New System.Drawing.Point(458, 3)
        Me.COSH13.MinimumSize = New System.Drawing.Size(72, 18)
        Me.COSH13.Name = "COSH13"
        Me.COSH13.Size = New System.Drawing.Size(72, 18)
        Me.COSH13.TabIndex = 40
        Me.COSH13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COTheta13
        '
        Me.COTheta13.AutoSize = True
        Me.COTheta13.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COTheta13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COTheta13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTheta13.Location = New System.Drawing.Point(878, 3)
        Me.COTheta13.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COTheta13.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COTheta13.Name = "COTheta13"
        Me.COTheta13.Size = New System.Drawing.Size(51, 20)
        Me.COTheta13.TabIndex = 40
        Me.COTheta13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COVega13
        '
        Me.COVega13.AutoSize = True
        Me.COVega13.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COVega13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COVega13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COVega13.Location = New System.Drawing.Point(823, 3)
        Me.COVega13.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COVega13.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COVega13.Name = "COVega13"
        Me.COVega13.Size = New System.Drawing.Size(51, 20)
        Me.COVega13.TabIndex = 40
        Me.COVega13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COGamma13
        '
        Me.COGamma13.AutoSize = True
        Me.COGamma13.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COGamma13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COGamma13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COGamma13.Location = New System.Drawing.Point(768, 3)
        Me.COGamma13.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COGamma13.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COGamma13.Name = "COGamma13"
        Me.COGamma13.Size = New System.Drawing.Size(51, 20)
        Me.COGamma13.TabIndex = 40
        Me.COGamma13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CODelta13
        '
        Me.CODelta13.AutoSize = True
        Me.CODelta13.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CODelta13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CODelta13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CODelta13.Location = New System.Drawing.Point(713, 3)
        Me.CODelta13.MaximumSize = New System.Drawing.Size(51, 20)
        Me.CODelta13.MinimumSize = New System.Drawing.Size(51, 20)
        Me.CODelta13.Name = "CODelta13"
        Me.CODelta13.Size = New System.Drawing.Size(51, 20)
        Me.CODelta13.TabIndex = 40
        Me.CODelta13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COIDivid13
        '
        Me.COIDivid13.AutoSize = True
        Me.COIDivid13.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COIDivid13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COIDivid13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COIDivid13.Location = New System.Drawing.Point(669, 3)
        Me.COIDivid13.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid13.MinimumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid13.Name = "COIDivid13"
        Me.COIDivid13.Size = New System.Drawing.Size(40, 20)
        Me.COIDivid13.TabIndex = 40
        Me.COIDivid13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'COHdt13
        '
        Me.COHdt13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COHdt13.DropDownHeight = 200
        Me.COHdt13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COHdt13.FormattingEnabled = True
        Me.COHdt13.IntegralHeight = False
        Me.COHdt13.Location = New System.Drawing.Point(63, 2)
        Me.COHdt13.Name = "COHdt13"
        Me.COHdt13.Size = New System.Drawing.Size(65, 21)
        Me.COHdt13.TabIndex = 39
        '
        'COIV13
        '
        Me.COIV13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COIV13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COIV13.Location = New System.Drawing.Point(581, 2)
        Me.COIV13.Name = "COIV13"
        Me.COIV13.Size = New System.Drawing.Size(40, 20)
        Me.COIV13.TabIndex = 40
        Me.COIV13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COLfzt13
        '
        Me.COLfzt13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COLfzt13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COLfzt13.Location = New System.Drawing.Point(537, 2)
        Me.COLfzt13.Name = "COLfzt13"
        Me.COLfzt13.Size = New System.Drawing.Size(40, 20)
        Me.COLfzt13.TabIndex = 40
        Me.COLfzt13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COKontrakte13
        '
        Me.COKontrakte13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COKontrakte13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COKontrakte13.Location = New System.Drawing.Point(401, 2)
        Me.COKontrakte13.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.COKontrakte13.Name = "COKontrakte13"
        Me.COKontrakte13.Size = New System.Drawing.Size(53, 20)
        Me.COKontrakte13.TabIndex = 38
        Me.COKontrakte13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKontrakte13.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'COPraemie13
        '
        Me.COPraemie13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COPraemie13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COPraemie13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COPraemie13.Location = New System.Drawing.Point(347, 2)
        Me.COPraemie13.Margin = New System.Windows.Forms.Padding(1)
        Me.COPraemie13.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie13.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie13.Name = "COPraemie13"
        Me.COPraemie13.Size = New System.Drawing.Size(51, 20)
        Me.COPraemie13.TabIndex = 39
        Me.COPraemie13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COKurs13
        '
        Me.COKurs13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COKurs13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COKurs13.Location = New System.Drawing.Point(132, 2)
        Me.COKurs13.Name = "COKurs13"
        Me.COKurs13.Size = New System.Drawing.Size(57, 20)
        Me.COKurs13.TabIndex = 38
        Me.COKurs13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COStrike13
        '
        Me.COStrike13.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COStrike13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COStrike13.DropDownHeight = 200
        Me.COStrike13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COStrike13.FormattingEnabled = True
        Me.COStrike13.IntegralHeight = False
        Me.COStrike13.Location = New System.Drawing.Point(263, 2)
        Me.COStrike13.Name = "COStrike13"
        Me.COStrike13.Size = New System.Drawing.Size(65, 21)
        Me.COStrike13.TabIndex = 40
        '
        'COVerf13
        '
        Me.COVerf13.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COVerf13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COVerf13.DropDownHeight = 200
        Me.COVerf13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COVerf13.FormattingEnabled = True
        Me.COVerf13.IntegralHeight = False
        Me.COVerf13.Location = New System.Drawing.Point(194, 2)
        Me.COVerf13.Name = "COVerf13"
        Me.COVerf13.Size = New System.Drawing.Size(65, 21)
        Me.COVerf13.TabIndex = 39
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.COTyp12)
        Me.Panel12.Controls.Add(Me.COAktion12)
        Me.Panel12.Controls.Add(Me.COZins12)
        Me.Panel12.Controls.Add(Me.COStAz12)
        Me.Panel12.Controls.Add(Me.COSH12)
        Me.Panel12.Controls.Add(Me.COTheta12)
        Me.Panel12.Controls.Add(Me.COVega12)
        Me.Panel12.Controls.Add(Me.COGamma12)
        Me.Panel12.Controls.Add(Me.CODelta12)
        Me.Panel12.Controls.Add(Me.COIDivid12)
        Me.Panel12.Controls.Add(Me.COHdt12)
        Me.Panel12.Controls.Add(Me.COIV12)
        Me.Panel12.Controls.Add(Me.COLfzt12)
        Me.Panel12.Controls.Add(Me.COKontrakte12)
        Me.Panel12.Controls.Add(Me.COPraemie12)
        Me.Panel12.Controls.Add(Me.COKurs12)
        Me.Panel12.Controls.Add(Me.COStrike12)
        Me.Panel12.Controls.Add(Me.COVerf12)
        Me.Panel12.Location = New System.Drawing.Point(69, 411)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(935, 26)
        Me.Panel12.TabIndex = 88
        '
        'COTyp12
        '
        Me.COTyp12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTyp12.FlatAppearance.BorderSize = 0
        Me.COTyp12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTyp12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTyp12.Location = New System.Drawing.Point(32, 2)
        Me.COTyp12.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTyp12.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTyp12.Name = "COTyp12"
        Me.COTyp12.Size = New System.Drawing.Size(27, 23)
        Me.COTyp12.TabIndex = 76
        Me.COTyp12.Text = "Call"
        Me.COTyp12.UseVisualStyleBackColor = True
        '
        'COAktion12
        '
        Me.COAktion12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COAktion12.FlatAppearance.BorderSize = 0
        Me.COAktion12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COAktion12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COAktion12.Location = New System.Drawing.Point(2, 2)
        Me.COAktion12.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COAktion12.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COAktion12.Name = "COAktion12"
        Me.COAktion12.Size = New System.Drawing.Size(27, 23)
        Me.COAktion12.TabIndex = 75
        Me.COAktion12.Text = "Buy"
        Me.COAktion12.UseVisualStyleBackColor = True
        '
        'COZins12
        '
        Me.COZins12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COZins12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COZins12.Location = New System.Drawing.Point(625, 3)
        Me.COZins12.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COZins12.Name = "COZins12"
        Me.COZins12.Size = New System.Drawing.Size(40, 20)
        Me.COZins12.TabIndex = 41
        Me.COZins12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COStAz12
        '
        Me.COStAz12.AutoSize = True
        Me.COStAz12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COStAz12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COStAz12.Location = New System.Drawing.Point(330, 5)
        Me.COStAz12.Name = "COStAz12"
        Me.COStAz12.Size = New System.Drawing.Size(17, 16)
        Me.COStAz12.TabIndex = 39
        Me.COStAz12.Text = "A"
        '
        'COSH12
        '
        Me.COSH12.AutoSize = True
        Me.COSH12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COSH12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COSH12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COSH12.Location = New System.Drawing.Point(458, 3)
        Me.COSH12.MinimumSize = New System.Drawing.Size(72, 18)
        Me.COSH12.Name = "COSH12"
        Me.COSH12.Size = New System.Drawing.Size(72, 18)
        Me.COSH12.TabIndex = 40
        Me.COSH12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COTheta12
        '
        Me.COTheta12.AutoSize = True
        Me.COTheta12.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COTheta12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COTheta12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTheta12.Location = New System.Drawing.Point(878, 3)
        Me.COTheta12.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COTheta12.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COTheta12.Name = "COTheta12"
        Me.COTheta12.Size = New System.Drawing.Size(51, 20)
        Me.COTheta12.TabIndex = 40
        Me.COTheta12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COVega12
        '
        Me.COVega12.AutoSize = True
        Me.COVega12.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COVega12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COVega12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COVega12.Location = New System.Drawing.Point(823, 3)
        Me.COVega12.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COVega12.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COVega12.Name = "COVega12"
        Me.COVega12.Size = New System.Drawing.Size(51, 20)
        Me.COVega12.TabIndex = 40
        Me.COVega12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COGamma12
        '
        Me.COGamma12.AutoSize = True
        Me.COGamma12.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COGamma12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COGamma12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COGamma12.Location = New System.Drawing.Point(768, 3)
        Me.COGamma12.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COGamma12.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COGamma12.Name = "COGamma12"
        Me.COGamma12.Size = New System.Drawing.Size(51, 20)
        Me.COGamma12.TabIndex = 40
        Me.COGamma12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CODelta12
        '
        Me.CODelta12.AutoSize = True
        Me.CODelta12.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CODelta12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CODelta12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CODelta12.Location = New System.Drawing.Point(713, 3)
        Me.CODelta12.MaximumSize = New System.Drawing.Size(51, 20)
        Me.CODelta12.MinimumSize = New System.Drawing.Size(51, 20)
        Me.CODelta12.Name = "CODelta12"
        Me.CODelta12.Size = New System.Drawing.Size(51, 20)
        Me.CODelta12.TabIndex = 40
        Me.CODelta12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COIDivid12
        '
        Me.COIDivid12.AutoSize = True
        Me.COIDivid12.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COIDivid12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COIDivid12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COIDivid12.Location = New System.Drawing.Point(669, 3)
        Me.COIDivid12.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid12.MinimumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid12.Name = "COIDivid12"
        Me.COIDivid12.Size = New System.Drawing.Size(40, 20)
        Me.COIDivid12.TabIndex = 40
        Me.COIDivid12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'COHdt12
        '
        Me.COHdt12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COHdt12.DropDownHeight = 200
        Me.COHdt12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COHdt12.FormattingEnabled = True
        Me.COHdt12.IntegralHeight = False
        Me.COHdt12.Location = New System.Drawing.Point(63, 2)
        Me.COHdt12.Name = "COHdt12"
        Me.COHdt12.Size = New System.Drawing.Size(65, 21)
        Me.COHdt12.TabIndex = 39
        '
        'COIV12
        '
        Me.COIV12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COIV12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COIV12.Location = New System.Drawing.Point(581, 2)
        Me.COIV12.Name = "COIV12"
        Me.COIV12.Size = New System.Drawing.Size(40, 20)
        Me.COIV12.TabIndex = 40
        Me.COIV12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COLfzt12
        '
        Me.COLfzt12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COLfzt12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COLfzt12.Location = New System.Drawing.Point(537, 2)
        Me.COLfzt12.Name = "COLfzt12"
        Me.COLfzt12.Size = New System.Drawing.Size(40, 20)
        Me.COLfzt12.TabIndex = 40
        Me.COLfzt12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COKontrakte12
        '
        Me.COKontrakte12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COKontrakte12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COKontrakte12.Location = New System.Drawing.Point(401, 2)
        Me.COKontrakte12.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.COKontrakte12.Name = "COKontrakte12"
        Me.COKontrakte12.Size = New System.Drawing.Size(53, 20)
        Me.COKontrakte12.TabIndex = 38
        Me.COKontrakte12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKontrakte12.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'COPraemie12
        '
        Me.COPraemie12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COPraemie12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COPraemie12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COPraemie12.Location = New System.Drawing.Point(347, 2)
        Me.COPraemie12.Margin = New System.Windows.Forms.Padding(1)
        Me.COPraemie12.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie12.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie12.Name = "COPraemie12"
        Me.COPraemie12.Size = New System.Drawing.Size(51, 20)
        Me.COPraemie12.TabIndex = 39
        Me.COPraemie12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COKurs12
        '
        Me.COKurs12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COKurs12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COKurs12.Location = New System.Drawing.Point(132, 2)
        Me.COKurs12.Name = "COKurs12"
        Me.COKurs12.Size = New System.Drawing.Size(57, 20)
        Me.COKurs12.TabIndex = 38
        Me.COKurs12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COStrike12
        '
        Me.COStrike12.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COStrike12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COStrike12.DropDownHeight = 200
        Me.COStrike12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COStrike12.FormattingEnabled = True
        Me.COStrike12.IntegralHeight = False
        Me.COStrike12.Location = New System.Drawing.Point(263, 2)
        Me.COStrike12.Name = "COStrike12"
        Me.COStrike12.Size = New System.Drawing.Size(65, 21)
        Me.COStrike12.TabIndex = 40
        '
        'COVerf12
        '
        Me.COVerf12.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COVerf12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COVerf12.DropDownHeight = 200
        Me.COVerf12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COVerf12.FormattingEnabled = True
        Me.COVerf12.IntegralHeight = False
        Me.COVerf12.Location = New System.Drawing.Point(194, 2)
        Me.COVerf12.Name = "COVerf12"
        Me.COVerf12.Size = New System.Drawing.Size(65, 21)
        Me.COVerf12.TabIndex = 39
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.COTyp11)
        Me.Panel11.Controls.Add(Me.COAktion11)
        Me.Panel11.Controls.Add(Me.COZins11)
        Me.Panel11.Controls.Add(Me.COStAz11)
        Me.Panel11.Controls.Add(Me.COSH11)
        Me.Panel11.Controls.Add(Me.COTheta11)
        Me.Panel11.Controls.Add(Me.COVega11)
        Me.Panel11.Controls.Add(Me.COGamma11)
        Me.Panel11.Controls.Add(Me.CODelta11)
        Me.Panel11.Controls.Add(Me.COIDivid11)
        Me.Panel11.Controls.Add(Me.COHdt11)
        Me.Panel11.Controls.Add(Me.COIV11)
        Me.Panel11.Controls.Add(Me.COLfzt11)
        Me.Panel11.Controls.Add(Me.COKontrakte11)
        Me.Panel11.Controls.Add(Me.COPraemie11)
        Me.Panel11.Controls.Add(Me.COKurs11)
        Me.Panel11.Controls.Add(Me.COStrike11)
        Me.Panel11.Controls.Add(Me.COVerf11)
        Me.Panel11.Location = New System.Drawing.Point(69, 384)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(935, 26)
        Me.Panel11.TabIndex = 87
        '
        'COTyp11
        '
        Me.COTyp11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTyp11.FlatAppearance.BorderSize = 0
        Me.COTyp11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTyp11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTyp11.Location = New System.Drawing.Point(32, 2)
        Me.COTyp11.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTyp11.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTyp11.Name = "COTyp11"
        Me.COTyp11.Size = New System.Drawing.Size(27, 23)
        Me.COTyp11.TabIndex = 76
        Me.COTyp11.Text = "Call"
        Me.COTyp11.UseVisualStyleBackColor = True
        '
        'COAktion11
        '
        Me.COAktion11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COAktion11.FlatAppearance.BorderSize = 0
        Me.COAktion11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COAktion11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COAktion11.Location = New System.Drawing.Point(2, 2)
        Me.COAktion11.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COAktion11.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COAktion11.Name = "COAktion11"
        Me.COAktion11.Size = New System.Drawing.Size(27, 23)
        Me.COAktion11.TabIndex = 75
        Me.COAktion11.Text = "Buy"
        Me.COAktion11.UseVisualStyleBackColor = True
        '
        'COZins11
        '
        Me.COZins11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COZins11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COZins11.Location = New System.Drawing.Point(625, 3)
        Me.COZins11.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COZins11.Name = "COZins11"
        Me.COZins11.Size = New System.Drawing.Size(40, 20)
        Me.COZins11.TabIndex = 41
        Me.COZins11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COStAz11
        '
        Me.COStAz11.AutoSize = True
        Me.COStAz11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COStAz11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COStAz11.Location = New System.Drawing.Point(330, 5)
        Me.COStAz11.Name = "COStAz11"
        Me.COStAz11.Size = New System.Drawing.Size(17, 16)
        Me.COStAz11.TabIndex = 39
        Me.COStAz11.Text = "A"
        '
        'COSH11
        '
        Me.COSH11.AutoSize = True
        Me.COSH11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COSH11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COSH11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COSH11.Location = New System.Drawing.Point(458, 3)
        Me.COSH11.MinimumSize = New System.Drawing.Size(72, 18)
        Me.COSH11.Name = "COSH11"
        Me.COSH11.Size = New System.Drawing.Size(72, 18)
        Me.COSH11.TabIndex = 40
        Me.COSH11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COTheta11
        '
        Me.COTheta11.AutoSize = True
        Me.COTheta11.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COTheta11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COTheta11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTheta11.Location = New System.Drawing.Point(878, 3)
        Me.COTheta11.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COTheta11.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COTheta11.Name = "COTheta11"
        Me.COTheta11.Size = New System.Drawing.Size(51, 20)
        Me.COTheta11.TabIndex = 40
        Me.COTheta11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COVega11
        '
        Me.COVega11.AutoSize = True
        Me.COVega11.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COVega11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COVega11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COVega11.Location = New System.Drawing.Point(823, 3)
        Me.COVega11.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COVega11.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COVega11.Name = "COVega11"
        Me.COVega11.Size = New System.Drawing.Size(51, 20)
        Me.COVega11.TabIndex = 40
        Me.COVega11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COGamma11
        '
        Me.COGamma11.AutoSize = True
        Me.COGamma11.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COGamma11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COGamma11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COGamma11.Location = New System.Drawing.Point(768, 3)
        Me.COGamma11.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COGamma11.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COGamma11.Name = "COGamma11"
        Me.COGamma11.Size = New System.Drawing.Size(51, 20)
        Me.COGamma11.TabIndex = 40
        Me.COGamma11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CODelta11
        '
        Me.CODelta11.AutoSize = True
        Me.CODelta11.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CODelta11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CODelta11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CODelta11.Location = New System.Drawing.Point(713, 3)
        Me.CODelta11.MaximumSize = New System.Drawing.Size(51, 20)
        Me.CODelta11.MinimumSize = New System.Drawing.Size(51, 20)
        Me.CODelta11.Name = "CODelta11"
        Me.CODelta11.Size = New System.Drawing.Size(51, 20)
        Me.CODelta11.TabIndex = 40
        Me.CODelta11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COIDivid11
        '
        Me.COIDivid11.AutoSize = True
        Me.COIDivid11.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COIDivid11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COIDivid11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COIDivid11.Location = New System.Drawing.Point(669, 3)
        Me.COIDivid11.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid11.MinimumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid11.Name = "COIDivid11"
        Me.COIDivid11.Size = New System.Drawing.Size(40, 20)
        Me.COIDivid11.TabIndex = 40
        Me.COIDivid11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'COHdt11
        '
        Me.COHdt11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COHdt11.DropDownHeight = 200
        Me.COHdt11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COHdt11.FormattingEnabled = True
        Me.COHdt11.IntegralHeight = False
        Me.COHdt11.Location = New System.Drawing.Point(63, 2)
        Me.COHdt11.Name = "COHdt11"
        Me.COHdt11.Size = New System.Drawing.Size(65, 21)
        Me.COHdt11.TabIndex = 39
        '
        'COIV11
        '
        Me.COIV11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COIV11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COIV11.Location = New System.Drawing.Point(581, 2)
        Me.COIV11.Name = "COIV11"
        Me.COIV11.Size = New System.Drawing.Size(40, 20)
        Me.COIV11.TabIndex = 40
        Me.COIV11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COLfzt11
        '
        Me.COLfzt11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COLfzt11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COLfzt11.Location = New System.Drawing.Point(537, 2)
        Me.COLfzt11.Name = "COLfzt11"
        Me.COLfzt11.Size = New System.Drawing.Size(40, 20)
        Me.COLfzt11.TabIndex = 40
        Me.COLfzt11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COKontrakte11
        '
        Me.COKontrakte11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COKontrakte11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COKontrakte11.Location = New System.Drawing.Point(401, 2)
        Me.COKontrakte11.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.COKontrakte11.Name = "COKontrakte11"
        Me.COKontrakte11.Size = New System.Drawing.Size(53, 20)
        Me.COKontrakte11.TabIndex = 38
        Me.COKontrakte11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKontrakte11.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'COPraemie11
        '
        Me.COPraemie11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COPraemie11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COPraemie11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COPraemie11.Location = New System.Drawing.Point(347, 2)
        Me.COPraemie11.Margin = New System.Windows.Forms.Padding(1)
        Me.COPraemie11.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie11.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie11.Name = "COPraemie11"
        Me.COPraemie11.Size = New System.Drawing.Size(51, 20)
        Me.COPraemie11.TabIndex = 39
        Me.COPraemie11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COKurs11
        '
        Me.COKurs11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COKurs11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COKurs11.Location = New System.Drawing.Point(132, 2)
        Me.COKurs11.Name = "COKurs11"
        Me.COKurs11.Size = New System.Drawing.Size(57, 20)
        Me.COKurs11.TabIndex = 38
        Me.COKurs11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COStrike11
        '
        Me.COStrike11.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COStrike11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COStrike11.DropDownHeight = 200
        Me.COStrike11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COStrike11.FormattingEnabled = True
        Me.COStrike11.IntegralHeight = False
        Me.COStrike11.Location = New System.Drawing.Point(263, 2)
        Me.COStrike11.Name = "COStrike11"
        Me.COStrike11.Size = New System.Drawing.Size(65, 21)
        Me.COStrike11.TabIndex = 40
        '
        'COVerf11
        '
        Me.COVerf11.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COVerf11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COVerf11.DropDownHeight = 200
        Me.COVerf11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COVerf11.FormattingEnabled = True
        Me.COVerf11.IntegralHeight = False
        Me.COVerf11.Location = New System.Drawing.Point(194, 2)
        Me.COVerf11.Name = "COVerf11"
        Me.COVerf11.Size = New System.Drawing.Size(65, 21)
        Me.COVerf11.TabIndex = 39
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.COTyp10)
        Me.Panel10.Controls.Add(Me.COAktion10)
        Me.Panel10.Controls.Add(Me.COZins10)
        Me.Panel10.Controls.Add(Me.COStAz10)
        Me.Panel10.Controls.Add(Me.COSH10)
        Me.Panel10.Controls.Add(Me.COTheta10)
        Me.Panel10.Controls.Add(Me.COVega10)
        Me.Panel10.Controls.Add(Me.COGamma10)
        Me.Panel10.Controls.Add(Me.CODelta10)
        Me.Panel10.Controls.Add(Me.COIDivid10)
        Me.Panel10.Controls.Add(Me.COHdt10)
        Me.Panel10.Controls.Add(Me.COIV10)
        Me.Panel10.Controls.Add(Me.COLfzt10)
        Me.Panel10.Controls.Add(Me.COKontrakte10)
        Me.Panel10.Controls.Add(Me.COPraemie10)
        Me.Panel10.Controls.Add(Me.COKurs10)
        Me.Panel10.Controls.Add(Me.COStrike10)
        Me.Panel10.Controls.Add(Me.COVerf10)
        Me.Panel10.Location = New System.Drawing.Point(69, 357)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(935, 26)
        Me.Panel10.TabIndex = 86
        '
        'COTyp10
        '
        Me.COTyp10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTyp10.FlatAppearance.BorderSize = 0
        Me.COTyp10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTyp10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTyp10.Location = New System.Drawing.Point(32, 2)
        Me.COTyp10.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTyp10.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTyp10.Name = "COTyp10"
        Me.COTyp10.Size = New System.Drawing.Size(27, 23)
        Me.COTyp10.TabIndex = 76
        Me.COTyp10.Text = "Call"
        Me.COTyp10.UseVisualStyleBackColor = True
        '
        'COAktion10
        '
        Me.COAktion10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COAktion10.FlatAppearance.BorderSize = 0
        Me.COAktion10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COAktion10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COAktion10.Location = New System.Drawing.Point(2, 2)
        Me.COAktion10.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COAktion10.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COAktion10.Name = "COAktion10"
        Me.COAktion10.Size = New System.Drawing.Size(27, 23)
        Me.COAktion10.TabIndex = 75
        Me.COAktion10.Text = "Buy"
        Me.COAktion10.UseVisualStyleBackColor = True
        '
        'COZins10
        '
        Me.COZins10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COZins10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COZins10.Location = New System.Drawing.Point(625, 3)
        Me.COZins10.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COZins10.Name = "COZins10"
        Me.COZins10.Size = New System.Drawing.Size(40, 20)
        Me.COZins10.TabIndex = 41
        Me.COZins10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COStAz10
        '
        Me.COStAz10.AutoSize = True
        Me.COStAz10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COStAz10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COStAz10.Location = New System.Drawing.Point(330, 5)
        Me.COStAz10.Name = "COStAz10"
        Me.COStAz10.Size = New System.Drawing.Size(17, 16)
        Me.COStAz10.TabIndex = 39
        Me.COStAz10.Text = "A"
        '
        'COSH10
        '
        Me.COSH10.AutoSize = True
        Me.COSH10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COSH10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COSH10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COSH10.Location = New System.Drawing.Point(458, 3)
        Me.COSH10.MinimumSize = New System.Drawing.Size(72, 18)
        Me.COSH10.Name = "COSH10"
        Me.COSH10.Size = New System.Drawing.Size(72, 18)
        Me.COSH10.TabIndex = 40
        Me.COSH10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COTheta10
        '
        Me.COTheta10.AutoSize = True
        Me.COTheta10.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COTheta10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COTheta10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTheta10.Location = New System.Drawing.Point(878, 3)
        Me.COTheta10.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COTheta10.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COTheta10.Name = "COTheta10"
        Me.COTheta10.Size = New System.Drawing.Size(51, 20)
        Me.COTheta10.TabIndex = 40
        Me.COTheta10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COVega10
        '
        Me.COVega10.AutoSize = True
        Me.COVega10.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COVega10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COVega10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COVega10.Location = New System.Drawing.Point(823, 3)
        Me.COVega10.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COVega10.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COVega10.Name = "COVega10"
        Me.COVega10.Size = New System.Drawing.Size(51, 20)
        Me.COVega10.TabIndex = 40
        Me.COVega10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COGamma10
        '
        Me.COGamma10.AutoSize = True
        Me.COGamma10.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COGamma10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COGamma10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COGamma10.Location = New System.Drawing.Point(768, 3)
        Me.COGamma10.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COGamma10.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COGamma10.Name = "COGamma10"
        Me.COGamma10.Size = New System.Drawing.Size(51, 20)
        Me.COGamma10.TabIndex = 40
        Me.COGamma10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CODelta10
        '
        Me.CODelta10.AutoSize = True
        Me.CODelta10.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CODelta10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CODelta10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CODelta10.Location = New System.Drawing.Point(713, 3)
        Me.CODelta10.MaximumSize = New System.Drawing.Size(51, 20)
        Me.CODelta10.MinimumSize = New System.Drawing.Size(51, 20)
        Me.CODelta10.Name = "CODelta10"
        Me.CODelta10.Size = New System.Drawing.Size(51, 20)
        Me.CODelta10.TabIndex = 40
        Me.CODelta10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COIDivid10
        '
        Me.COIDivid10.AutoSize = True
        Me.COIDivid10.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COIDivid10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COIDivid10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COIDivid10.Location = New System.Drawing.Point(669, 3)
        Me.COIDivid10.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid10.MinimumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid10.Name = "COIDivid10"
        Me.COIDivid10.Size = New System.Drawing.Size(40, 20)
        Me.COIDivid10.TabIndex = 40
        Me.COIDivid10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'COHdt10
        '
        Me.COHdt10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COHdt10.DropDownHeight = 200
        Me.COHdt10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COHdt10.FormattingEnabled = True
        Me.COHdt10.IntegralHeight = False
        Me.COHdt10.Location = New System.Drawing.Point(63, 2)
        Me.COHdt10.Name = "COHdt10"
        Me.COHdt10.Size = New System.Drawing.Size(65, 21)
        Me.COHdt10.TabIndex = 39
        '
        'COIV10
        '
        Me.COIV10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COIV10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COIV10.Location = New System.Drawing.Point(581, 2)
        Me.COIV10.Name = "COIV10"
        Me.COIV10.Size = New System.Drawing.Size(40, 20)
        Me.COIV10.TabIndex = 40
        Me.COIV10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COLfzt10
        '
        Me.COLfzt10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COLfzt10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COLfzt10.Location = New System.Drawing.Point(537, 2)
        Me.COLfzt10.Name = "COLfzt10"
        Me.COLfzt10.Size = New System.Drawing.Size(40, 20)
        Me.COLfzt10.TabIndex = 40
        Me.COLfzt10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COKontrakte10
        '
        Me.COKontrakte10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COKontrakte10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COKontrakte10.Location = New System.Drawing.Point(401, 2)
        Me.COKontrakte10.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.COKontrakte10.Name = "COKontrakte10"
        Me.COKontrakte10.Size = New System.Drawing.Size(53, 20)
        Me.COKontrakte10.TabIndex = 38
        Me.COKontrakte10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKontrakte10.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'COPraemie10
        '
        Me.COPraemie10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COPraemie10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COPraemie10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COPraemie10.Location = New System.Drawing.Point(347, 2)
        Me.COPraemie10.Margin = New System.Windows.Forms.Padding(1)
        Me.COPraemie10.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie10.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie10.Name = "COPraemie10"
        Me.COPraemie10.Size = New System.Drawing.Size(51, 20)
        Me.COPraemie10.TabIndex = 39
        Me.COPraemie10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COKurs10
        '
        Me.COKurs10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COKurs10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COKurs10.Location = New System.Drawing.Point(132, 2)
        Me.COKurs10.Name = "COKurs10"
        Me.COKurs10.Size = New System.Drawing.Size(57, 20)
        Me.COKurs10.TabIndex = 38
        Me.COKurs10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COStrike10
        '
        Me.COStrike10.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COStrike10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COStrike10.DropDownHeight = 200
        Me.COStrike10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COStrike10.FormattingEnabled = True
        Me.COStrike10.IntegralHeight = False
        Me.COStrike10.Location = New System.Drawing.Point(263, 2)
        Me.COStrike10.Name = "COStrike10"
        Me.COStrike10.Size = New System.Drawing.Size(65, 21)
        Me.COStrike10.TabIndex = 40
        '
        'COVerf10
        '
        Me.COVerf10.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COVerf10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COVerf10.DropDownHeight = 200
        Me.COVerf10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COVerf10.FormattingEnabled = True
        Me.COVerf10.IntegralHeight = False
        Me.COVerf10.Location = New System.Drawing.Point(194, 2)
        Me.COVerf10.Name = "COVerf10"
        Me.COVerf10.Size = New System.Drawing.Size(65, 21)
        Me.COVerf10.TabIndex = 39
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.COTyp9)
        Me.Panel9.Controls.Add(Me.COAktion9)
        Me.Panel9.Controls.Add(Me.COZins9)
        Me.Panel9.Controls.Add(Me.COStAz9)
        Me.Panel9.Controls.Add(Me.COSH9)
        Me.Panel9.Controls.Add(Me.COTheta9)
        Me.Panel9.Controls.Add(Me.COVega9)
        Me.Panel9.Controls.Add(Me.COGamma9)
        Me.Panel9.Controls.Add(Me.CODelta9)
        Me.Panel9.Controls.Add(Me.COIDivid9)
        Me.Panel9.Controls.Add(Me.COHdt9)
        Me.Panel9.Controls.Add(Me.COIV9)
        Me.Panel9.Controls.Add(Me.COLfzt9)
        Me.Panel9.Controls.Add(Me.COKontrakte9)
        Me.Panel9.Controls.Add(Me.COPraemie9)
        Me.Panel9.Controls.Add(Me.COKurs9)
        Me.Panel9.Controls.Add(Me.COStrike9)
        Me.Panel9.Controls.Add(Me.COVerf9)
        Me.Panel9.Location = New System.Drawing.Point(69, 330)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(935, 26)
        Me.Panel9.TabIndex = 85
        '
        'COTyp9
        '
        Me.COTyp9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTyp9.FlatAppearance.BorderSize = 0
        Me.COTyp9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    End Sub

End Class
