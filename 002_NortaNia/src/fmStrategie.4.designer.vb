Partial Public Class fmStrategie
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.COTyp9.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COTyp9.Location = New System.Drawing.Point(32, 2)
        Me.COTyp9.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTyp9.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTyp9.Name = "COTyp9"
        Me.COTyp9.Size = New System.Drawing.Size(27, 23)
        Me.COTyp9.TabIndex = 76
        Me.COTyp9.Text = "Call"
        Me.COTyp9.UseVisualStyleBackColor = True
        Me.COAktion9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COAktion9.FlatAppearance.BorderSize = 0
        Me.COAktion9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COAktion9.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COAktion9.Location = New System.Drawing.Point(2, 2)
        Me.COAktion9.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COAktion9.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COAktion9.Name = "COAktion9"
        Me.COAktion9.Size = New System.Drawing.Size(27, 23)
        Me.COAktion9.TabIndex = 75
        Me.COAktion9.Text = "Buy"
        Me.COAktion9.UseVisualStyleBackColor = True
        Me.COZins9.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COZins9.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COZins9.Location = New System.Drawing.Point(625, 3)
        Me.COZins9.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COZins9.Name = "COZins9"
        Me.COZins9.Size = New System.Drawing.Size(40, 20)
        Me.COZins9.TabIndex = 41
        Me.COZins9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COStAz9.AutoSize = True
        Me.COStAz9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COStAz9.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COStAz9.Location = New System.Drawing.Point(330, 5)
        Me.COStAz9.Name = "COStAz9"
        Me.COStAz9.Size = New System.Drawing.Size(17, 16)
        Me.COStAz9.TabIndex = 39
        Me.COStAz9.Text = "A"
        Me.COSH9.AutoSize = True
        Me.COSH9.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COSH9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COSH9.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COSH9.Location = New System.Drawing.Point(458, 3)
        Me.COSH9.MinimumSize = New System.Drawing.Size(72, 18)
        Me.COSH9.Name = "COSH9"
        Me.COSH9.Size = New System.Drawing.Size(72, 18)
        Me.COSH9.TabIndex = 40
        Me.COSH9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.COTheta9.AutoSize = True
        Me.COTheta9.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.COTheta9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COTheta9.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COTheta9.Location = New System.Drawing.Point(878, 3)
        Me.COTheta9.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COTheta9.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COTheta9.Name = "COTheta9"
        Me.COTheta9.Size = New System.Drawing.Size(51, 20)
        Me.COTheta9.TabIndex = 40
        Me.COTheta9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.COVega9.AutoSize = True
        Me.COVega9.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.COVega9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COVega9.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COVega9.Location = New System.Drawing.Point(823, 3)
        Me.COVega9.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COVega9.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COVega9.Name = "COVega9"
        Me.COVega9.Size = New System.Drawing.Size(51, 20)
        Me.COVega9.TabIndex = 40
        Me.COVega9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.COGamma9.AutoSize = True
        Me.COGamma9.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.COGamma9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COGamma9.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COGamma9.Location = New System.Drawing.Point(768, 3)
        Me.COGamma9.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COGamma9.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COGamma9.Name = "COGamma9"
        Me.COGamma9.Size = New System.Drawing.Size(51, 20)
        Me.COGamma9.TabIndex = 40
        Me.COGamma9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CODelta9.AutoSize = True
        Me.CODelta9.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.CODelta9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CODelta9.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.CODelta9.Location = New System.Drawing.Point(713, 3)
        Me.CODelta9.MaximumSize = New System.Drawing.Size(51, 20)
        Me.CODelta9.MinimumSize = New System.Drawing.Size(51, 20)
        Me.CODelta9.Name = "CODelta9"
        Me.CODelta9.Size = New System.Drawing.Size(51, 20)
        Me.CODelta9.TabIndex = 40
        Me.CODelta9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.COIDivid9.AutoSize = True
        Me.COIDivid9.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.COIDivid9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COIDivid9.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COIDivid9.Location = New System.Drawing.Point(669, 3)
        Me.COIDivid9.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid9.MinimumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid9.Name = "COIDivid9"
        Me.COIDivid9.Size = New System.Drawing.Size(40, 20)
        Me.COIDivid9.TabIndex = 40
        Me.COIDivid9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.COHdt9.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COHdt9.DropDownHeight = 200
        Me.COHdt9.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COHdt9.FormattingEnabled = True
        Me.COHdt9.IntegralHeight = False
        Me.COHdt9.Location = New System.Drawing.Point(63, 2)
        Me.COHdt9.Name = "COHdt9"
        Me.COHdt9.Size = New System.Drawing.Size(65, 21)
        Me.COHdt9.TabIndex = 39
        Me.COIV9.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COIV9.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COIV9.Location = New System.Drawing.Point(581, 2)
        Me.COIV9.Name = "COIV9"
        Me.COIV9.Size = New System.Drawing.Size(40, 20)
        Me.COIV9.TabIndex = 40
        Me.COIV9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COLfzt9.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COLfzt9.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COLfzt9.Location = New System.Drawing.Point(537, 2)
        Me.COLfzt9.Name = "COLfzt9"
        Me.COLfzt9.Size = New System.Drawing.Size(40, 20)
        Me.COLfzt9.TabIndex = 40
        Me.COLfzt9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKontrakte9.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COKontrakte9.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COKontrakte9.Location = New System.Drawing.Point(401, 2)
        Me.COKontrakte9.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.COKontrakte9.Name = "COKontrakte9"
        Me.COKontrakte9.Size = New System.Drawing.Size(53, 20)
        Me.COKontrakte9.TabIndex = 38
        Me.COKontrakte9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKontrakte9.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.COPraemie9.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COPraemie9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COPraemie9.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COPraemie9.Location = New System.Drawing.Point(347, 2)
        Me.COPraemie9.Margin = New System.Windows.Forms.Padding(1)
        Me.COPraemie9.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie9.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie9.Name = "COPraemie9"
        Me.COPraemie9.Size = New System.Drawing.Size(51, 20)
        Me.COPraemie9.TabIndex = 39
        Me.COPraemie9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKurs9.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COKurs9.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COKurs9.Location = New System.Drawing.Point(132, 2)
        Me.COKurs9.Name = "COKurs9"
        Me.COKurs9.Size = New System.Drawing.Size(57, 20)
        Me.COKurs9.TabIndex = 38
        Me.COKurs9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COStrike9.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COStrike9.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COStrike9.DropDownHeight = 200
        Me.COStrike9.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COStrike9.FormattingEnabled = True
        Me.COStrike9.IntegralHeight = False
        Me.COStrike9.Location = New System.Drawing.Point(263, 2)
        Me.COStrike9.Name = "COStrike9"
        Me.COStrike9.Size = New System.Drawing.Size(65, 21)
        Me.COStrike9.TabIndex = 40
        Me.COVerf9.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COVerf9.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COVerf9.DropDownHeight = 200
        Me.COVerf9.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COVerf9.FormattingEnabled = True
        Me.COVerf9.IntegralHeight = False
        Me.COVerf9.Location = New System.Drawing.Point(194, 2)
        Me.COVerf9.Name = "COVerf9"
        Me.COVerf9.Size = New System.Drawing.Size(65, 21)
        Me.COVerf9.TabIndex = 39
        Me.Panel8.Controls.Add(Me.COTyp8)
        Me.Panel8.Controls.Add(Me.COAktion8)
        Me.Panel8.Controls.Add(Me.COZins8)
        Me.Panel8.Controls.Add(Me.COStAz8)
        Me.Panel8.Controls.Add(Me.COSH8)
        Me.Panel8.Controls.Add(Me.COTheta8)
        Me.Panel8.Controls.Add(Me.COVega8)
        Me.Panel8.Controls.Add(Me.COGamma8)
        Me.Panel8.Controls.Add(Me.CODelta8)
        Me.Panel8.Controls.Add(Me.COIDivid8)
        Me.Panel8.Controls.Add(Me.COHdt8)
        Me.Panel8.Controls.Add(Me.COIV8)
        Me.Panel8.Controls.Add(Me.COLfzt8)
        Me.Panel8.Controls.Add(Me.COKontrakte8)
        Me.Panel8.Controls.Add(Me.COPraemie8)
        Me.Panel8.Controls.Add(Me.COKurs8)
        Me.Panel8.Controls.Add(Me.COStrike8)
        Me.Panel8.Controls.Add(Me.COVerf8)
        Me.Panel8.Location = New System.Drawing.Point(69, 303)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(935, 26)
        Me.Panel8.TabIndex = 84
        Me.COTyp8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTyp8.FlatAppearance.BorderSize = 0
        Me.COTyp8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTyp8.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COTyp8.Location = New System.Drawing.Point(32, 2)
        Me.COTyp8.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTyp8.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTyp8.Name = "COTyp8"
        Me.COTyp8.Size = New System.Drawing.Size(27, 23)
        Me.COTyp8.TabIndex = 76
        Me.COTyp8.Text = "Call"
        Me.COTyp8.UseVisualStyleBackColor = True
        Me.COAktion8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COAktion8.FlatAppearance.BorderSize = 0
        Me.COAktion8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COAktion8.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COAktion8.Location = New System.Drawing.Point(2, 2)
        Me.COAktion8.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COAktion8.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COAktion8.Name = "COAktion8"
        Me.COAktion8.Size = New System.Drawing.Size(27, 23)
        Me.COAktion8.TabIndex = 75
        Me.COAktion8.Text = "Buy"
        Me.COAktion8.UseVisualStyleBackColor = True
        Me.COZins8.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COZins8.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COZins8.Location = New System.Drawing.Point(625, 3)
        Me.COZins8.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COZins8.Name = "COZins8"
        Me.COZins8.Size = New System.Drawing.Size(40, 20)
        Me.COZins8.TabIndex = 41
        Me.COZins8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COStAz8.AutoSize = True
        Me.COStAz8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COStAz8.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COStAz8.Location = New System.Drawing.Point(330, 5)
        Me.COStAz8.Name = "COStAz8"
        Me.COStAz8.Size = New System.Drawing.Size(17, 16)
        Me.COStAz8.TabIndex = 39
        Me.COStAz8.Text = "A"
        Me.COSH8.AutoSize = True
        Me.COSH8.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COSH8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COSH8.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COSH8.Location = New System.Drawing.Point(458, 3)
        Me.COSH8.MinimumSize = New System.Drawing.Size(72, 18)
        Me.COSH8.Name = "COSH8"
        Me.COSH8.Size = New System.Drawing.Size(72, 18)
        Me.COSH8.TabIndex = 40
        Me.COSH8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.COTheta8.AutoSize = True
        Me.COTheta8.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.COTheta8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COTheta8.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COTheta8.Location = New System.Drawing.Point(878, 3)
        Me.COTheta8.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COTheta8.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COTheta8.Name = "COTheta8"
        Me.COTheta8.Size = New System.Drawing.Size(51, 20)
        Me.COTheta8.TabIndex = 40
        Me.COTheta8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.COVega8.AutoSize = True
        Me.COVega8.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.COVega8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COVega8.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COVega8.Location = New System.Drawing.Point(823, 3)
        Me.COVega8.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COVega8.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COVega8.Name = "COVega8"
        Me.COVega8.Size = New System.Drawing.Size(51, 20)
        Me.COVega8.TabIndex = 40
        Me.COVega8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.COGamma8.AutoSize = True
        Me.COGamma8.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.COGamma8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COGamma8.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COGamma8.Location = New System.Drawing.Point(768, 3)
        Me.COGamma8.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COGamma8.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COGamma8.Name = "COGamma8"
        Me.COGamma8.Size = New System.Drawing.Size(51, 20)
        Me.COGamma8.TabIndex = 40
        Me.COGamma8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CODelta8.AutoSize = True
        Me.CODelta8.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.CODelta8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CODelta8.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.CODelta8.Location = New System.Drawing.Point(713, 3)
        Me.CODelta8.MaximumSize = New System.Drawing.Size(51, 20)
        Me.CODelta8.MinimumSize = New System.Drawing.Size(51, 20)
        Me.CODelta8.Name = "CODelta8"
        Me.CODelta8.Size = New System.Drawing.Size(51, 20)
        Me.CODelta8.TabIndex = 40
        Me.CODelta8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.COIDivid8.AutoSize = True
        Me.COIDivid8.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.COIDivid8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COIDivid8.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COIDivid8.Location = New System.Drawing.Point(669, 3)
        Me.COIDivid8.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid8.MinimumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid8.Name = "COIDivid8"
        Me.COIDivid8.Size = New System.Drawing.Size(40, 20)
        Me.COIDivid8.TabIndex = 40
        Me.COIDivid8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.COHdt8.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COHdt8.DropDownHeight = 200
        Me.COHdt8.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COHdt8.FormattingEnabled = True
        Me.COHdt8.IntegralHeight = False
        Me.COHdt8.Location = New System.Drawing.Point(63, 2)
        Me.COHdt8.Name = "COHdt8"
        Me.COHdt8.Size = New System.Drawing.Size(65, 21)
        Me.COHdt8.TabIndex = 39
        Me.COIV8.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COIV8.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COIV8.Location = New System.Drawing.Point(581, 2)
        Me.COIV8.Name = "COIV8"
        Me.COIV8.Size = New System.Drawing.Size(40, 20)
        Me.COIV8.TabIndex = 40
        Me.COIV8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COLfzt8.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COLfzt8.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COLfzt8.Location = New System.Drawing.Point(537, 2)
        Me.COLfzt8.Name = "COLfzt8"
        Me.COLfzt8.Size = New System.Drawing.Size(40, 20)
        Me.COLfzt8.TabIndex = 40
        Me.COLfzt8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKontrakte8.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COKontrakte8.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COKontrakte8.Location = New System.Drawing.Point(401, 2)
        Me.COKontrakte8.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.COKontrakte8.Name = "COKontrakte8"
        Me.COKontrakte8.Size = New System.Drawing.Size(53, 20)
        Me.COKontrakte8.TabIndex = 38
        Me.COKontrakte8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKontrakte8.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.COPraemie8.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COPraemie8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COPraemie8.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COPraemie8.Location = New System.Drawing.Point(347, 2)
        Me.COPraemie8.Margin = New System.Windows.Forms.Padding(1)
        Me.COPraemie8.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie8.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie8.Name = "COPraemie8"
        Me.COPraemie8.Size = New System.Drawing.Size(51, 20)
        Me.COPraemie8.TabIndex = 39
        Me.COPraemie8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKurs8.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COKurs8.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COKurs8.Location = New System.Drawing.Point(132, 2)
        Me.COKurs8.Name = "COKurs8"
        Me.COKurs8.Size = New System.Drawing.Size(57, 20)
        Me.COKurs8.TabIndex = 38
        Me.COKurs8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COStrike8.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COStrike8.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COStrike8.DropDownHeight = 200
        Me.COStrike8.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COStrike8.FormattingEnabled = True
        Me.COStrike8.IntegralHeight = False
        Me.COStrike8.Location = New System.Drawing.Point(263, 2)
        Me.COStrike8.Name = "COStrike8"
        Me.COStrike8.Size = New System.Drawing.Size(65, 21)
        Me.COStrike8.TabIndex = 40
        Me.COVerf8.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COVerf8.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COVerf8.DropDownHeight = 200
        Me.COVerf8.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COVerf8.FormattingEnabled = True
        Me.COVerf8.IntegralHeight = False
        Me.COVerf8.Location = New System.Drawing.Point(194, 2)
        Me.COVerf8.Name = "COVerf8"
        Me.COVerf8.Size = New System.Drawing.Size(65, 21)
        Me.COVerf8.TabIndex = 39
        Me.Panel7.Controls.Add(Me.COTyp7)
        Me.Panel7.Controls.Add(Me.COAktion7)
        Me.Panel7.Controls.Add(Me.COZins7)
        Me.Panel7.Controls.Add(Me.COStAz7)
        Me.Panel7.Controls.Add(Me.COSH7)
        Me.Panel7.Controls.Add(Me.COTheta7)
        Me.Panel7.Controls.Add(Me.COVega7)
        Me.Panel7.Controls.Add(Me.COGamma7)
        Me.Panel7.Controls.Add(Me.CODelta7)
        Me.Panel7.Controls.Add(Me.COIDivid7)
        Me.Panel7.Controls.Add(Me.COHdt7)
        Me.Panel7.Controls.Add(Me.COIV7)
        Me.Panel7.Controls.Add(Me.COLfzt7)
        Me.Panel7.Controls.Add(Me.COKontrakte7)
        Me.Panel7.Controls.Add(Me.COPraemie7)
        Me.Panel7.Controls.Add(Me.COKurs7)
        Me.Panel7.Controls.Add(Me.COStrike7)
        Me.Panel7.Controls.Add(Me.COVerf7)
        Me.Panel7.Location = New System.Drawing.Point(69, 276)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(935, 26)
        Me.Panel7.TabIndex = 83
        Me.COTyp7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTyp7.FlatAppearance.BorderSize = 0
        Me.COTyp7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTyp7.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COTyp7.Location = New System.Drawing.Point(32, 2)
        Me.COTyp7.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTyp7.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTyp7.Name = "COTyp7"
        Me.COTyp7.Size = New System.Drawing.Size(27, 23)
        Me.COTyp7.TabIndex = 76
        Me.COTyp7.Text = "Call"
        Me.COTyp7.UseVisualStyleBackColor = True
        Me.COAktion7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COAktion7.FlatAppearance.BorderSize = 0
        Me.COAktion7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COAktion7.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COAktion7.Location = New System.Drawing.Point(2, 2)
        Me.COAktion7.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COAktion7.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COAktion7.Name = "COAktion7"
        Me.COAktion7.Size = New System.Drawing.Size(27, 23)
        Me.COAktion7.TabIndex = 75
        Me.COAktion7.Text = "Buy"
        Me.COAktion7.UseVisualStyleBackColor = True
        Me.COZins7.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COZins7.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COZins7.Location = New System.Drawing.Point(625, 3)
        Me.COZins7.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COZins7.Name = "COZins7"
        Me.COZins7.Size = New System.Drawing.Size(40, 20)
        Me.COZins7.TabIndex = 41
        Me.COZins7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COStAz7.AutoSize = True
        Me.COStAz7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COStAz7.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COStAz7.Location = New System.Drawing.Point(330, 5)
        Me.COStAz7.Name = "COStAz7"
        Me.COStAz7.Size = New System.Drawing.Size(17, 16)
        Me.COStAz7.TabIndex = 39
        Me.COStAz7.Text = "A"
        Me.COSH7.AutoSize = True
        Me.COSH7.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COSH7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COSH7.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COSH7.Location = New System.Drawing.Point(458, 3)
        Me.COSH7.MinimumSize = New System.Drawing.Size(72, 18)
        Me.COSH7.Name = "COSH7"
        Me.COSH7.Size = New System.Drawing.Size(72, 18)
        Me.COSH7.TabIndex = 40
        Me.COSH7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.COTheta7.AutoSize = True
        Me.COTheta7.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.COTheta7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COTheta7.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COTheta7.Location = New System.Drawing.Point(878, 3)
        Me.COTheta7.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COTheta7.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COTheta7.Name = "COTheta7"
        Me.COTheta7.Size = New System.Drawing.Size(51, 20)
        Me.COTheta7.TabIndex = 40
        Me.COTheta7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.COVega7.AutoSize = True
        Me.COVega7.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.COVega7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COVega7.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COVega7.Location = New System.Drawing.Point(823, 3)
        Me.COVega7.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COVega7.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COVega7.Name = "COVega7"
        Me.COVega7.Size = New System.Drawing.Size(51, 20)
        Me.COVega7.TabIndex = 40
        Me.COVega7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.COGamma7.AutoSize = True
        Me.COGamma7.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.COGamma7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COGamma7.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COGamma7.Location = New System.Drawing.Point(768, 3)
        Me.COGamma7.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COGamma7.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COGamma7.Name = "COGamma7"
        Me.COGamma7.Size = New System.Drawing.Size(51, 20)
        Me.COGamma7.TabIndex = 40
        Me.COGamma7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CODelta7.AutoSize = True
        Me.CODelta7.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.CODelta7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CODelta7.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.CODelta7.Location = New System.Drawing.Point(713, 3)
        Me.CODelta7.MaximumSize = New System.Drawing.Size(51, 20)
        Me.CODelta7.MinimumSize = New System.Drawing.Size(51, 20)
        Me.CODelta7.Name = "CODelta7"
        Me.CODelta7.Size = New System.Drawing.Size(51, 20)
        Me.CODelta7.TabIndex = 40
        Me.CODelta7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.COIDivid7.AutoSize = True
        Me.COIDivid7.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.COIDivid7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COIDivid7.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COIDivid7.Location = New System.Drawing.Point(669, 3)
        Me.COIDivid7.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid7.MinimumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid7.Name = "COIDivid7"
        Me.COIDivid7.Size = New System.Drawing.Size(40, 20)
        Me.COIDivid7.TabIndex = 40
        Me.COIDivid7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.COHdt7.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COHdt7.DropDownHeight = 200
        Me.COHdt7.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COHdt7.FormattingEnabled = True
        Me.COHdt7.IntegralHeight = False
        Me.COHdt7.Location = New System.Drawing.Point(63, 2)
        Me.COHdt7.Name = "COHdt7"
        Me.COHdt7.Size = New System.Drawing.Size(65, 21)
        Me.COHdt7.TabIndex = 39
        Me.COIV7.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COIV7.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COIV7.Location = New System.Drawing.Point(581, 2)
        Me.COIV7.Name = "COIV7"
        Me.COIV7.Size = New System.Drawing.Size(40, 20)
        Me.COIV7.TabIndex = 40
        Me.COIV7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COLfzt7.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COLfzt7.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COLfzt7.Location = New System.Drawing.Point(537, 2)
        Me.COLfzt7.Name = "COLfzt7"
        Me.COLfzt7.Size = New System.Drawing.Size(40, 20)
        Me.COLfzt7.TabIndex = 40
        Me.COLfzt7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKontrakte7.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COKontrakte7.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COKontrakte7.Location = New System.Drawing.Point(401, 2)
        Me.COKontrakte7.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.COKontrakte7.Name = "COKontrakte7"
        Me.COKontrakte7.Size = New System.Drawing.Size(53, 20)
        Me.COKontrakte7.TabIndex = 38
        Me.COKontrakte7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKontrakte7.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.COPraemie7.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COPraemie7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COPraemie7.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COPraemie7.Location = New System.Drawing.Point(347, 2)
        Me.COPraemie7.Margin = New System.Windows.Forms.Padding(1)
        Me.COPraemie7.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie7.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie7.Name = "COPraemie7"
        Me.COPraemie7.Size = New System.Drawing.Size(51, 20)
        Me.COPraemie7.TabIndex = 39
        Me.COPraemie7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKurs7.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COKurs7.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COKurs7.Location = New System.Drawing.Point(132, 2)
        Me.COKurs7.Name = "COKurs7"
        Me.COKurs7.Size = New System.Drawing.Size(57, 20)
        Me.COKurs7.TabIndex = 38
        Me.COKurs7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COStrike7.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COStrike7.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COStrike7.DropDownHeight = 200
        Me.COStrike7.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COStrike7.FormattingEnabled = True
        Me.COStrike7.IntegralHeight = False
        Me.COStrike7.Location = New System.Drawing.Point(263, 2)
        Me.COStrike7.Name = "COStrike7"
        Me.COStrike7.Size = New System.Drawing.Size(65, 21)
        Me.COStrike7.TabIndex = 40
        Me.COVerf7.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COVerf7.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COVerf7.DropDownHeight = 200
        Me.COVerf7.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COVerf7.FormattingEnabled = True
        Me.COVerf7.IntegralHeight = False
        Me.COVerf7.Location = New System.Drawing.Point(194, 2)
        Me.COVerf7.Name = "COVerf7"
        Me.COVerf7.Size = New System.Drawing.Size(65, 21)
        Me.COVerf7.TabIndex = 39
        Me.Panel6.Controls.Add(Me.COTyp6)
        Me.Panel6.Controls.Add(Me.COAktion6)
        Me.Panel6.Controls.Add(Me.COZins6)
        Me.Panel6.Controls.Add(Me.COStAz6)
        Me.Panel6.Controls.Add(Me.COSH6)
        Me.Panel6.Controls.Add(Me.COTheta6)
        Me.Panel6.Controls.Add(Me.COVega6)
        Me.Panel6.Controls.Add(Me.COGamma6)
        Me.Panel6.Controls.Add(Me.CODelta6)
        Me.Panel6.Controls.Add(Me.COIDivid6)
        Me.Panel6.Controls.Add(Me.COHdt6)
        Me.Panel6.Controls.Add(Me.COIV6)
        Me.Panel6.Controls.Add(Me.COLfzt6)
        Me.Panel6.Controls.Add(Me.COKontrakte6)
        Me.Panel6.Controls.Add(Me.COPraemie6)
        Me.Panel6.Controls.Add(Me.COKurs6)
        Me.Panel6.Controls.Add(Me.COStrike6)
        Me.Panel6.Controls.Add(Me.COVerf6)
        Me.Panel6.Location = New System.Drawing.Point(69, 249)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(935, 26)
        Me.Panel6.TabIndex = 82
        Me.COTyp6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTyp6.FlatAppearance.BorderSize = 0
        Me.COTyp6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTyp6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COTyp6.Location = New System.Drawing.Point(32, 2)
        Me.COTyp6.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTyp6.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTyp6.Name = "COTyp6"
        Me.COTyp6.Size = New System.Drawing.Size(27, 23)
        Me.COTyp6.TabIndex = 76
        Me.COTyp6.Text = "Call"
        Me.COTyp6.UseVisualStyleBackColor = True
        Me.COAktion6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COAktion6.FlatAppearance.BorderSize = 0
        Me.COAktion6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COAktion6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COAktion6.Location = New System.Drawing.Point(2, 2)
        Me.COAktion6.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COAktion6.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COAktion6.Name = "COAktion6"
        Me.COAktion6.Size = New System.Drawing.Size(27, 23)
        Me.COAktion6.TabIndex = 75
        Me.COAktion6.Text = "Buy"
        Me.COAktion6.UseVisualStyleBackColor = True
        Me.COZins6.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COZins6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COZins6.Location = New System.Drawing.Point(625, 3)
        Me.COZins6.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COZins6.Name = "COZins6"
        Me.COZins6.Size = New System.Drawing.Size(40, 20)
        Me.COZins6.TabIndex = 41
        Me.COZins6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COStAz6.AutoSize = True
        Me.COStAz6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COStAz6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COStAz6.Location = New System.Drawing.Point(330, 5)
        Me.COStAz6.Name = "COStAz6"
        Me.COStAz6.Size = New System.Drawing.Size(17, 16)
        Me.COStAz6.TabIndex = 39
        Me.COStAz6.Text = "A"
        Me.COSH6.AutoSize = True
        Me.COSH6.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COSH6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COSH6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COSH6.Location = New System.Drawing.Point(458, 3)
        Me.COSH6.MinimumSize = New System.Drawing.Size(72, 18)
        Me.COSH6.Name = "COSH6"
        Me.COSH6.Size = New System.Drawing.Size(72, 18)
        Me.COSH6.TabIndex = 40
        Me.COSH6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.COTheta6.AutoSize = True
        Me.COTheta6.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.COTheta6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COTheta6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COTheta6.Location = New System.Drawing.Point(878, 3)
        Me.COTheta6.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COTheta6.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COTheta6.Name = "COTheta6"
        Me.COTheta6.Size = New System.Drawing.Size(51, 20)
        Me.COTheta6.TabIndex = 40
        Me.COTheta6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.COVega6.AutoSize = True
        Me.COVega6.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.COVega6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COVega6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COVega6.Location = New System.Drawing.Point(823, 3)
        Me.COVega6.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COVega6.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COVega6.Name = "COVega6"
        Me.COVega6.Size = New System.Drawing.Size(51, 20)
        Me.COVega6.TabIndex = 40
        Me.COVega6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.COGamma6.AutoSize = True
        Me.COGamma6.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.COGamma6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COGamma6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COGamma6.Location = New System.Drawing.Point(768, 3)
        Me.COGamma6.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COGamma6.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COGamma6.Name = "COGamma6"
        Me.COGamma6.Size = New System.Drawing.Size(51, 20)
        Me.COGamma6.TabIndex = 40
        Me.COGamma6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CODelta6.AutoSize = True
        Me.CODelta6.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.CODelta6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CODelta6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.CODelta6.Location = New System.Drawing.Point(713, 3)
        Me.CODelta6.MaximumSize = New System.Drawing.Size(51, 20)
        Me.CODelta6.MinimumSize = New System.Drawing.Size(51, 20)
        Me.CODelta6.Name = "CODelta6"
        Me.CODelta6.Size = New System.Drawing.Size(51, 20)
        Me.CODelta6.TabIndex = 40
        Me.CODelta6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.COIDivid6.AutoSize = True
        Me.COIDivid6.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.COIDivid6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COIDivid6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COIDivid6.Location = New System.Drawing.Point(669, 3)
        Me.COIDivid6.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid6.MinimumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid6.Name = "COIDivid6"
        Me.COIDivid6.Size = New System.Drawing.Size(40, 20)
        Me.COIDivid6.TabIndex = 40
        Me.COIDivid6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.COHdt6.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COHdt6.DropDownHeight = 200
        Me.COHdt6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COHdt6.FormattingEnabled = True
        Me.COHdt6.IntegralHeight = False
        Me.COHdt6.Location = New System.Drawing.Point(63, 2)
        Me.COHdt6.Name = "COHdt6"
        Me.COHdt6.Size = New System.Drawing.Size(65, 21)
        Me.COHdt6.TabIndex = 39
        Me.COIV6.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COIV6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COIV6.Location = New System.Drawing.Point(581, 2)
        Me.COIV6.Name = "COIV6"
        Me.COIV6.Size = New System.Drawing.Size(40, 20)
        Me.COIV6.TabIndex = 40
        Me.COIV6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COLfzt6.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COLfzt6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COLfzt6.Location = New System.Drawing.Point(537, 2)
        Me.COLfzt6.Name = "COLfzt6"
        Me.COLfzt6.Size = New System.Drawing.Size(40, 20)
        Me.COLfzt6.TabIndex = 40
        Me.COLfzt6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKontrakte6.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COKontrakte6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COKontrakte6.Location = New System.Drawing.Point(401, 2)
        Me.COKontrakte6.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.COKontrakte6.Name = "COKontrakte6"
        Me.COKontrakte6.Size = New System.Drawing.Size(53, 20)
        Me.COKontrakte6.TabIndex = 38
        Me.COKontrakte6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKontrakte6.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.COPraemie6.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COPraemie6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COPraemie6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COPraemie6.Location = New System.Drawing.Point(347, 2)
        Me.COPraemie6.Margin = New System.Windows.Forms.Padding(1)
        Me.COPraemie6.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie6.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie6.Name = "COPraemie6"
        Me.COPraemie6.Size = New System.Drawing.Size(51, 20)
        Me.COPraemie6.TabIndex = 39
        Me.COPraemie6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKurs6.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COKurs6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COKurs6.Location = New System.Drawing.Point(132, 2)
        Me.COKurs6.Name = "COKurs6"
        Me.COKurs6.Size = New System.Drawing.Size(57, 20)
        Me.COKurs6.TabIndex = 38
        Me.COKurs6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COStrike6.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COStrike6.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COStrike6.DropDownHeight = 200
        Me.COStrike6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COStrike6.FormattingEnabled = True
        Me.COStrike6.IntegralHeight = False
        Me.COStrike6.Location = New System.Drawing.Point(263, 2)
        Me.COStrike6.Name = "COStrike6"
        Me.COStrike6.Size = New System.Drawing.Size(65, 21)
        Me.COStrike6.TabIndex = 40
        Me.COVerf6.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COVerf6.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COVerf6.DropDownHeight = 200
        Me.COVerf6.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COVerf6.FormattingEnabled = True
        Me.COVerf6.IntegralHeight = False
        Me.COVerf6.Location = New System.Drawing.Point(194, 2)
        Me.COVerf6.Name = "COVerf6"
        Me.COVerf6.Size = New System.Drawing.Size(65, 21)
        Me.COVerf6.TabIndex = 39
        Me.Panel5.Controls.Add(Me.COTyp5)
        Me.Panel5.Controls.Add(Me.COAktion5)
        Me.Panel5.Controls.Add(Me.COZins5)
        Me.Panel5.Controls.Add(Me.COStAz5)
        Me.Panel5.Controls.Add(Me.COSH5)
        Me.Panel5.Controls.Add(Me.COTheta5)
        Me.Panel5.Controls.Add(Me.COVega5)
        Me.Panel5.Controls.Add(Me.COGamma5)
        Me.Panel5.Controls.Add(Me.CODelta5)
        Me.Panel5.Controls.Add(Me.COIDivid5)
        Me.Panel5.Controls.Add(Me.COHdt5)
        Me.Panel5.Controls.Add(Me.COIV5)
        Me.Panel5.Controls.Add(Me.COLfzt5)
        Me.Panel5.Controls.Add(Me.COKontrakte5)
        Me.Panel5.Controls.Add(Me.COPraemie5)
        Me.Panel5.Controls.Add(Me.COKurs5)
        Me.Panel5.Controls.Add(Me.COStrike5)
        Me.Panel5.Controls.Add(Me.COVerf5)
        Me.Panel5.Location = New System.Drawing.Point(69, 222)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(935, 26)
        Me.Panel5.TabIndex = 81
        Me.COTyp5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTyp5.FlatAppearance.BorderSize = 0
        Me.COTyp5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTyp5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COTyp5.Location = New System.Drawing.Point(32, 2)
        Me.COTyp5.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTyp5.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTyp5.Name = "COTyp5"
        Me.COTyp5.Size = New System.Drawing.Size(27, 23)
        Me.COTyp5.TabIndex = 76
        Me.COTyp5.Text = "Call"
        Me.COTyp5.UseVisualStyleBackColor = True
        Me.COAktion5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COAktion5.FlatAppearance.BorderSize = 0
        Me.COAktion5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COAktion5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COAktion5.Location = New System.Drawing.Point(2, 2)
        Me.COAktion5.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COAktion5.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COAktion5.Name = "COAktion5"
        Me.COAktion5.Size = New System.Drawing.Size(27, 23)
        Me.COAktion5.TabIndex = 75
        Me.COAktion5.Text = "Buy"
        Me.COAktion5.UseVisualStyleBackColor = True
        Me.COZins5.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COZins5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COZins5.Location = New System.Drawing.Point(625, 3)
        Me.COZins5.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COZins5.Name = "COZins5"
        Me.COZins5.Size = New System.Drawing.Size(40, 20)
        Me.COZins5.TabIndex = 41
        Me.COZins5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COStAz5.AutoSize = True
        Me.COStAz5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COStAz5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COStAz5.Location = New System.Drawing.Point(330, 5)
        Me.COStAz5.Name = "COStAz5"
        Me.COStAz5.Size = New System.Drawing.Size(17, 16)
        Me.COStAz5.TabIndex = 39
        Me.COStAz5.Text = "A"
        Me.COSH5.AutoSize = True
        Me.COSH5.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COSH5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COSH5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COSH5.Location = New System.Drawing.Point(458, 3)
        Me.COSH5.MinimumSize = New System.Drawing.Size(72, 18)
        Me.COSH5.Name = "COSH5"
        Me.COSH5.Size = New System.Drawing.Size(72, 18)
        Me.COSH5.TabIndex = 40
        Me.COSH5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.COTheta5.AutoSize = True
        Me.COTheta5.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.COTheta5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COTheta5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COTheta5.Location = New System.Drawing.Point(878, 3)
        Me.COTheta5.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COTheta5.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COTheta5.Name = "COTheta5"
        Me.COTheta5.Size = New System.Drawing.Size(51, 20)
        Me.COTheta5.TabIndex = 40
        Me.COTheta5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.COVega5.AutoSize = True
        Me.COVega5.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.COVega5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COVega5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COVega5.Location = New System.Drawing.Point(823, 3)
        Me.COVega5.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COVega5.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COVega5.Name = "COVega5"
        Me.COVega5.Size = New System.Drawing.Size(51, 20)
        Me.COVega5.TabIndex = 40
        Me.COVega5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.COGamma5.AutoSize = True
        Me.COGamma5.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.COGamma5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COGamma5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COGamma5.Location = New System.Drawing.Point(768, 3)
        Me.COGamma5.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COGamma5.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COGamma5.Name = "COGamma5"
        Me.COGamma5.Size = New System.Drawing.Size(51, 20)
        Me.COGamma5.TabIndex = 40
        Me.COGamma5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CODelta5.AutoSize = True
        Me.CODelta5.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.CODelta5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CODelta5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.CODelta5.Location = New System.Drawing.Point(713, 3)
        Me.CODelta5.MaximumSize = New System.Drawing.Size(51, 20)
        Me.CODelta5.MinimumSize = New System.Drawing.Size(51, 20)
        Me.CODelta5.Name = "CODelta5"
        Me.CODelta5.Size = New System.Drawing.Size(51, 20)
        Me.CODelta5.TabIndex = 40
        Me.CODelta5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.COIDivid5.AutoSize = True
        Me.COIDivid5.BackColor = System.Drawing.Color.FromArgb(236, 248, 255)
        Me.COIDivid5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COIDivid5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COIDivid5.Location = New System.Drawing.Point(669, 3)
        Me.COIDivid5.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid5.MinimumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid5.Name = "COIDivid5"
        Me.COIDivid5.Size = New System.Drawing.Size(40, 20)
        Me.COIDivid5.TabIndex = 40
        Me.COIDivid5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.COHdt5.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COHdt5.DropDownHeight = 200
        Me.COHdt5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COHdt5.FormattingEnabled = True
        Me.COHdt5.IntegralHeight = False
        Me.COHdt5.Location = New System.Drawing.Point(63, 2)
        Me.COHdt5.Name = "COHdt5"
        Me.COHdt5.Size = New System.Drawing.Size(65, 21)
        Me.COHdt5.TabIndex = 39
        Me.COIV5.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COIV5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COIV5.Location = New System.Drawing.Point(581, 2)
        Me.COIV5.Name = "COIV5"
        Me.COIV5.Size = New System.Drawing.Size(40, 20)
        Me.COIV5.TabIndex = 40
        Me.COIV5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COLfzt5.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COLfzt5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COLfzt5.Location = New System.Drawing.Point(537, 2)
        Me.COLfzt5.Name = "COLfzt5"
        Me.COLfzt5.Size = New System.Drawing.Size(40, 20)
        Me.COLfzt5.TabIndex = 40
        Me.COLfzt5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKontrakte5.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COKontrakte5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COKontrakte5.Location = New System.Drawing.Point(401, 2)
        Me.COKontrakte5.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.COKontrakte5.Name = "COKontrakte5"
        Me.COKontrakte5.Size = New System.Drawing.Size(53, 20)
        Me.COKontrakte5.TabIndex = 38
        Me.COKontrakte5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKontrakte5.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.COPraemie5.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COPraemie5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COPraemie5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COPraemie5.Location = New System.Drawing.Point(347, 2)
        Me.COPraemie5.Margin = New System.Windows.Forms.Padding(1)
        Me.COPraemie5.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie5.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie5.Name = "COPraemie5"
        Me.COPraemie5.Size = New System.Drawing.Size(51, 20)
        Me.COPraemie5.TabIndex = 39
        Me.COPraemie5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKurs5.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COKurs5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COKurs5.Location = New System.Drawing.Point(132, 2)
        Me.COKurs5.Name = "COKurs5"
        Me.COKurs5.Size = New System.Drawing.Size(57, 20)
        Me.COKurs5.TabIndex = 38
        Me.COKurs5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COStrike5.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COStrike5.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COStrike5.DropDownHeight = 200
        Me.COStrike5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COStrike5.FormattingEnabled = True
        Me.COStrike5.IntegralHeight = False
        Me.COStrike5.Location = New System.Drawing.Point(263, 2)
        Me.COStrike5.Name = "COStrike5"
        Me.COStrike5.Size = New System.Drawing.Size(65, 21)
        Me.COStrike5.TabIndex = 40
        Me.COVerf5.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COVerf5.BackColor = System.Drawing.Color.FromArgb(255, 255, 254)
        Me.COVerf5.DropDownHeight = 200
        Me.COVerf5.ForeColor = System.Drawing.Color.FromArgb(12, 9, 157)
        Me.COVerf5.FormattingEnabled = True
        Me.COVerf5.IntegralHeight = False
        Me.COVerf5.Location = New System.Drawing.Point(194, 2)
        Me.COVerf5.Name = "COVerf5"
        Me.COVerf5.Size = New System.Drawing.Size(65, 21)
        Me.COVerf5.TabIndex = 39
        Me.Panel4.Controls.Add(Me.COTyp4)
        Me.Panel4.Controls.Add(Me.COAktion4)
        Me.Panel4.Controls.Add(Me.COZins4)
        Me.Panel4.Controls.Add(Me.COStAz4)
        Me.Panel4.Controls.Add(Me.COSH4)
        Me.Panel4.Controls.Add(Me.COTheta4)
        Me.Panel4.Controls.Add(Me.COVega4)
        Me.Panel4.Controls.Add(Me.COGamma4)
        Me.Panel4.Controls.Add(Me.CODelta4)
        Me.Panel4.Controls.Add(Me.COIDivid4)
        Me.Panel4.Controls.Add(Me.COHdt4)
        Me.Panel4.Controls.Add(Me.COIV4)
        Me.Panel4.Controls.Add(Me.COLfzt4)
        Me.Panel4.Controls.Add(Me.COKontrakte4)
        Me.Panel4.Controls.Add(Me.COPraemie4)
        Me.Panel4.Controls.Add(Me.COKurs4)
        Me.Panel4.Controls.Add(Me.COStrike4)
    End Sub

End Class
