Partial Class fmStrategie
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmStrategie))
        Me.CBKurs2.Location = New System.Drawing.Point(264, 3)
        Me.CBKurs2.Name = "CBKurs2"
        Me.CBKurs2.Size = New System.Drawing.Size(65, 20)
        Me.CBKurs2.TabIndex = 38
        Me.CBKurs2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.CBZins1)
        Me.Panel17.Controls.Add(Me.CBUnderl1)
        Me.Panel17.Controls.Add(Me.CBAktion1)
        Me.Panel17.Controls.Add(Me.CBKontraktwert1)
        Me.Panel17.Controls.Add(Me.CBSH1)
        Me.Panel17.Controls.Add(Me.CBDelta1)
        Me.Panel17.Controls.Add(Me.CBLfzt1)
        Me.Panel17.Controls.Add(Me.CBHdt1)
        Me.Panel17.Controls.Add(Me.CBMenge1)
        Me.Panel17.Controls.Add(Me.CBVerf1)
        Me.Panel17.Controls.Add(Me.CBKurs1)
        Me.Panel17.Location = New System.Drawing.Point(66, 610)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(768, 26)
        Me.Panel17.TabIndex = 54
        '
        'CBZins1
        '
        Me.CBZins1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBZins1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBZins1.Location = New System.Drawing.Point(625, 3)
        Me.CBZins1.MaximumSize = New System.Drawing.Size(40, 20)
        Me.CBZins1.Name = "CBZins1"
        Me.CBZins1.Size = New System.Drawing.Size(40, 20)
        Me.CBZins1.TabIndex = 78
        Me.CBZins1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBUnderl1
        '
        Me.CBUnderl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBUnderl1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBUnderl1.FormattingEnabled = True
        Me.CBUnderl1.Location = New System.Drawing.Point(42, 3)
        Me.CBUnderl1.Name = "CBUnderl1"
        Me.CBUnderl1.Size = New System.Drawing.Size(76, 21)
        Me.CBUnderl1.TabIndex = 77
        '
        'CBAktion1
        '
        Me.CBAktion1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CBAktion1.FlatAppearance.BorderSize = 0
        Me.CBAktion1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CBAktion1.Location = New System.Drawing.Point(5, 2)
        Me.CBAktion1.MaximumSize = New System.Drawing.Size(27, 23)
        Me.CBAktion1.MinimumSize = New System.Drawing.Size(27, 23)
        Me.CBAktion1.Name = "CBAktion1"
        Me.CBAktion1.Size = New System.Drawing.Size(27, 23)
        Me.CBAktion1.TabIndex = 76
        Me.CBAktion1.Text = "Buy"
        Me.CBAktion1.UseVisualStyleBackColor = True
        '
        'CBKontraktwert1
        '
        Me.CBKontraktwert1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBKontraktwert1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBKontraktwert1.Location = New System.Drawing.Point(335, 3)
        Me.CBKontraktwert1.Name = "CBKontraktwert1"
        Me.CBKontraktwert1.Size = New System.Drawing.Size(60, 20)
        Me.CBKontraktwert1.TabIndex = 41
        Me.CBKontraktwert1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBSH1
        '
        Me.CBSH1.AutoSize = True
        Me.CBSH1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBSH1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CBSH1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBSH1.Location = New System.Drawing.Point(461, 4)
        Me.CBSH1.MinimumSize = New System.Drawing.Size(72, 18)
        Me.CBSH1.Name = "CBSH1"
        Me.CBSH1.Size = New System.Drawing.Size(72, 18)
        Me.CBSH1.TabIndex = 40
        Me.CBSH1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBDelta1
        '
        Me.CBDelta1.AutoSize = True
        Me.CBDelta1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBDelta1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CBDelta1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBDelta1.Location = New System.Drawing.Point(715, 3)
        Me.CBDelta1.MaximumSize = New System.Drawing.Size(51, 20)
        Me.CBDelta1.MinimumSize = New System.Drawing.Size(51, 20)
        Me.CBDelta1.Name = "CBDelta1"
        Me.CBDelta1.Size = New System.Drawing.Size(51, 20)
        Me.CBDelta1.TabIndex = 40
        Me.CBDelta1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBLfzt1
        '
        Me.CBLfzt1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBLfzt1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBLfzt1.Location = New System.Drawing.Point(538, 3)
        Me.CBLfzt1.Name = "CBLfzt1"
        Me.CBLfzt1.Size = New System.Drawing.Size(40, 20)
        Me.CBLfzt1.TabIndex = 40
        Me.CBLfzt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBHdt1
        '
        Me.CBHdt1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBHdt1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBHdt1.FormattingEnabled = True
        Me.CBHdt1.Location = New System.Drawing.Point(124, 3)
        Me.CBHdt1.Name = "CBHdt1"
        Me.CBHdt1.Size = New System.Drawing.Size(65, 21)
        Me.CBHdt1.TabIndex = 39
        '
        'CBMenge1
        '
        Me.CBMenge1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBMenge1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBMenge1.Location = New System.Drawing.Point(401, 3)
        Me.CBMenge1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.CBMenge1.Name = "CBMenge1"
        Me.CBMenge1.Size = New System.Drawing.Size(53, 20)
        Me.CBMenge1.TabIndex = 38
        Me.CBMenge1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CBMenge1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CBVerf1
        '
        Me.CBVerf1.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.CBVerf1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBVerf1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBVerf1.FormattingEnabled = True
        Me.CBVerf1.Location = New System.Drawing.Point(193, 3)
        Me.CBVerf1.Name = "CBVerf1"
        Me.CBVerf1.Size = New System.Drawing.Size(65, 21)
        Me.CBVerf1.TabIndex = 39
        '
        'CBKurs1
        '
        Me.CBKurs1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBKurs1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBKurs1.Location = New System.Drawing.Point(264, 3)
        Me.CBKurs1.Name = "CBKurs1"
        Me.CBKurs1.Size = New System.Drawing.Size(65, 20)
        Me.CBKurs1.TabIndex = 38
        Me.CBKurs1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CKSnpshtLaden
        '
        Me.CKSnpshtLaden.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKSnpshtLaden.BackgroundImage = My.Resources.Resources.Folder_Photos1
        Me.CKSnpshtLaden.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKSnpshtLaden.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKSnpshtLaden.FlatAppearance.BorderSize = 0
        Me.CKSnpshtLaden.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKSnpshtLaden.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKSnpshtLaden.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKSnpshtLaden.Location = New System.Drawing.Point(67, 10)
        Me.CKSnpshtLaden.MaximumSize = New System.Drawing.Size(25, 25)
        Me.CKSnpshtLaden.MinimumSize = New System.Drawing.Size(25, 25)
        Me.CKSnpshtLaden.Name = "CKSnpshtLaden"
        Me.CKSnpshtLaden.Size = New System.Drawing.Size(25, 25)
        Me.CKSnpshtLaden.TabIndex = 93
        Me.CKSnpshtLaden.UseVisualStyleBackColor = False
        '
        'CKSnpshtSpeichern
        '
        Me.CKSnpshtSpeichern.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKSnpshtSpeichern.BackgroundImage = My.Resources.Resources.Photocamera
        Me.CKSnpshtSpeichern.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKSnpshtSpeichern.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKSnpshtSpeichern.FlatAppearance.BorderSize = 0
        Me.CKSnpshtSpeichern.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKSnpshtSpeichern.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKSnpshtSpeichern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKSnpshtSpeichern.Location = New System.Drawing.Point(92, 10)
        Me.CKSnpshtSpeichern.MaximumSize = New System.Drawing.Size(25, 25)
        Me.CKSnpshtSpeichern.MinimumSize = New System.Drawing.Size(25, 25)
        Me.CKSnpshtSpeichern.Name = "CKSnpshtSpeichern"
        Me.CKSnpshtSpeichern.Size = New System.Drawing.Size(25, 25)
        Me.CKSnpshtSpeichern.TabIndex = 91
        Me.CKSnpshtSpeichern.UseVisualStyleBackColor = False
        '
        'CKStrategieSpeichern
        '
        Me.CKStrategieSpeichern.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKStrategieSpeichern.BackgroundImage = My.Resources.Resources.save2_24
        Me.CKStrategieSpeichern.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKStrategieSpeichern.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKStrategieSpeichern.FlatAppearance.BorderSize = 0
        Me.CKStrategieSpeichern.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKStrategieSpeichern.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKStrategieSpeichern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKStrategieSpeichern.Location = New System.Drawing.Point(40, 10)
        Me.CKStrategieSpeichern.MaximumSize = New System.Drawing.Size(24, 24)
        Me.CKStrategieSpeichern.MinimumSize = New System.Drawing.Size(24, 24)
        Me.CKStrategieSpeichern.Name = "CKStrategieSpeichern"
        Me.CKStrategieSpeichern.Size = New System.Drawing.Size(24, 24)
        Me.CKStrategieSpeichern.TabIndex = 38
        Me.CKStrategieSpeichern.UseVisualStyleBackColor = False
        '
        'CKStrategieLaden
        '
        Me.CKStrategieLaden.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKStrategieLaden.BackgroundImage = My.Resources.Resources.Folder
        Me.CKStrategieLaden.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKStrategieLaden.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKStrategieLaden.FlatAppearance.BorderSize = 0
        Me.CKStrategieLaden.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKStrategieLaden.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKStrategieLaden.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKStrategieLaden.Location = New System.Drawing.Point(16, 10)
        Me.CKStrategieLaden.MaximumSize = New System.Drawing.Size(25, 25)
        Me.CKStrategieLaden.MinimumSize = New System.Drawing.Size(25, 25)
        Me.CKStrategieLaden.Name = "CKStrategieLaden"
        Me.CKStrategieLaden.Size = New System.Drawing.Size(25, 25)
        Me.CKStrategieLaden.TabIndex = 1
        Me.CKStrategieLaden.UseVisualStyleBackColor = False
        '
        'COSB16
        '
        Me.COSB16.AutoSize = True
        Me.COSB16.Image = My.Resources.Resources.cblue
        Me.COSB16.Location = New System.Drawing.Point(56, 527)
        Me.COSB16.MaximumSize = New System.Drawing.Size(10, 10)
        Me.COSB16.MinimumSize = New System.Drawing.Size(10, 10)
        Me.COSB16.Name = "COSB16"
        Me.COSB16.Size = New System.Drawing.Size(10, 10)
        Me.COSB16.TabIndex = 135
        Me.COSB16.Visible = False
        '
        'COSB15
        '
        Me.COSB15.AutoSize = True
        Me.COSB15.Image = My.Resources.Resources.cblue
        Me.COSB15.Location = New System.Drawing.Point(56, 500)
        Me.COSB15.MaximumSize = New System.Drawing.Size(10, 10)
        Me.COSB15.MinimumSize = New System.Drawing.Size(10, 10)
        Me.COSB15.Name = "COSB15"
        Me.COSB15.Size = New System.Drawing.Size(10, 10)
        Me.COSB15.TabIndex = 134
        Me.COSB15.Visible = False
        '
        'COSB14
        '
        Me.COSB14.AutoSize = True
        Me.COSB14.Image = My.Resources.Resources.cblue
        Me.COSB14.Location = New System.Drawing.Point(56, 473)
        Me.COSB14.MaximumSize = New System.Drawing.Size(10, 10)
        Me.COSB14.MinimumSize = New System.Drawing.Size(10, 10)
        Me.COSB14.Name = "COSB14"
        Me.COSB14.Size = New System.Drawing.Size(10, 10)
        Me.COSB14.TabIndex = 133
        Me.COSB14.Visible = False
        '
        'COSB13
        '
        Me.COSB13.AutoSize = True
        Me.COSB13.Image = CType(resources.GetObject("COSB13.Image"), System.Drawing.Image)
        Me.COSB13.Location = New System.Drawing.Point(56, 446)
        Me.COSB13.MaximumSize = New System.Drawing.Size(10, 10)
        Me.COSB13.MinimumSize = New System.Drawing.Size(10, 10)
        Me.COSB13.Name = "COSB13"
        Me.COSB13.Size = New System.Drawing.Size(10, 10)
        Me.COSB13.TabIndex = 132
        Me.COSB13.Visible = False
        '
        'COSB12
        '
        Me.COSB12.AutoSize = True
        Me.COSB12.Image = My.Resources.Resources.cblue
        Me.COSB12.Location = New System.Drawing.Point(56, 419)
        Me.COSB12.MaximumSize = New System.Drawing.Size(10, 10)
        Me.COSB12.MinimumSize = New System.Drawing.Size(10, 10)
        Me.COSB12.Name = "COSB12"
        Me.COSB12.Size = New System.Drawing.Size(10, 10)
        Me.COSB12.TabIndex = 131
        Me.COSB12.Visible = False
        '
        'COSB11
        '
        Me.COSB11.AutoSize = True
        Me.COSB11.Image = My.Resources.Resources.cblue
        Me.COSB11.Location = New System.Drawing.Point(56, 392)
        Me.COSB11.MaximumSize = New System.Drawing.Size(10, 10)
        Me.COSB11.MinimumSize = New System.Drawing.Size(10, 10)
        Me.COSB11.Name = "COSB11"
        Me.COSB11.Size = New System.Drawing.Size(10, 10)
        Me.COSB11.TabIndex = 130
        Me.COSB11.Visible = False
        '
        'COSB10
        '
        Me.COSB10.AutoSize = True
        Me.COSB10.Image = My.Resources.Resources.cblue
        Me.COSB10.Location = New System.Drawing.Point(56, 365)
        Me.COSB10.MaximumSize = New System.Drawing.Size(10, 10)
        Me.COSB10.MinimumSize = New System.Drawing.Size(10, 10)
        Me.COSB10.Name = "COSB10"
        Me.COSB10.Size = New System.Drawing.Size(10, 10)
        Me.COSB10.TabIndex = 129
        Me.COSB10.Visible = False
        '
        'COSB9
        '
        Me.COSB9.AutoSize = True
        Me.COSB9.Image = My.Resources.Resources.cblue
        Me.COSB9.Location = New System.Drawing.Point(56, 338)
        Me.COSB9.MaximumSize = New System.Drawing.Size(10, 10)
        Me.COSB9.MinimumSize = New System.Drawing.Size(10, 10)
        Me.COSB9.Name = "COSB9"
        Me.COSB9.Size = New System.Drawing.Size(10, 10)
        Me.COSB9.TabIndex = 128
        Me.COSB9.Visible = False
        '
        'COSB8
        '
        Me.COSB8.AutoSize = True
        Me.COSB8.Image = My.Resources.Resources.cblue
        Me.COSB8.Location = New System.Drawing.Point(56, 311)
        Me.COSB8.MaximumSize = New System.Drawing.Size(10, 10)
        Me.COSB8.MinimumSize = New System.Drawing.Size(10, 10)
        Me.COSB8.Name = "COSB8"
        Me.COSB8.Size = New System.Drawing.Size(10, 10)
        Me.COSB8.TabIndex = 127
        Me.COSB8.Visible = False
        '
        'COSB7
        '
        Me.COSB7.AutoSize = True
        Me.COSB7.Image = My.Resources.Resources.cblue
        Me.COSB7.Location = New System.Drawing.Point(56, 284)
        Me.COSB7.MaximumSize = New System.Drawing.Size(10, 10)
        Me.COSB7.MinimumSize = New System.Drawing.Size(10, 10)
        Me.COSB7.Name = "COSB7"
        Me.COSB7.Size = New System.Drawing.Size(10, 10)
        Me.COSB7.TabIndex = 126
        Me.COSB7.Visible = False
        '
        'COSB6
        '
        Me.COSB6.AutoSize = True
        Me.COSB6.Image = My.Resources.Resources.cblue
        Me.COSB6.Location = New System.Drawing.Point(56, 257)
        Me.COSB6.MaximumSize = New System.Drawing.Size(10, 10)
        Me.COSB6.MinimumSize = New System.Drawing.Size(10, 10)
        Me.COSB6.Name = "COSB6"
        Me.COSB6.Size = New System.Drawing.Size(10, 10)
        Me.COSB6.TabIndex = 125
        Me.COSB6.Visible = False
        '
        'COSB5
        '
        Me.COSB5.AutoSize = True
        Me.COSB5.Image = My.Resources.Resources.cblue
        Me.COSB5.Location = New System.Drawing.Point(56, 230)
        Me.COSB5.MaximumSize = New System.Drawing.Size(10, 10)
        Me.COSB5.MinimumSize = New System.Drawing.Size(10, 10)
        Me.COSB5.Name = "COSB5"
        Me.COSB5.Size = New System.Drawing.Size(10, 10)
        Me.COSB5.TabIndex = 124
        Me.COSB5.Visible = False
        '
        'COSB4
        '
        Me.COSB4.AutoSize = True
        Me.COSB4.Image = My.Resources.Resources.cblue
        Me.COSB4.Location = New System.Drawing.Point(56, 203)
        Me.COSB4.MaximumSize = New System.Drawing.Size(10, 10)
        Me.COSB4.MinimumSize = New System.Drawing.Size(10, 10)
        Me.COSB4.Name = "COSB4"
        Me.COSB4.Size = New System.Drawing.Size(10, 10)
        Me.COSB4.TabIndex = 123
        Me.COSB4.Visible = False
        '
        'COSB3
        '
        Me.COSB3.AutoSize = True
        Me.COSB3.Image = My.Resources.Resources.cblue
        Me.COSB3.Location = New System.Drawing.Point(56, 176)
        Me.COSB3.MaximumSize = New System.Drawing.Size(10, 10)
        Me.COSB3.MinimumSize = New System.Drawing.Size(10, 10)
        Me.COSB3.Name = "COSB3"
        Me.COSB3.Size = New System.Drawing.Size(10, 10)
        Me.COSB3.TabIndex = 122
        Me.COSB3.Visible = False
        '
        'COSB2
        '
        Me.COSB2.AutoSize = True
        Me.COSB2.Image = My.Resources.Resources.cblue
        Me.COSB2.Location = New System.Drawing.Point(56, 149)
        Me.COSB2.MaximumSize = New System.Drawing.Size(10, 10)
        Me.COSB2.MinimumSize = New System.Drawing.Size(10, 10)
        Me.COSB2.Name = "COSB2"
        Me.COSB2.Size = New System.Drawing.Size(10, 10)
        Me.COSB2.TabIndex = 121
        Me.COSB2.Visible = False
        '
        'COSB1
        '
        Me.COSB1.AutoSize = True
        Me.COSB1.Image = My.Resources.Resources.cblue
        Me.COSB1.Location = New System.Drawing.Point(56, 122)
        Me.COSB1.MaximumSize = New System.Drawing.Size(10, 10)
        Me.COSB1.MinimumSize = New System.Drawing.Size(10, 10)
        Me.COSB1.Name = "COSB1"
        Me.COSB1.Size = New System.Drawing.Size(10, 10)
        Me.COSB1.TabIndex = 107
        Me.COSB1.Visible = False
        '
        'COTrade16
        '
        Me.COTrade16.AllowDrop = True
        Me.COTrade16.BackgroundImage = My.Resources.Resources.Trade_Button_F1_normal
        Me.COTrade16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTrade16.FlatAppearance.BorderSize = 0
        Me.COTrade16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTrade16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTrade16.Location = New System.Drawing.Point(25, 521)
        Me.COTrade16.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTrade16.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTrade16.Name = "COTrade16"
        Me.COTrade16.Size = New System.Drawing.Size(27, 23)
        Me.COTrade16.TabIndex = 106
        Me.COTrade16.Tag = "16"
        Me.COTrade16.Text = "16"
        Me.COTrade16.UseVisualStyleBackColor = True
        '
        'COTrade15
        '
        Me.COTrade15.AllowDrop = True
        Me.COTrade15.BackgroundImage = My.Resources.Resources.Trade_Button_F1_normal
        Me.COTrade15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTrade15.FlatAppearance.BorderSize = 0
        Me.COTrade15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTrade15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTrade15.Location = New System.Drawing.Point(25, 494)
        Me.COTrade15.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTrade15.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTrade15.Name = "COTrade15"
        Me.COTrade15.Size = New System.Drawing.Size(27, 23)
        Me.COTrade15.TabIndex = 105
        Me.COTrade15.Tag = "15"
        Me.COTrade15.Text = "15"
        Me.COTrade15.UseVisualStyleBackColor = True
        '
        'COTrade14
        '
        Me.COTrade14.AllowDrop = True
        Me.COTrade14.BackgroundImage = My.Resources.Resources.Trade_Button_F1_normal
        Me.COTrade14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTrade14.FlatAppearance.BorderSize = 0
        Me.COTrade14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTrade14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTrade14.Location = New System.Drawing.Point(25, 467)
        Me.COTrade14.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTrade14.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTrade14.Name = "COTrade14"
        Me.COTrade14.Size = New System.Drawing.Size(27, 23)
        Me.COTrade14.TabIndex = 104
        Me.COTrade14.Tag = "14"
        Me.COTrade14.Text = "14"
        Me.COTrade14.UseVisualStyleBackColor = True
        '
        'COTrade13
        '
        Me.COTrade13.AllowDrop = True
        Me.COTrade13.BackgroundImage = My.Resources.Resources.Trade_Button_F1_normal
        Me.COTrade13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTrade13.FlatAppearance.BorderSize = 0
        Me.COTrade13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTrade13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTrade13.Location = New System.Drawing.Point(25, 440)
        Me.COTrade13.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTrade13.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTrade13.Name = "COTrade13"
        Me.COTrade13.Size = New System.Drawing.Size(27, 23)
        Me.COTrade13.TabIndex = 103
        Me.COTrade13.Tag = "13"
        Me.COTrade13.Text = "13"
        Me.COTrade13.UseVisualStyleBackColor = True
        '
        'COTrade12
        '
        Me.COTrade12.AllowDrop = True
        Me.COTrade12.BackgroundImage = My.Resources.Resources.Trade_Button_F1_normal
        Me.COTrade12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTrade12.FlatAppearance.BorderSize = 0
        Me.COTrade12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTrade12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTrade12.Location = New System.Drawing.Point(25, 413)
        Me.COTrade12.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTrade12.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTrade12.Name = "COTrade12"
        Me.COTrade12.Size = New System.Drawing.Size(27, 23)
        Me.COTrade12.TabIndex = 102
        Me.COTrade12.Tag = "12"
        Me.COTrade12.Text = "12"
        Me.COTrade12.UseVisualStyleBackColor = True
        '
        'COTrade11
        '
        Me.COTrade11.AllowDrop = True
        Me.COTrade11.BackgroundImage = My.Resources.Resources.Trade_Button_F1_normal
        Me.COTrade11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTrade11.FlatAppearance.BorderSize = 0
        Me.COTrade11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTrade11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTrade11.Location = New System.Drawing.Point(25, 386)
        Me.COTrade11.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTrade11.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTrade11.Name = "COTrade11"
        Me.COTrade11.Size = New System.Drawing.Size(27, 23)
        Me.COTrade11.TabIndex = 101
        Me.COTrade11.Tag = "11"
        Me.COTrade11.Text = "11"
        Me.COTrade11.UseVisualStyleBackColor = True
        '
        'COTrade10
        '
        Me.COTrade10.AllowDrop = True
        Me.COTrade10.BackgroundImage = My.Resources.Resources.Trade_Button_F1_normal
        Me.COTrade10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTrade10.FlatAppearance.BorderSize = 0
        Me.COTrade10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTrade10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTrade10.Location = New System.Drawing.Point(25, 359)
        Me.COTrade10.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTrade10.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTrade10.Name = "COTrade10"
        Me.COTrade10.Size = New System.Drawing.Size(27, 23)
        Me.COTrade10.TabIndex = 100
        Me.COTrade10.Tag = "10"
        Me.COTrade10.Text = "10"
        Me.COTrade10.UseVisualStyleBackColor = True
        '
        'COTrade9
        '
        Me.COTrade9.AllowDrop = True
        Me.COTrade9.BackgroundImage = My.Resources.Resources.Trade_Button_F1_normal
        Me.COTrade9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTrade9.FlatAppearance.BorderSize = 0
        Me.COTrade9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTrade9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTrade9.Location = New System.Drawing.Point(25, 332)
        Me.COTrade9.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTrade9.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTrade9.Name = "COTrade9"
        Me.COTrade9.Size = New System.Drawing.Size(27, 23)
        Me.COTrade9.TabIndex = 99
        Me.COTrade9.Tag = "9"
        Me.COTrade9.Text = "9"
        Me.COTrade9.UseVisualStyleBackColor = True
        '
        'COTrade8
        '
        Me.COTrade8.AllowDrop = True
        Me.COTrade8.BackgroundImage = My.Resources.Resources.Trade_Button_F1_normal
        Me.COTrade8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTrade8.FlatAppearance.BorderSize = 0
        Me.COTrade8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTrade8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTrade8.Location = New System.Drawing.Point(25, 305)
        Me.COTrade8.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTrade8.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTrade8.Name = "COTrade8"
        Me.COTrade8.Size = New System.Drawing.Size(27, 23)
        Me.COTrade8.TabIndex = 98
        Me.COTrade8.Tag = "8"
        Me.COTrade8.Text = "8"
        Me.COTrade8.UseVisualStyleBackColor = True
        '
        'COTrade7
        '
        Me.COTrade7.AllowDrop = True
        Me.COTrade7.BackgroundImage = My.Resources.Resources.Trade_Button_F1_normal
        Me.COTrade7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTrade7.FlatAppearance.BorderSize = 0
        Me.COTrade7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTrade7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTrade7.Location = New System.Drawing.Point(25, 278)
        Me.COTrade7.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTrade7.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTrade7.Name = "COTrade7"
        Me.COTrade7.Size = New System.Drawing.Size(27, 23)
        Me.COTrade7.TabIndex = 97
        Me.COTrade7.Tag = "7"
        Me.COTrade7.Text = "7"
        Me.COTrade7.UseVisualStyleBackColor = True
        '
        'COTrade6
        '
        Me.COTrade6.AllowDrop = True
        Me.COTrade6.BackgroundImage = My.Resources.Resources.Trade_Button_F1_normal
        Me.COTrade6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTrade6.FlatAppearance.BorderSize = 0
        Me.COTrade6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTrade6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTrade6.Location = New System.Drawing.Point(25, 251)
        Me.COTrade6.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTrade6.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTrade6.Name = "COTrade6"
        Me.COTrade6.Size = New System.Drawing.Size(27, 23)
        Me.COTrade6.TabIndex = 96
        Me.COTrade6.Tag = "6"
        Me.COTrade6.Text = "6"
        Me.COTrade6.UseVisualStyleBackColor = True
        '
        'COTrade5
        '
        Me.COTrade5.AllowDrop = True
        Me.COTrade5.BackgroundImage = My.Resources.Resources.Trade_Button_F1_normal
        Me.COTrade5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTrade5.FlatAppearance.BorderSize = 0
        Me.COTrade5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTrade5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTrade5.Location = New System.Drawing.Point(25, 224)
        Me.COTrade5.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTrade5.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTrade5.Name = "COTrade5"
        Me.COTrade5.Size = New System.Drawing.Size(27, 23)
        Me.COTrade5.TabIndex = 95
        Me.COTrade5.Tag = "5"
        Me.COTrade5.Text = "5"
        Me.COTrade5.UseVisualStyleBackColor = True
        '
        'COTrade4
        '
        Me.COTrade4.AllowDrop = True
        Me.COTrade4.BackgroundImage = My.Resources.Resources.Trade_Button_F1_normal
        Me.COTrade4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTrade4.FlatAppearance.BorderSize = 0
        Me.COTrade4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTrade4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTrade4.Location = New System.Drawing.Point(25, 197)
        Me.COTrade4.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTrade4.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTrade4.Name = "COTrade4"
        Me.COTrade4.Size = New System.Drawing.Size(27, 23)
        Me.COTrade4.TabIndex = 94
        Me.COTrade4.Tag = "4"
        Me.COTrade4.Text = "4"
        Me.COTrade4.UseVisualStyleBackColor = True
        '
        'COTrade3
        '
        Me.COTrade3.AllowDrop = True
        Me.COTrade3.BackgroundImage = My.Resources.Resources.Trade_Button_F1_normal
        Me.COTrade3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTrade3.FlatAppearance.BorderSize = 0
        Me.COTrade3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTrade3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTrade3.Location = New System.Drawing.Point(25, 170)
        Me.COTrade3.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTrade3.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTrade3.Name = "COTrade3"
        Me.COTrade3.Size = New System.Drawing.Size(27, 23)
        Me.COTrade3.TabIndex = 93
        Me.COTrade3.Tag = "3"
        Me.COTrade3.Text = "3"
        Me.COTrade3.UseVisualStyleBackColor = True
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.COTyp16)
        Me.Panel16.Controls.Add(Me.COAktion16)
        Me.Panel16.Controls.Add(Me.COZins16)
        Me.Panel16.Controls.Add(Me.COStAz16)
        Me.Panel16.Controls.Add(Me.COSH16)
        Me.Panel16.Controls.Add(Me.COTheta16)
        Me.Panel16.Controls.Add(Me.COVega16)
        Me.Panel16.Controls.Add(Me.COGamma16)
        Me.Panel16.Controls.Add(Me.CODelta16)
        Me.Panel16.Controls.Add(Me.COIDivid16)
        Me.Panel16.Controls.Add(Me.COHdt16)
        Me.Panel16.Controls.Add(Me.COIV16)
        Me.Panel16.Controls.Add(Me.COLfzt16)
        Me.Panel16.Controls.Add(Me.COKontrakte16)
        Me.Panel16.Controls.Add(Me.COPraemie16)
        Me.Panel16.Controls.Add(Me.COKurs16)
        Me.Panel16.Controls.Add(Me.COStrike16)
        Me.Panel16.Controls.Add(Me.COVerf16)
        Me.Panel16.Location = New System.Drawing.Point(69, 519)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(935, 26)
        Me.Panel16.TabIndex = 92
        '
        'COTyp16
        '
        Me.COTyp16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTyp16.FlatAppearance.BorderSize = 0
        Me.COTyp16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTyp16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTyp16.Location = New System.Drawing.Point(32, 2)
        Me.COTyp16.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTyp16.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTyp16.Name = "COTyp16"
        Me.COTyp16.Size = New System.Drawing.Size(27, 23)
        Me.COTyp16.TabIndex = 76
        Me.COTyp16.Text = "Call"
        Me.COTyp16.UseVisualStyleBackColor = True
        '
        'COAktion16
        '
        Me.COAktion16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COAktion16.FlatAppearance.BorderSize = 0
        Me.COAktion16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COAktion16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COAktion16.Location = New System.Drawing.Point(2, 2)
        Me.COAktion16.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COAktion16.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COAktion16.Name = "COAktion16"
        Me.COAktion16.Size = New System.Drawing.Size(27, 23)
        Me.COAktion16.TabIndex = 75
        Me.COAktion16.Text = "Buy"
        Me.COAktion16.UseVisualStyleBackColor = True
        '
        'COZins16
        '
        Me.COZins16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COZins16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COZins16.Location = New System.Drawing.Point(625, 3)
        Me.COZins16.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COZins16.Name = "COZins16"
        Me.COZins16.Size = New System.Drawing.Size(40, 20)
        Me.COZins16.TabIndex = 41
        Me.COZins16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COStAz16
        '
        Me.COStAz16.AutoSize = True
        Me.COStAz16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COStAz16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COStAz16.Location = New System.Drawing.Point(330, 5)
        Me.COStAz16.Name = "COStAz16"
        Me.COStAz16.Size = New System.Drawing.Size(17, 16)
        Me.COStAz16.TabIndex = 39
        Me.COStAz16.Text = "A"
        '
        'COSH16
        '
        Me.COSH16.AutoSize = True
        Me.COSH16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COSH16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COSH16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COSH16.Location = New System.Drawing.Point(458, 3)
        Me.COSH16.MinimumSize = New System.Drawing.Size(72, 18)
        Me.COSH16.Name = "COSH16"
        Me.COSH16.Size = New System.Drawing.Size(72, 18)
        Me.COSH16.TabIndex = 40
        Me.COSH16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COTheta16
        '
        Me.COTheta16.AutoSize = True
        Me.COTheta16.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COTheta16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COTheta16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTheta16.Location = New System.Drawing.Point(878, 3)
        Me.COTheta16.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COTheta16.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COTheta16.Name = "COTheta16"
        Me.COTheta16.Size = New System.Drawing.Size(51, 20)
        Me.COTheta16.TabIndex = 40
        Me.COTheta16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COVega16
        '
        Me.COVega16.AutoSize = True
        Me.COVega16.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COVega16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COVega16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COVega16.Location = New System.Drawing.Point(823, 3)
        Me.COVega16.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COVega16.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COVega16.Name = "COVega16"
        Me.COVega16.Size = New System.Drawing.Size(51, 20)
        Me.COVega16.TabIndex = 40
        Me.COVega16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COGamma16
        '
        Me.COGamma16.AutoSize = True
        Me.COGamma16.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COGamma16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COGamma16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COGamma16.Location = New System.Drawing.Point(768, 3)
        Me.COGamma16.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COGamma16.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COGamma16.Name = "COGamma16"
        Me.COGamma16.Size = New System.Drawing.Size(51, 20)
        Me.COGamma16.TabIndex = 40
        Me.COGamma16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CODelta16
        '
        Me.CODelta16.AutoSize = True
        Me.CODelta16.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CODelta16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CODelta16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CODelta16.Location = New System.Drawing.Point(713, 3)
        Me.CODelta16.MaximumSize = New System.Drawing.Size(51, 20)
        Me.CODelta16.MinimumSize = New System.Drawing.Size(51, 20)
        Me.CODelta16.Name = "CODelta16"
        Me.CODelta16.Size = New System.Drawing.Size(51, 20)
        Me.CODelta16.TabIndex = 40
        Me.CODelta16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'COIDivid16
        '
        Me.COIDivid16.AutoSize = True
        Me.COIDivid16.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COIDivid16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COIDivid16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COIDivid16.Location = New System.Drawing.Point(669, 3)
        Me.COIDivid16.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid16.MinimumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid16.Name = "COIDivid16"
        Me.COIDivid16.Size = New System.Drawing.Size(40, 20)
        Me.COIDivid16.TabIndex = 40
        Me.COIDivid16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COHdt16
        '
        Me.COHdt16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COHdt16.DropDownHeight = 200
        Me.COHdt16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COHdt16.FormattingEnabled = True
        Me.COHdt16.IntegralHeight = False
        Me.COHdt16.Location = New System.Drawing.Point(63, 2)
        Me.COHdt16.Name = "COHdt16"
        Me.COHdt16.Size = New System.Drawing.Size(65, 21)
        Me.COHdt16.TabIndex = 39
        '
        'COIV16
        '
        Me.COIV16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COIV16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COIV16.Location = New System.Drawing.Point(581, 2)
        Me.COIV16.Name = "COIV16"
        Me.COIV16.Size = New System.Drawing.Size(40, 20)
        Me.COIV16.TabIndex = 40
        Me.COIV16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COLfzt16
        '
        Me.COLfzt16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COLfzt16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COLfzt16.Location = New System.Drawing.Point(537, 2)
        Me.COLfzt16.Name = "COLfzt16"
        Me.COLfzt16.Size = New System.Drawing.Size(40, 20)
        Me.COLfzt16.TabIndex = 40
        Me.COLfzt16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COKontrakte16
        '
        Me.COKontrakte16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COKontrakte16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COKontrakte16.Location = New System.Drawing.Point(401, 2)
        Me.COKontrakte16.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.COKontrakte16.Name = "COKontrakte16"
        Me.COKontrakte16.Size = New System.Drawing.Size(53, 20)
        Me.COKontrakte16.TabIndex = 38
        Me.COKontrakte16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKontrakte16.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'COPraemie16
        '
        Me.COPraemie16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COPraemie16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COPraemie16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COPraemie16.Location = New System.Drawing.Point(347, 2)
        Me.COPraemie16.Margin = New System.Windows.Forms.Padding(1)
        Me.COPraemie16.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie16.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie16.Name = "COPraemie16"
        Me.COPraemie16.Size = New System.Drawing.Size(51, 20)
        Me.COPraemie16.TabIndex = 39
        Me.COPraemie16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COKurs16
        '
        Me.COKurs16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COKurs16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COKurs16.Location = New System.Drawing.Point(132, 2)
        Me.COKurs16.Name = "COKurs16"
        Me.COKurs16.Size = New System.Drawing.Size(57, 20)
        Me.COKurs16.TabIndex = 38
        Me.COKurs16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COStrike16
        '
        Me.COStrike16.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COStrike16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COStrike16.DropDownHeight = 200
        Me.COStrike16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COStrike16.FormattingEnabled = True
        Me.COStrike16.IntegralHeight = False
        Me.COStrike16.Location = New System.Drawing.Point(263, 2)
        Me.COStrike16.Name = "COStrike16"
        Me.COStrike16.Size = New System.Drawing.Size(65, 21)
        Me.COStrike16.TabIndex = 40
        '
        'COVerf16
        '
        Me.COVerf16.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COVerf16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COVerf16.DropDownHeight = 200
        Me.COVerf16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COVerf16.FormattingEnabled = True
        Me.COVerf16.IntegralHeight = False
        Me.COVerf16.Location = New System.Drawing.Point(194, 2)
        Me.COVerf16.Name = "COVerf16"
        Me.COVerf16.Size = New System.Drawing.Size(65, 21)
        Me.COVerf16.TabIndex = 39
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.COTyp15)
        Me.Panel15.Controls.Add(Me.COAktion15)
        Me.Panel15.Controls.Add(Me.COZins15)
        Me.Panel15.Controls.Add(Me.COStAz15)
        Me.Panel15.Controls.Add(Me.COSH15)
        Me.Panel15.Controls.Add(Me.COTheta15)
        Me.Panel15.Controls.Add(Me.COVega15)
        Me.Panel15.Controls.Add(Me.COGamma15)
        Me.Panel15.Controls.Add(Me.CODelta15)
        Me.Panel15.Controls.Add(Me.COIDivid15)
        Me.Panel15.Controls.Add(Me.COHdt15)
        Me.Panel15.Controls.Add(Me.COIV15)
        Me.Panel15.Controls.Add(Me.COLfzt15)
        Me.Panel15.Controls.Add(Me.COKontrakte15)
        Me.Panel15.Controls.Add(Me.COPraemie15)
        Me.Panel15.Controls.Add(Me.COKurs15)
        Me.Panel15.Controls.Add(Me.COStrike15)
        Me.Panel15.Controls.Add(Me.COVerf15)
        Me.Panel15.Location = New System.Drawing.Point(69, 492)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(935, 26)
        Me.Panel15.TabIndex = 91
        '
        'COTyp15
        '
        Me.COTyp15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTyp15.FlatAppearance.BorderSize = 0
        Me.COTyp15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTyp15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTyp15.Location = New System.Drawing.Point(32, 2)
        Me.COTyp15.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTyp15.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTyp15.Name = "COTyp15"
        Me.COTyp15.Size = New System.Drawing.Size(27, 23)
        Me.COTyp15.TabIndex = 76
        Me.COTyp15.Text = "Call"
        Me.COTyp15.UseVisualStyleBackColor = True
        '
        'COAktion15
        '
        Me.COAktion15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COAktion15.FlatAppearance.BorderSize = 0
        Me.COAktion15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COAktion15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COAktion15.Location = New System.Drawing.Point(2, 2)
        Me.COAktion15.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COAktion15.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COAktion15.Name = "COAktion15"
        Me.COAktion15.Size = New System.Drawing.Size(27, 23)
        Me.COAktion15.TabIndex = 75
        Me.COAktion15.Text = "Buy"
        Me.COAktion15.UseVisualStyleBackColor = True
        '
        'COZins15
        '
        Me.COZins15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COZins15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COZins15.Location = New System.Drawing.Point(625, 3)
        Me.COZins15.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COZins15.Name = "COZins15"
        Me.COZins15.Size = New System.Drawing.Size(40, 20)
        Me.COZins15.TabIndex = 41
        Me.COZins15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COStAz15
        '
        Me.COStAz15.AutoSize = True
        Me.COStAz15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COStAz15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COStAz15.Location = New System.Drawing.Point(330, 5)
        Me.COStAz15.Name = "COStAz15"
        Me.COStAz15.Size = New System.Drawing.Size(17, 16)
        Me.COStAz15.TabIndex = 39
        Me.COStAz15.Text = "A"
        '
        'COSH15
        '
        Me.COSH15.AutoSize = True
        Me.COSH15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COSH15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COSH15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COSH15.Location = New System.Drawing.Point(458, 3)
        Me.COSH15.MinimumSize = New System.Drawing.Size(72, 18)
        Me.COSH15.Name = "COSH15"
        Me.COSH15.Size = New System.Drawing.Size(72, 18)
        Me.COSH15.TabIndex = 40
        Me.COSH15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COTheta15
        '
        Me.COTheta15.AutoSize = True
        Me.COTheta15.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COTheta15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COTheta15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTheta15.Location = New System.Drawing.Point(878, 3)
        Me.COTheta15.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COTheta15.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COTheta15.Name = "COTheta15"
        Me.COTheta15.Size = New System.Drawing.Size(51, 20)
        Me.COTheta15.TabIndex = 40
        Me.COTheta15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COVega15
        '
        Me.COVega15.AutoSize = True
        Me.COVega15.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COVega15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COVega15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COVega15.Location = New System.Drawing.Point(823, 3)
        Me.COVega15.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COVega15.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COVega15.Name = "COVega15"
        Me.COVega15.Size = New System.Drawing.Size(51, 20)
        Me.COVega15.TabIndex = 40
        Me.COVega15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COGamma15
        '
        Me.COGamma15.AutoSize = True
        Me.COGamma15.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COGamma15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COGamma15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COGamma15.Location = New System.Drawing.Point(768, 3)
        Me.COGamma15.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COGamma15.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COGamma15.Name = "COGamma15"
        Me.COGamma15.Size = New System.Drawing.Size(51, 20)
        Me.COGamma15.TabIndex = 40
        Me.COGamma15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CODelta15
        '
        Me.CODelta15.AutoSize = True
        Me.CODelta15.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CODelta15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CODelta15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CODelta15.Location = New System.Drawing.Point(713, 3)
        Me.CODelta15.MaximumSize = New System.Drawing.Size(51, 20)
        Me.CODelta15.MinimumSize = New System.Drawing.Size(51, 20)
        Me.CODelta15.Name = "CODelta15"
        Me.CODelta15.Size = New System.Drawing.Size(51, 20)
        Me.CODelta15.TabIndex = 40
        Me.CODelta15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COIDivid15
        '
        Me.COIDivid15.AutoSize = True
        Me.COIDivid15.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.COIDivid15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COIDivid15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COIDivid15.Location = New System.Drawing.Point(669, 3)
        Me.COIDivid15.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid15.MinimumSize = New System.Drawing.Size(40, 20)
        Me.COIDivid15.Name = "COIDivid15"
        Me.COIDivid15.Size = New System.Drawing.Size(40, 20)
        Me.COIDivid15.TabIndex = 40
        Me.COIDivid15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'COHdt15
        '
        Me.COHdt15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COHdt15.DropDownHeight = 200
        Me.COHdt15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COHdt15.FormattingEnabled = True
        Me.COHdt15.IntegralHeight = False
        Me.COHdt15.Location = New System.Drawing.Point(63, 2)
        Me.COHdt15.Name = "COHdt15"
        Me.COHdt15.Size = New System.Drawing.Size(65, 21)
        Me.COHdt15.TabIndex = 39
        '
        'COIV15
        '
        Me.COIV15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COIV15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COIV15.Location = New System.Drawing.Point(581, 2)
        Me.COIV15.Name = "COIV15"
        Me.COIV15.Size = New System.Drawing.Size(40, 20)
        Me.COIV15.TabIndex = 40
        Me.COIV15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COLfzt15
        '
        Me.COLfzt15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COLfzt15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COLfzt15.Location = New System.Drawing.Point(537, 2)
        Me.COLfzt15.Name = "COLfzt15"
        Me.COLfzt15.Size = New System.Drawing.Size(40, 20)
        Me.COLfzt15.TabIndex = 40
        Me.COLfzt15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COKontrakte15
        '
        Me.COKontrakte15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COKontrakte15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COKontrakte15.Location = New System.Drawing.Point(401, 2)
        Me.COKontrakte15.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.COKontrakte15.Name = "COKontrakte15"
        Me.COKontrakte15.Size = New System.Drawing.Size(53, 20)
        Me.COKontrakte15.TabIndex = 38
        Me.COKontrakte15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.COKontrakte15.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'COPraemie15
        '
        Me.COPraemie15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COPraemie15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COPraemie15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COPraemie15.Location = New System.Drawing.Point(347, 2)
        Me.COPraemie15.Margin = New System.Windows.Forms.Padding(1)
        Me.COPraemie15.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie15.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COPraemie15.Name = "COPraemie15"
        Me.COPraemie15.Size = New System.Drawing.Size(51, 20)
        Me.COPraemie15.TabIndex = 39
        Me.COPraemie15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COKurs15
        '
        Me.COKurs15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COKurs15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COKurs15.Location = New System.Drawing.Point(132, 2)
        Me.COKurs15.Name = "COKurs15"
        Me.COKurs15.Size = New System.Drawing.Size(57, 20)
        Me.COKurs15.TabIndex = 38
        Me.COKurs15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COStrike15
        '
        Me.COStrike15.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COStrike15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COStrike15.DropDownHeight = 200
        Me.COStrike15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COStrike15.FormattingEnabled = True
        Me.COStrike15.IntegralHeight = False
        Me.COStrike15.Location = New System.Drawing.Point(263, 2)
        Me.COStrike15.Name = "COStrike15"
        Me.COStrike15.Size = New System.Drawing.Size(65, 21)
        Me.COStrike15.TabIndex = 40
        '
        'COVerf15
        '
        Me.COVerf15.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.COVerf15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COVerf15.DropDownHeight = 200
        Me.COVerf15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COVerf15.FormattingEnabled = True
        Me.COVerf15.IntegralHeight = False
        Me.COVerf15.Location = New System.Drawing.Point(194, 2)
        Me.COVerf15.Name = "COVerf15"
        Me.COVerf15.Size = New System.Drawing.Size(65, 21)
        Me.COVerf15.TabIndex = 39
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.COTyp14)
        Me.Panel14.Controls.Add(Me.COAktion14)
        Me.Panel14.Controls.Add(Me.COZins14)
        Me.Panel14.Controls.Add(Me.COStAz14)
        Me.Panel14.Controls.Add(Me.COSH14)
        Me.Panel14.Controls.Add(Me.COTheta14)
        Me.Panel14.Controls.Add(Me.COVega14)
        Me.Panel14.Controls.Add(Me.COGamma14)
        Me.Panel14.Controls.Add(Me.CODelta14)
        Me.Panel14.Controls.Add(Me.COIDivid14)
        Me.Panel14.Controls.Add(Me.COHdt14)
        Me.Panel14.Controls.Add(Me.COIV14)
        Me.Panel14.Controls.Add(Me.COLfzt14)
        Me.Panel14.Controls.Add(Me.COKontrakte14)
        Me.Panel14.Controls.Add(Me.COPraemie14)
        Me.Panel14.Controls.Add(Me.COKurs14)
        Me.Panel14.Controls.Add(Me.COStrike14)
        Me.Panel14.Controls.Add(Me.COVerf14)
        Me.Panel14.Location = New System.Drawing.Point(69, 465)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(935, 26)
        Me.Panel14.TabIndex = 90
        '
        'COTyp14
        '
        Me.COTyp14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COTyp14.FlatAppearance.BorderSize = 0
        Me.COTyp14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COTyp14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COTyp14.Location = New System.Drawing.Point(32, 2)
        Me.COTyp14.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COTyp14.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COTyp14.Name = "COTyp14"
        Me.COTyp14.Size = New System.Drawing.Size(27, 23)
        Me.COTyp14.TabIndex = 76
        Me.COTyp14.Text = "Call"
        Me.COTyp14.UseVisualStyleBackColor = True
        '
        'COAktion14
        '
        Me.COAktion14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.COAktion14.FlatAppearance.BorderSize = 0
        Me.COAktion14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COAktion14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COAktion14.Location = New System.Drawing.Point(2, 2)
        Me.COAktion14.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COAktion14.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COAktion14.Name = "COAktion14"
        Me.COAktion14.Size = New System.Drawing.Size(27, 23)
        Me.COAktion14.TabIndex = 75
        Me.COAktion14.Text = "Buy"
        Me.COAktion14.UseVisualStyleBackColor = True
        '
        'COZins14
        '
        Me.COZins14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.COZins14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COZins14.Location = New System.Drawing.Point(625, 3)
        Me.COZins14.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COZins14.Name = "COZins14"
    End Sub

End Class
