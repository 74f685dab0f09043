Partial Public Class fmStrategie
    Inherits System.Windows.Forms.Form

    'Hinweis: Die Prozedur ist für Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Panel4.Controls.Add(COVerf4)

        Panel4.Location = New System.Drawing.Point(69, 195)
        Panel4.Name = "Panel4"
        Panel4.Size = New System.Drawing.Size(935, 26)
        Panel4.TabIndex = 80

        COTyp4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        COTyp4.FlatAppearance.BorderSize = 0
        COTyp4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        COTyp4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COTyp4.Location = New System.Drawing.Point(32, 2)
        COTyp4.MaximumSize = New System.Drawing.Size(27, 23)
        COTyp4.MinimumSize = New System.Drawing.Size(27, 23)
        COTyp4.Name = "COTyp4"
        COTyp4.Size = New System.Drawing.Size(27, 23)
        COTyp4.TabIndex = 76
        COTyp4.Text = "Call"
        COTyp4.UseVisualStyleBackColor = True

        COAktion4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        COAktion4.FlatAppearance.BorderSize = 0
        COAktion4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        COAktion4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COAktion4.Location = New System.Drawing.Point(2, 2)
        COAktion4.MaximumSize = New System.Drawing.Size(27, 23)
        COAktion4.MinimumSize = New System.Drawing.Size(27, 23)
        COAktion4.Name = "COAktion4"
        COAktion4.Size = New System.Drawing.Size(27, 23)
        COAktion4.TabIndex = 75
        COAktion4.Text = "Buy"
        COAktion4.UseVisualStyleBackColor = True

        COZins4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COZins4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COZins4.Location = New System.Drawing.Point(625, 3)
        COZins4.MaximumSize = New System.Drawing.Size(40, 20)
        COZins4.Name = "COZins4"
        COZins4.Size = New System.Drawing.Size(40, 20)
        COZins4.TabIndex = 41
        COZins4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        COStAz4.AutoSize = True
        COStAz4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        COStAz4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COStAz4.Location = New System.Drawing.Point(330, 5)
        COStAz4.Name = "COStAz4"
        COStAz4.Size = New System.Drawing.Size(17, 16)
        COStAz4.TabIndex = 39
        COStAz4.Text = "A"

        COSH4.AutoSize = True
        COSH4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COSH4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        COSH4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COSH4.Location = New System.Drawing.Point(458, 3)
        COSH4.MinimumSize = New System.Drawing.Size(72, 18)
        COSH4.Name = "COSH4"
        COSH4.Size = New System.Drawing.Size(72, 18)
        COSH4.TabIndex = 40
        COSH4.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        COTheta4.AutoSize = True
        COTheta4.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        COTheta4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        COTheta4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COTheta4.Location = New System.Drawing.Point(878, 3)
        COTheta4.MaximumSize = New System.Drawing.Size(51, 20)
        COTheta4.MinimumSize = New System.Drawing.Size(51, 20)
        COTheta4.Name = "COTheta4"
        COTheta4.Size = New System.Drawing.Size(51, 20)
        COTheta4.TabIndex = 40
        COTheta4.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        COVega4.AutoSize = True
        COVega4.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        COVega4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        COVega4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COVega4.Location = New System.Drawing.Point(823, 3)
        COVega4.MaximumSize = New System.Drawing.Size(51, 20)
        COVega4.MinimumSize = New System.Drawing.Size(51, 20)
        COVega4.Name = "COVega4"
        COVega4.Size = New System.Drawing.Size(51, 20)
        COVega4.TabIndex = 40
        COVega4.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        COGamma4.AutoSize = True
        COGamma4.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        COGamma4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        COGamma4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COGamma4.Location = New System.Drawing.Point(768, 3)
        COGamma4.MaximumSize = New System.Drawing.Size(51, 20)
        COGamma4.MinimumSize = New System.Drawing.Size(51, 20)
        COGamma4.Name = "COGamma4"
        COGamma4.Size = New System.Drawing.Size(51, 20)
        COGamma4.TabIndex = 40
        COGamma4.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        CODelta4.AutoSize = True
        CODelta4.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        CODelta4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        CODelta4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        CODelta4.Location = New System.Drawing.Point(713, 3)
        CODelta4.MaximumSize = New System.Drawing.Size(51, 20)
        CODelta4.MinimumSize = New System.Drawing.Size(51, 20)
        CODelta4.Name = "CODelta4"
        CODelta4.Size = New System.Drawing.Size(51, 20)
        CODelta4.TabIndex = 40
        CODelta4.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        COIDivid4.AutoSize = True
        COIDivid4.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        COIDivid4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        COIDivid4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COIDivid4.Location = New System.Drawing.Point(669, 3)
        COIDivid4.MaximumSize = New System.Drawing.Size(40, 20)
        COIDivid4.MinimumSize = New System.Drawing.Size(40, 20)
        COIDivid4.Name = "COIDivid4"
        COIDivid4.Size = New System.Drawing.Size(40, 20)
        COIDivid4.TabIndex = 40
        COIDivid4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter

        COHdt4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COHdt4.DropDownHeight = 200
        COHdt4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COHdt4.FormattingEnabled = True
        COHdt4.IntegralHeight = False
        COHdt4.Location = New System.Drawing.Point(63, 2)
        COHdt4.Name = "COHdt4"
        COHdt4.Size = New System.Drawing.Size(65, 21)
        COHdt4.TabIndex = 39

        COIV4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COIV4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COIV4.Location = New System.Drawing.Point(581, 2)
        COIV4.Name = "COIV4"
        COIV4.Size = New System.Drawing.Size(40, 20)
        COIV4.TabIndex = 40
        COIV4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        COLfzt4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COLfzt4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COLfzt4.Location = New System.Drawing.Point(537, 2)
        COLfzt4.Name = "COLfzt4"
        COLfzt4.Size = New System.Drawing.Size(40, 20)
        COLfzt4.TabIndex = 40
        COLfzt4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        COKontrakte4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COKontrakte4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COKontrakte4.Location = New System.Drawing.Point(401, 2)
        COKontrakte4.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        COKontrakte4.Name = "COKontrakte4"
        COKontrakte4.Size = New System.Drawing.Size(53, 20)
        COKontrakte4.TabIndex = 38
        COKontrakte4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        COKontrakte4.Value = New Decimal(New Integer() {1, 0, 0, 0})

        COPraemie4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COPraemie4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        COPraemie4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COPraemie4.Location = New System.Drawing.Point(347, 2)
        COPraemie4.Margin = New System.Windows.Forms.Padding(1)
        COPraemie4.MaximumSize = New System.Drawing.Size(51, 20)
        COPraemie4.MinimumSize = New System.Drawing.Size(51, 20)
        COPraemie4.Name = "COPraemie4"
        COPraemie4.Size = New System.Drawing.Size(51, 20)
        COPraemie4.TabIndex = 39
        COPraemie4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        COKurs4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COKurs4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COKurs4.Location = New System.Drawing.Point(132, 2)
        COKurs4.Name = "COKurs4"
        COKurs4.Size = New System.Drawing.Size(57, 20)
        COKurs4.TabIndex = 38
        COKurs4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        COStrike4.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        COStrike4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COStrike4.DropDownHeight = 200
        COStrike4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COStrike4.FormattingEnabled = True
        COStrike4.IntegralHeight = False
        COStrike4.Location = New System.Drawing.Point(263, 2)
        COStrike4.Name = "COStrike4"
        COStrike4.Size = New System.Drawing.Size(65, 21)
        COStrike4.TabIndex = 40

        COVerf4.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        COVerf4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COVerf4.DropDownHeight = 200
        COVerf4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COVerf4.FormattingEnabled = True
        COVerf4.IntegralHeight = False
        COVerf4.Location = New System.Drawing.Point(194, 2)
        COVerf4.Name = "COVerf4"
        COVerf4.Size = New System.Drawing.Size(65, 21)
        COVerf4.TabIndex = 39

        Panel3.Controls.Add(COTyp3)
        Panel3.Controls.Add(COAktion3)
        Panel3.Controls.Add(COZins3)
        Panel3.Controls.Add(COStAz3)
        Panel3.Controls.Add(COSH3)
        Panel3.Controls.Add(COIDivid3)
        Panel3.Controls.Add(COTheta3)
        Panel3.Controls.Add(COVega3)
        Panel3.Controls.Add(COGamma3)
        Panel3.Controls.Add(CODelta3)
        Panel3.Controls.Add(COHdt3)
        Panel3.Controls.Add(COIV3)
        Panel3.Controls.Add(COLfzt3)
        Panel3.Controls.Add(COKontrakte3)
        Panel3.Controls.Add(COPraemie3)
        Panel3.Controls.Add(COKurs3)
        Panel3.Controls.Add(COStrike3)
        Panel3.Controls.Add(COVerf3)
        Panel3.Location = New System.Drawing.Point(69, 168)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(935, 26)
        Panel3.TabIndex = 79

        COTyp3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        COTyp3.FlatAppearance.BorderSize = 0
        COTyp3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        COTyp3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COTyp3.Location = New System.Drawing.Point(32, 2)
        COTyp3.MaximumSize = New System.Drawing.Size(27, 23)
        COTyp3.MinimumSize = New System.Drawing.Size(27, 23)
        COTyp3.Name = "COTyp3"
        COTyp3.Size = New System.Drawing.Size(27, 23)
        COTyp3.TabIndex = 76
        COTyp3.Text = "Call"
        COTyp3.UseVisualStyleBackColor = True

        COAktion3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        COAktion3.FlatAppearance.BorderSize = 0
        COAktion3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        COAktion3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COAktion3.Location = New System.Drawing.Point(2, 2)
        COAktion3.MaximumSize = New System.Drawing.Size(27, 23)
        COAktion3.MinimumSize = New System.Drawing.Size(27, 23)
        COAktion3.Name = "COAktion3"
        COAktion3.Size = New System.Drawing.Size(27, 23)
        COAktion3.TabIndex = 75
        COAktion3.Text = "Buy"
        COAktion3.UseVisualStyleBackColor = True

        COZins3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COZins3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COZins3.Location = New System.Drawing.Point(625, 3)
        COZins3.MaximumSize = New System.Drawing.Size(40, 20)
        COZins3.Name = "COZins3"
        COZins3.Size = New System.Drawing.Size(40, 20)
        COZins3.TabIndex = 41
        COZins3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        COStAz3.AutoSize = True
        COStAz3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        COStAz3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COStAz3.Location = New System.Drawing.Point(330, 5)
        COStAz3.Name = "COStAz3"
        COStAz3.Size = New System.Drawing.Size(17, 16)
        COStAz3.TabIndex = 39
        COStAz3.Text = "A"

        COSH3.AutoSize = True
        COSH3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COSH3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        COSH3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COSH3.Location = New System.Drawing.Point(458, 3)
        COSH3.MinimumSize = New System.Drawing.Size(72, 18)
        COSH3.Name = "COSH3"
        COSH3.Size = New System.Drawing.Size(72, 18)
        COSH3.TabIndex = 40
        COSH3.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        COIDivid3.AutoSize = True
        COIDivid3.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        COIDivid3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        COIDivid3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COIDivid3.Location = New System.Drawing.Point(669, 3)
        COIDivid3.MaximumSize = New System.Drawing.Size(40, 20)
        COIDivid3.MinimumSize = New System.Drawing.Size(40, 20)
        COIDivid3.Name = "COIDivid3"
        COIDivid3.Size = New System.Drawing.Size(40, 20)
        COIDivid3.TabIndex = 40
        COIDivid3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter

        COTheta3.AutoSize = True
        COTheta3.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        COTheta3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        COTheta3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COTheta3.Location = New System.Drawing.Point(878, 3)
        COTheta3.MaximumSize = New System.Drawing.Size(51, 20)
        COTheta3.MinimumSize = New System.Drawing.Size(51, 20)
        COTheta3.Name = "COTheta3"
        COTheta3.Size = New System.Drawing.Size(51, 20)
        COTheta3.TabIndex = 40
        COTheta3.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        COVega3.AutoSize = True
        COVega3.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        COVega3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        COVega3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COVega3.Location = New System.Drawing.Point(823, 3)
        COVega3.MaximumSize = New System.Drawing.Size(51, 20)
        COVega3.MinimumSize = New System.Drawing.Size(51, 20)
        COVega3.Name = "COVega3"
        COVega3.Size = New System.Drawing.Size(51, 20)
        COVega3.TabIndex = 40
        COVega3.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        COGamma3.AutoSize = True
        COGamma3.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        COGamma3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        COGamma3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COGamma3.Location = New System.Drawing.Point(768, 3)
        COGamma3.MaximumSize = New System.Drawing.Size(51, 20)
        COGamma3.MinimumSize = New System.Drawing.Size(51, 20)
        COGamma3.Name = "COGamma3"
        COGamma3.Size = New System.Drawing.Size(51, 20)
        COGamma3.TabIndex = 40
        COGamma3.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        CODelta3.AutoSize = True
        CODelta3.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        CODelta3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        CODelta3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        CODelta3.Location = New System.Drawing.Point(713, 3)
        CODelta3.MaximumSize = New System.Drawing.Size(51, 20)
        CODelta3.MinimumSize = New System.Drawing.Size(51, 20)
        CODelta3.Name = "CODelta3"
        CODelta3.Size = New System.Drawing.Size(51, 20)
        CODelta3.TabIndex = 40
        CODelta3.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        COHdt3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COHdt3.DropDownHeight = 200
        COHdt3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COHdt3.FormattingEnabled = True
        COHdt3.IntegralHeight = False
        COHdt3.Location = New System.Drawing.Point(63, 2)
        COHdt3.Name = "COHdt3"
        COHdt3.Size = New System.Drawing.Size(65, 21)
        COHdt3.TabIndex = 39

        COIV3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COIV3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COIV3.Location = New System.Drawing.Point(581, 2)
        COIV3.Name = "COIV3"
        COIV3.Size = New System.Drawing.Size(40, 20)
        COIV3.TabIndex = 40
        COIV3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        COLfzt3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COLfzt3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COLfzt3.Location = New System.Drawing.Point(537, 2)
        COLfzt3.Name = "COLfzt3"
        COLfzt3.Size = New System.Drawing.Size(40, 20)
        COLfzt3.TabIndex = 40
        COLfzt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        COKontrakte3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COKontrakte3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COKontrakte3.Location = New System.Drawing.Point(401, 2)
        COKontrakte3.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        COKontrakte3.Name = "COKontrakte3"
        COKontrakte3.Size = New System.Drawing.Size(53, 20)
        COKontrakte3.TabIndex = 38
        COKontrakte3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        COKontrakte3.Value = New Decimal(New Integer() {1, 0, 0, 0})

        COPraemie3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COPraemie3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        COPraemie3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COPraemie3.Location = New System.Drawing.Point(347, 2)
        COPraemie3.Margin = New System.Windows.Forms.Padding(1)
        COPraemie3.MaximumSize = New System.Drawing.Size(51, 20)
        COPraemie3.MinimumSize = New System.Drawing.Size(51, 20)
        COPraemie3.Name = "COPraemie3"
        COPraemie3.Size = New System.Drawing.Size(51, 20)
        COPraemie3.TabIndex = 39
        COPraemie3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        COKurs3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COKurs3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COKurs3.Location = New System.Drawing.Point(132, 2)
        COKurs3.Name = "COKurs3"
        COKurs3.Size = New System.Drawing.Size(57, 20)
        COKurs3.TabIndex = 38
        COKurs3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        COStrike3.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        COStrike3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COStrike3.DropDownHeight = 200
        COStrike3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COStrike3.FormattingEnabled = True
        COStrike3.IntegralHeight = False
        COStrike3.Location = New System.Drawing.Point(263, 2)
        COStrike3.Name = "COStrike3"
        COStrike3.Size = New System.Drawing.Size(65, 21)
        COStrike3.TabIndex = 40

        COVerf3.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        COVerf3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COVerf3.DropDownHeight = 200
        COVerf3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COVerf3.FormattingEnabled = True
        COVerf3.IntegralHeight = False
        COVerf3.Location = New System.Drawing.Point(194, 2)
        COVerf3.Name = "COVerf3"
        COVerf3.Size = New System.Drawing.Size(65, 21)
        COVerf3.TabIndex = 39

        Panel2.Controls.Add(COTyp2)
        Panel2.Controls.Add(COAktion2)
        Panel2.Controls.Add(COZins2)
        Panel2.Controls.Add(COStAz2)
        Panel2.Controls.Add(COSH2)
        Panel2.Controls.Add(COTheta2)
        Panel2.Controls.Add(COVega2)
        Panel2.Controls.Add(COGamma2)
        Panel2.Controls.Add(CODelta2)
        Panel2.Controls.Add(COIDivid2)
        Panel2.Controls.Add(COHdt2)
        Panel2.Controls.Add(COIV2)
        Panel2.Controls.Add(COLfzt2)
        Panel2.Controls.Add(COKontrakte2)
        Panel2.Controls.Add(COPraemie2)
        Panel2.Controls.Add(COKurs2)
        Panel2.Controls.Add(COStrike2)
        Panel2.Controls.Add(COVerf2)
        Panel2.Location = New System.Drawing.Point(69, 141)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(935, 26)
        Panel2.TabIndex = 78

        COTyp2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        COTyp2.FlatAppearance.BorderSize = 0
        COTyp2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        COTyp2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COTyp2.Location = New System.Drawing.Point(32, 2)
        COTyp2.MaximumSize = New System.Drawing.Size(27, 23)
        COTyp2.MinimumSize = New System.Drawing.Size(27, 23)
        COTyp2.Name = "COTyp2"
        COTyp2.Size = New System.Drawing.Size(27, 23)
        COTyp2.TabIndex = 76
        COTyp2.Text = "Call"
        COTyp2.UseVisualStyleBackColor = True

        COAktion2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        COAktion2.FlatAppearance.BorderSize = 0
        COAktion2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        COAktion2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COAktion2.Location = New System.Drawing.Point(2, 2)
        COAktion2.MaximumSize = New System.Drawing.Size(27, 23)
        COAktion2.MinimumSize = New System.Drawing.Size(27, 23)
        COAktion2.Name = "COAktion2"
        COAktion2.Size = New System.Drawing.Size(27, 23)
        COAktion2.TabIndex = 75
        COAktion2.Text = "Buy"
        COAktion2.UseVisualStyleBackColor = True

        COZins2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COZins2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COZins2.Location = New System.Drawing.Point(625, 3)
        COZins2.MaximumSize = New System.Drawing.Size(40, 20)
        COZins2.Name = "COZins2"
        COZins2.Size = New System.Drawing.Size(40, 20)
        COZins2.TabIndex = 41
        COZins2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        COStAz2.AutoSize = True
        COStAz2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        COStAz2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COStAz2.Location = New System.Drawing.Point(330, 5)
        COStAz2.Name = "COStAz2"
        COStAz2.Size = New System.Drawing.Size(17, 16)
        COStAz2.TabIndex = 39
        COStAz2.Text = "A"

        COSH2.AutoSize = True
        COSH2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COSH2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        COSH2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COSH2.Location = New System.Drawing.Point(458, 3)
        COSH2.MinimumSize = New System.Drawing.Size(72, 18)
        COSH2.Name = "COSH2"
        COSH2.Size = New System.Drawing.Size(72, 18)
        COSH2.TabIndex = 40
        COSH2.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        COTheta2.AutoSize = True
        COTheta2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        COTheta2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        COTheta2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COTheta2.Location = New System.Drawing.Point(878, 3)
        COTheta2.MaximumSize = New System.Drawing.Size(51, 20)
        COTheta2.MinimumSize = New System.Drawing.Size(51, 20)
        COTheta2.Name = "COTheta2"
        COTheta2.Size = New System.Drawing.Size(51, 20)
        COTheta2.TabIndex = 40
        COTheta2.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        COVega2.AutoSize = True
        COVega2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        COVega2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        COVega2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COVega2.Location = New System.Drawing.Point(823, 3)
        COVega2.MaximumSize = New System.Drawing.Size(51, 20)
        COVega2.MinimumSize = New System.Drawing.Size(51, 20)
        COVega2.Name = "COVega2"
        COVega2.Size = New System.Drawing.Size(51, 20)
        COVega2.TabIndex = 40
        COVega2.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        COGamma2.AutoSize = True
        COGamma2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        COGamma2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        COGamma2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COGamma2.Location = New System.Drawing.Point(768, 3)
        COGamma2.MaximumSize = New System.Drawing.Size(51, 20)
        COGamma2.MinimumSize = New System.Drawing.Size(51, 20)
        COGamma2.Name = "COGamma2"
        COGamma2.Size = New System.Drawing.Size(51, 20)
        COGamma2.TabIndex = 40
        COGamma2.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        CODelta2.AutoSize = True
        CODelta2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        CODelta2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        CODelta2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        CODelta2.Location = New System.Drawing.Point(713, 3)
        CODelta2.MaximumSize = New System.Drawing.Size(51, 20)
        CODelta2.MinimumSize = New System.Drawing.Size(51, 20)
        CODelta2.Name = "CODelta2"
        CODelta2.Size = New System.Drawing.Size(51, 20)
        CODelta2.TabIndex = 40
        CODelta2.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        COIDivid2.AutoSize = True
        COIDivid2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        COIDivid2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        COIDivid2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COIDivid2.Location = New System.Drawing.Point(669, 3)
        COIDivid2.MaximumSize = New System.Drawing.Size(40, 20)
        COIDivid2.MinimumSize = New System.Drawing.Size(40, 20)
        COIDivid2.Name = "COIDivid2"
        COIDivid2.Size = New System.Drawing.Size(40, 20)
        COIDivid2.TabIndex = 40
        COIDivid2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter

        COHdt2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COHdt2.DropDownHeight = 200
        COHdt2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COHdt2.FormattingEnabled = True
        COHdt2.IntegralHeight = False
        COHdt2.Location = New System.Drawing.Point(63, 2)
        COHdt2.Name = "COHdt2"
        COHdt2.Size = New System.Drawing.Size(65, 21)
        COHdt2.TabIndex = 39

        COIV2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COIV2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COIV2.Location = New System.Drawing.Point(581, 2)
        COIV2.Name = "COIV2"
        COIV2.Size = New System.Drawing.Size(40, 20)
        COIV2.TabIndex = 40
        COIV2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        COLfzt2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COLfzt2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COLfzt2.Location = New System.Drawing.Point(537, 2)
        COLfzt2.Name = "COLfzt2"
        COLfzt2.Size = New System.Drawing.Size(40, 20)
        COLfzt2.TabIndex = 40
        COLfzt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        COKontrakte2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COKontrakte2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COKontrakte2.Location = New System.Drawing.Point(401, 2)
        COKontrakte2.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        COKontrakte2.Name = "COKontrakte2"
        COKontrakte2.Size = New System.Drawing.Size(53, 20)
        COKontrakte2.TabIndex = 38
        COKontrakte2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        COKontrakte2.Value = New Decimal(New Integer() {1, 0, 0, 0})

        COPraemie2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COPraemie2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        COPraemie2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COPraemie2.Location = New System.Drawing.Point(347, 2)
        COPraemie2.Margin = New System.Windows.Forms.Padding(1)
        COPraemie2.MaximumSize = New System.Drawing.Size(51, 20)
        COPraemie2.MinimumSize = New System.Drawing.Size(51, 20)
        COPraemie2.Name = "COPraemie2"
        COPraemie2.Size = New System.Drawing.Size(51, 20)
        COPraemie2.TabIndex = 39
        COPraemie2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        COKurs2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COKurs2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COKurs2.Location = New System.Drawing.Point(132, 2)
        COKurs2.MinimumSize = New System.Drawing.Size(57, 21)
        COKurs2.Name = "COKurs2"
        COKurs2.Size = New System.Drawing.Size(57, 20)
        COKurs2.TabIndex = 38
        COKurs2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        COStrike2.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        COStrike2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COStrike2.DropDownHeight = 200
        COStrike2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COStrike2.FormattingEnabled = True
        COStrike2.IntegralHeight = False
        COStrike2.Location = New System.Drawing.Point(263, 2)
        COStrike2.Name = "COStrike2"
        COStrike2.Size = New System.Drawing.Size(65, 21)
        COStrike2.TabIndex = 40

        COVerf2.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        COVerf2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COVerf2.DropDownHeight = 200
        COVerf2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COVerf2.FormattingEnabled = True
        COVerf2.IntegralHeight = False
        COVerf2.Location = New System.Drawing.Point(194, 2)
        COVerf2.Name = "COVerf2"
        COVerf2.Size = New System.Drawing.Size(65, 21)
        COVerf2.TabIndex = 39

        ' COTrade2
        COTrade2.AllowDrop = True
        COTrade2.BackgroundImage = My.Resources.Resources.Trade_Button_F1_normal
        COTrade2.BackgroundImageLayout = ImageLayout.Stretch
        COTrade2.FlatAppearance.BorderSize = 0
        COTrade2.FlatStyle = FlatStyle.Flat
        COTrade2.ForeColor = Color.FromArgb(12, 9, 157)
        COTrade2.Location = New Point(25, 143)
        COTrade2.MaximumSize = New Size(27, 23)
        COTrade2.MinimumSize = New Size(27, 23)
        COTrade2.Name = "COTrade2"
        COTrade2.Size = New Size(27, 23)
        COTrade2.TabIndex = 77
        COTrade2.Tag = "2"
        COTrade2.Text = "2"
        COTrade2.UseVisualStyleBackColor = True

        ' COTrade1
        COTrade1.AllowDrop = True
        COTrade1.BackgroundImage = My.Resources.Resources.Trade_Button_F1_normal
        COTrade1.BackgroundImageLayout = ImageLayout.Stretch
        COTrade1.FlatAppearance.BorderSize = 0
        COTrade1.FlatStyle = FlatStyle.Flat
        COTrade1.ForeColor = Color.FromArgb(12, 9, 157)
        COTrade1.Location = New Point(25, 116)
        COTrade1.MaximumSize = New Size(27, 23)
        COTrade1.MinimumSize = New Size(27, 23)
        COTrade1.Name = "COTrade1"
        COTrade1.Size = New Size(27, 23)
        COTrade1.TabIndex = 1
        COTrade1.Tag = "1"
        COTrade1.Text = "1"
        COTrade1.UseVisualStyleBackColor = True

        ' Panel1
        Panel1.BackColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Panel1.Controls.Add(COTyp1)
        Panel1.Controls.Add(COAktion1)
        Panel1.Controls.Add(COZins1)
        Panel1.Controls.Add(COStAz1)
        Panel1.Controls.Add(COSH1)
        Panel1.Controls.Add(COIDivid1)
        Panel1.Controls.Add(COTheta1)
        Panel1.Controls.Add(COVega1)
        Panel1.Controls.Add(COGamma1)
        Panel1.Controls.Add(CODelta1)
        Panel1.Controls.Add(COHdt1)
        Panel1.Controls.Add(COIV1)
        Panel1.Controls.Add(COLfzt1)
        Panel1.Controls.Add(COKontrakte1)
        Panel1.Controls.Add(COPraemie1)
        Panel1.Controls.Add(COKurs1)
        Panel1.Controls.Add(COStrike1)
        Panel1.Controls.Add(COVerf1)
        Panel1.ForeColor = Color.FromArgb(12, 9, 157)
        Panel1.Location = New Point(69, 114)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(935, 26)
        Panel1.TabIndex = 37

        COTyp1.BackgroundImageLayout = ImageLayout.Stretch
        COTyp1.FlatAppearance.BorderSize = 0
        COTyp1.FlatStyle = FlatStyle.Flat
        COTyp1.Location = New Point(32, 2)
        COTyp1.MaximumSize = New Size(27, 23)
        COTyp1.MinimumSize = New Size(27, 23)
        COTyp1.Name = "COTyp1"
        COTyp1.Size = New Size(27, 23)
        COTyp1.TabIndex = 3
        COTyp1.Text = "Call"
        COTyp1.UseVisualStyleBackColor = True

        COAktion1.BackgroundImageLayout = ImageLayout.Stretch
        COAktion1.FlatAppearance.BorderSize = 0
        COAktion1.FlatAppearance.MouseDownBackColor = Color.Transparent
        COAktion1.FlatAppearance.MouseOverBackColor = Color.Transparent
        COAktion1.FlatStyle = FlatStyle.Flat
        COAktion1.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        COAktion1.ForeColor = Color.FromArgb(12, 9, 157)
        COAktion1.Location = New Point(2, 2)
        COAktion1.MaximumSize = New Size(27, 23)
        COAktion1.MinimumSize = New Size(27, 23)
        COAktion1.Name = "COAktion1"
        COAktion1.Size = New Size(27, 23)
        COAktion1.TabIndex = 2
        COAktion1.Text = "Buy"
        COAktion1.UseVisualStyleBackColor = False

        COZins1.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COZins1.ForeColor = Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COZins1.Location = New Point(625, 3)
        COZins1.Margin = New Padding(0)
        COZins1.MaximumSize = New Size(40, 20)
        COZins1.MinimumSize = New Size(40, 21)
        COZins1.Name = "COZins1"
        COZins1.Size = New Size(40, 20)
        COZins1.TabIndex = 9
        COZins1.TextAlign = HorizontalAlignment.Right

        COStAz1.AutoSize = True
        COStAz1.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        COStAz1.ForeColor = Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COStAz1.Location = New Point(330, 5)
        COStAz1.Name = "COStAz1"
        COStAz1.Size = New Size(17, 16)
        COStAz1.TabIndex = 39
        COStAz1.Text = "A"

        COSH1.AutoSize = True
        COSH1.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COSH1.BorderStyle = BorderStyle.Fixed3D
        COSH1.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        COSH1.ForeColor = Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COSH1.Location = New Point(458, 3)
        COSH1.Margin = New Padding(0)
        COSH1.MinimumSize = New Size(72, 20)
        COSH1.Name = "COSH1"
        COSH1.Size = New Size(72, 20)
        COSH1.TabIndex = 40
        COSH1.TextAlign = ContentAlignment.MiddleRight

        COIDivid1.AutoSize = True
        COIDivid1.BackColor = Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        COIDivid1.BorderStyle = BorderStyle.Fixed3D
        COIDivid1.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        COIDivid1.ForeColor = Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COIDivid1.Location = New Point(669, 3)
        COIDivid1.Margin = New Padding(0)
        COIDivid1.MaximumSize = New Size(40, 20)
        COIDivid1.MinimumSize = New Size(40, 20)
        COIDivid1.Name = "COIDivid1"
        COIDivid1.Size = New Size(40, 20)
        COIDivid1.TabIndex = 40
        COIDivid1.TextAlign = ContentAlignment.MiddleCenter

        COTheta1.AutoSize = True
        COTheta1.BackColor = Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        COTheta1.BorderStyle = BorderStyle.Fixed3D
        COTheta1.ForeColor = Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COTheta1.Location = New Point(878, 3)
        COTheta1.MaximumSize = New Size(51, 20)
        COTheta1.MinimumSize = New Size(51, 20)
        COTheta1.Name = "COTheta1"
        COTheta1.Size = New Size(51, 20)
        COTheta1.TabIndex = 40
        COTheta1.TextAlign = ContentAlignment.MiddleRight

        COVega1.AutoSize = True
        COVega1.BackColor = Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        COVega1.BorderStyle = BorderStyle.Fixed3D
        COVega1.ForeColor = Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COVega1.Location = New Point(823, 3)
        COVega1.MaximumSize = New Size(51, 20)
        COVega1.MinimumSize = New Size(51, 20)
        COVega1.Name = "COVega1"
        COVega1.Size = New Size(51, 20)
        COVega1.TabIndex = 40
        COVega1.TextAlign = ContentAlignment.MiddleRight

        COGamma1.AutoSize = True
        COGamma1.BackColor = Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        COGamma1.BorderStyle = BorderStyle.Fixed3D
        COGamma1.ForeColor = Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COGamma1.Location = New Point(768, 3)
        COGamma1.MaximumSize = New Size(51, 20)
        COGamma1.MinimumSize = New Size(51, 20)
        COGamma1.Name = "COGamma1"
        COGamma1.Size = New Size(51, 20)
        COGamma1.TabIndex = 40
        COGamma1.TextAlign = ContentAlignment.MiddleRight

        CODelta1.AutoSize = True
        CODelta1.BackColor = Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        CODelta1.BorderStyle = BorderStyle.Fixed3D
        CODelta1.ForeColor = Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        CODelta1.Location = New Point(713, 3)
        CODelta1.MaximumSize = New Size(51, 20)
        CODelta1.MinimumSize = New Size(51, 20)
        CODelta1.Name = "CODelta1"
        CODelta1.Size = New Size(51, 20)
        CODelta1.TabIndex = 40
        CODelta1.TextAlign = ContentAlignment.MiddleRight

        COHdt1.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COHdt1.DropDownHeight = 200
        COHdt1.ForeColor = Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COHdt1.FormattingEnabled = True
        COHdt1.IntegralHeight = False
        COHdt1.Location = New Point(63, 3)
        COHdt1.Name = "COHdt1"
        COHdt1.Size = New Size(65, 21)
        COHdt1.TabIndex = 4
        COHdt1.TabStop = False

        COIV1.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COIV1.ForeColor = Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COIV1.Location = New Point(581, 3)
        COIV1.Margin = New Padding(0)
        COIV1.MinimumSize = New Size(40, 21)
        COIV1.Name = "COIV1"
        COIV1.Size = New Size(40, 20)
        COIV1.TabIndex = 8
        COIV1.TextAlign = HorizontalAlignment.Right

        COLfzt1.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COLfzt1.ForeColor = Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COLfzt1.Location = New Point(537, 3)
        COLfzt1.Margin = New Padding(0)
        COLfzt1.Name = "COLfzt1"
        COLfzt1.Size = New Size(40, 20)
        COLfzt1.TabIndex = 7
        COLfzt1.TextAlign = HorizontalAlignment.Right

        COKontrakte1.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COKontrakte1.ForeColor = Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COKontrakte1.Location = New Point(401, 3)
        COKontrakte1.Margin = New Padding(0)
        COKontrakte1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        COKontrakte1.Name = "COKontrakte1"
        COKontrakte1.Size = New Size(53, 20)
        COKontrakte1.TabIndex = 6
        COKontrakte1.TextAlign = HorizontalAlignment.Right
        COKontrakte1.Value = New Decimal(New Integer() {1, 0, 0, 0})

        COPraemie1.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COPraemie1.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        COPraemie1.ForeColor = Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COPraemie1.Location = New Point(347, 3)
        COPraemie1.Margin = New Padding(1)
        COPraemie1.MaximumSize = New Size(51, 20)
        COPraemie1.MinimumSize = New Size(51, 21)
        COPraemie1.Name = "COPraemie1"
        COPraemie1.Size = New Size(51, 20)
        COPraemie1.TabIndex = 5
        COPraemie1.TextAlign = HorizontalAlignment.Right

        COKurs1.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COKurs1.ForeColor = Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COKurs1.Location = New Point(132, 3)
        COKurs1.MinimumSize = New Size(57, 20)
        COKurs1.Name = "COKurs1"
        COKurs1.Size = New Size(57, 20)
        COKurs1.TabIndex = 4
        COKurs1.TextAlign = HorizontalAlignment.Right

        COStrike1.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        COStrike1.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COStrike1.DropDownHeight = 200
        COStrike1.ForeColor = Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COStrike1.FormattingEnabled = True
        COStrike1.IntegralHeight = False
        COStrike1.ItemHeight = 13
        COStrike1.Location = New Point(263, 3)
        COStrike1.Name = "COStrike1"
        COStrike1.RightToLeft = RightToLeft.No
        COStrike1.Size = New Size(65, 21)
        COStrike1.TabIndex = 7
        COStrike1.TabStop = False

        COVerf1.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        COVerf1.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        COVerf1.DropDownHeight = 200
        COVerf1.ForeColor = Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        COVerf1.FormattingEnabled = True
        COVerf1.IntegralHeight = False
        COVerf1.Location = New Point(194, 3)
        COVerf1.Name = "COVerf1"
        COVerf1.Size = New Size(65, 21)
        COVerf1.TabIndex = 6
        COVerf1.TabStop = False

        CKStepr.AutoSize = True
        CKStepr.BackColor = Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        CKStepr.BorderStyle = BorderStyle.Fixed3D
        CKStepr.ForeColor = Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(241, Byte), Integer))
        CKStepr.Location = New Point(840, 57)
        CKStepr.MinimumSize = New Size(40, 18)
        CKStepr.Name = "CKStepr"
        CKStepr.Size = New Size(40, 18)
        CKStepr.TabIndex = 100
        CKStepr.TextAlign = ContentAlignment.MiddleCenter

        ' CKStepschritt
        CKStepschritt.BackColor = Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        CKStepschritt.ForeColor = Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        CKStepschritt.Location = New Point(885, 57)
        CKStepschritt.MaximumSize = New Size(40, 18)
        CKStepschritt.MinimumSize = New Size(40, 18)
        CKStepschritt.Name = "CKStepschritt"
        CKStepschritt.Size = New Size(40, 20)
        CKStepschritt.TabIndex = 102
        CKStepschritt.TextAlign = HorizontalAlignment.Right

        ' CKStpnsyn
        CKStpnsyn.AutoSize = True
        CKStpnsyn.BackColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        CKStpnsyn.FlatStyle = FlatStyle.Flat
        CKStpnsyn.ForeColor = Color.FromArgb(12, 9, 157)
        CKStpnsyn.Image = My.Resources.Resources.S
        CKStpnsyn.Location = New Point(778, 57)
        CKStpnsyn.MaximumSize = New Size(18, 18)
        CKStpnsyn.MinimumSize = New Size(18, 18)
        CKStpnsyn.Name = "CKStpnsyn"
        CKStpnsyn.Size = New Size(18, 18)
        CKStpnsyn.TabIndex = 103

        ' CKClose
        CKClose.BackColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        CKClose.BackgroundImage = My.Resources.Resources.C1
        CKClose.BackgroundImageLayout = ImageLayout.Stretch
        CKClose.FlatAppearance.BorderColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        CKClose.FlatAppearance.BorderSize = 0
        CKClose.FlatStyle = FlatStyle.Flat
        CKClose.Location = New Point(983, 7)
        CKClose.Margin = New Padding(0)
        CKClose.MaximumSize = New Size(30, 12)
        CKClose.MinimumSize = New Size(30, 12)
        CKClose.Name = "CKClose"
        CKClose.Size = New Size(30, 12)
        CKClose.TabIndex = 104
        CKClose.UseVisualStyleBackColor = False

        ' CKMiniM
        CKMiniM.BackColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        CKMiniM.BackgroundImage = My.Resources.Resources.M1
        CKMiniM.BackgroundImageLayout = ImageLayout.Stretch
        CKMiniM.FlatAppearance.BorderColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        CKMiniM.FlatAppearance.BorderSize = 0
        CKMiniM.FlatStyle = FlatStyle.Flat
        CKMiniM.Location = New Point(952, 7)
        CKMiniM.MaximumSize = New Size(30, 12)
        CKMiniM.MinimumSize = New Size(30, 12)
        CKMiniM.Name = "CKMiniM"
        CKMiniM.Size = New Size(30, 12)
        CKMiniM.TabIndex = 105
        CKMiniM.UseVisualStyleBackColor = False

        ' CKV 
        CKV.BackColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        CKV.BackgroundImage = My.Resources.Resources.VForm1_1
        CKV.BackgroundImageLayout = ImageLayout.Stretch
        CKV.Cursor = Cursors.Hand
        CKV.FlatAppearance.BorderColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        CKV.FlatAppearance.BorderSize = 0
        CKV.FlatAppearance.MouseDownBackColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        CKV.FlatAppearance.MouseOverBackColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        CKV.FlatStyle = FlatStyle.Flat
        CKV.Location = New Point(932, 27)
        CKV.MaximumSize = New Size(80, 60)
        CKV.MinimumSize = New Size(80, 60)
        CKV.Name = "CKV"
        CKV.Size = New Size(80, 60)
        CKV.TabIndex = 106
        CKV.UseVisualStyleBackColor = False

        ' CKOPZ
        CKOPZ.BackColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        CKOPZ.BackgroundImage = My.Resources.Resources.OP_1
        CKOPZ.BackgroundImageLayout = ImageLayout.Stretch
        CKOPZ.FlatAppearance.BorderColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        CKOPZ.FlatAppearance.BorderSize = 0
        CKOPZ.FlatAppearance.MouseDownBackColor = Color.Transparent
        CKOPZ.FlatAppearance.MouseOverBackColor = Color.Transparent
        CKOPZ.FlatStyle = FlatStyle.Flat
        CKOPZ.ForeColor = Color.FromArgb(12, 9, 157)
        CKOPZ.Location = New Point(231, 10)
        CKOPZ.Margin = New Padding(0)
        CKOPZ.MaximumSize = New Size(25, 25)
        CKOPZ.MinimumSize = New Size(25, 25)
        CKOPZ.Name = "CKOPZ"
        CKOPZ.RightToLeft = RightToLeft.No
        CKOPZ.Size = New Size(25, 25)
        CKOPZ.TabIndex = 107
        CKOPZ.UseVisualStyleBackColor = False

        ' CKEinzeleingabe
        CKEinzeleingabe.BackColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        CKEinzeleingabe.BackgroundImage = My.Resources.Resources.Sondereingabe_hoover
        CKEinzeleingabe.BackgroundImageLayout = ImageLayout.Stretch
        CKEinzeleingabe.FlatAppearance.BorderColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        CKEinzeleingabe.FlatAppearance.BorderSize = 0
        CKEinzeleingabe.FlatAppearance.MouseDownBackColor = SystemColors.InactiveCaptionText
        CKEinzeleingabe.FlatAppearance.MouseOverBackColor = SystemColors.InactiveCaptionText
        CKEinzeleingabe.FlatStyle = FlatStyle.Flat
        CKEinzeleingabe.Font = New Font("Microsoft Sans Serif", 6.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        CKEinzeleingabe.Location = New Point(868, 10)
        CKEinzeleingabe.MaximumSize = New Size(25, 25)
        CKEinzeleingabe.MinimumSize = New Size(25, 25)
        CKEinzeleingabe.Name = "CKEinzeleingabe"
        CKEinzeleingabe.Size = New Size(25, 25)
        CKEinzeleingabe.TabIndex = 108
        CKEinzeleingabe.Text = "S"
        CKEinzeleingabe.UseVisualStyleBackColor = False

        ' CKAuswertung
        CKAuswertung.BackColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        CKAuswertung.BackgroundImage = My.Resources.Resources.ausw_normal
        CKAuswertung.BackgroundImageLayout = ImageLayout.Stretch
        CKAuswertung.FlatAppearance.BorderColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        CKAuswertung.FlatAppearance.BorderSize = 0
        CKAuswertung.FlatAppearance.MouseDownBackColor = Color.Transparent
        CKAuswertung.FlatAppearance.MouseOverBackColor = Color.Transparent
        CKAuswertung.FlatStyle = FlatStyle.Flat
        CKAuswertung.Location = New Point(901, 10)
        CKAuswertung.MaximumSize = New Size(25, 25)
        CKAuswertung.MinimumSize = New Size(25, 25)
        CKAuswertung.Name = "CKAuswertung"
        CKAuswertung.Size = New Size(25, 25)
        CKAuswertung.TabIndex = 109
        CKAuswertung.UseVisualStyleBackColor = False

        ' CKBoerse
        CKBoerse.AutoSize = True
        CKBoerse.Cursor = Cursors.Default
        CKBoerse.ForeColor = Color.FromArgb(12, 9, 157)
        CKBoerse.Image = My.Resources.Resources.Markt1
        CKBoerse.Location = New Point(16, 55)
        CKBoerse.MinimumSize = New Size(58, 25)
        CKBoerse.Name = "CKBoerse"
        CKBoerse.Size = New Size(58, 25)
        CKBoerse.TabIndex = 110
        CKBoerse.Text = "BÖRSE"
        CKBoerse.TextAlign = ContentAlignment.MiddleCenter

        ' CKBasiswert
        CKBasiswert.AutoSize = True
        CKBasiswert.Cursor = Cursors.Default
        CKBasiswert.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        CKBasiswert.ForeColor = Color.FromArgb(12, 9, 157)
    End Sub

End Class
