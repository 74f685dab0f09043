Partial Class fmStrategie
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmStrategie))
        '
        'CKBasiswert
        '
        Me.CKBasiswert.Image = My.Resources.Resources.Markt1
        Me.CKBasiswert.Location = New System.Drawing.Point(145, 55)
        Me.CKBasiswert.MinimumSize = New System.Drawing.Size(58, 25)
        Me.CKBasiswert.Name = "CKBasiswert"
        Me.CKBasiswert.Size = New System.Drawing.Size(58, 25)
        Me.CKBasiswert.TabIndex = 111
        Me.CKBasiswert.Text = "BASIS"
        Me.CKBasiswert.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CKBasiswert.UseCompatibleTextRendering = True
        '
        'CKHandelstag
        '
        Me.CKHandelstag.AutoSize = True
        Me.CKHandelstag.Cursor = System.Windows.Forms.Cursors.Default
        Me.CKHandelstag.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKHandelstag.Image = My.Resources.Resources.Markt1
        Me.CKHandelstag.Location = New System.Drawing.Point(80, 55)
        Me.CKHandelstag.MinimumSize = New System.Drawing.Size(58, 25)
        Me.CKHandelstag.Name = "CKHandelstag"
        Me.CKHandelstag.Size = New System.Drawing.Size(58, 25)
        Me.CKHandelstag.TabIndex = 112
        Me.CKHandelstag.Text = "DATUM"
        Me.CKHandelstag.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CKHelp
        '
        Me.CKHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKHelp.BackgroundImage = My.Resources.Resources.lighthelp_25
        Me.CKHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKHelp.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKHelp.FlatAppearance.BorderSize = 0
        Me.CKHelp.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKHelp.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKHelp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKHelp.Location = New System.Drawing.Point(750, 10)
        Me.CKHelp.MaximumSize = New System.Drawing.Size(26, 26)
        Me.CKHelp.MinimumSize = New System.Drawing.Size(26, 26)
        Me.CKHelp.Name = "CKHelp"
        Me.CKHelp.Size = New System.Drawing.Size(26, 26)
        Me.CKHelp.TabIndex = 113
        Me.CKHelp.UseVisualStyleBackColor = False
        '
        'CKNotiz
        '
        Me.CKNotiz.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKNotiz.BackgroundImage = My.Resources.Resources.Notiz1
        Me.CKNotiz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKNotiz.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKNotiz.FlatAppearance.BorderSize = 0
        Me.CKNotiz.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKNotiz.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKNotiz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKNotiz.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKNotiz.Location = New System.Drawing.Point(204, 10)
        Me.CKNotiz.MaximumSize = New System.Drawing.Size(25, 25)
        Me.CKNotiz.MinimumSize = New System.Drawing.Size(25, 25)
        Me.CKNotiz.Name = "CKNotiz"
        Me.CKNotiz.Size = New System.Drawing.Size(25, 25)
        Me.CKNotiz.TabIndex = 114
        Me.CKNotiz.UseVisualStyleBackColor = False
        '
        'CKFileName
        '
        Me.CKFileName.AutoSize = True
        Me.CKFileName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CKFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CKFileName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKFileName.Image = My.Resources.Resources.File_Back2
        Me.CKFileName.Location = New System.Drawing.Point(295, 13)
        Me.CKFileName.MinimumSize = New System.Drawing.Size(350, 20)
        Me.CKFileName.Name = "CKFileName"
        Me.CKFileName.Size = New System.Drawing.Size(350, 20)
        Me.CKFileName.TabIndex = 115
        Me.CKFileName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CKEinstellungen
        '
        Me.CKEinstellungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKEinstellungen.BackgroundImage = My.Resources.Resources.Settings
        Me.CKEinstellungen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKEinstellungen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKEinstellungen.FlatAppearance.BorderSize = 0
        Me.CKEinstellungen.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKEinstellungen.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKEinstellungen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKEinstellungen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKEinstellungen.Location = New System.Drawing.Point(777, 10)
        Me.CKEinstellungen.MaximumSize = New System.Drawing.Size(25, 25)
        Me.CKEinstellungen.MinimumSize = New System.Drawing.Size(25, 25)
        Me.CKEinstellungen.Name = "CKEinstellungen"
        Me.CKEinstellungen.Size = New System.Drawing.Size(25, 25)
        Me.CKEinstellungen.TabIndex = 116
        Me.CKEinstellungen.UseVisualStyleBackColor = False
        '
        'CKReset
        '
        Me.CKReset.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKReset.BackgroundImage = My.Resources.Resources.Reset1
        Me.CKReset.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKReset.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKReset.FlatAppearance.BorderSize = 0
        Me.CKReset.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKReset.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKReset.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKReset.Location = New System.Drawing.Point(808, 10)
        Me.CKReset.MaximumSize = New System.Drawing.Size(25, 25)
        Me.CKReset.MinimumSize = New System.Drawing.Size(25, 25)
        Me.CKReset.Name = "CKReset"
        Me.CKReset.Size = New System.Drawing.Size(25, 25)
        Me.CKReset.TabIndex = 117
        Me.CKReset.UseVisualStyleBackColor = False
        '
        'CKCopy
        '
        Me.CKCopy.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKCopy.BackgroundImage = My.Resources.Resources.Copy1
        Me.CKCopy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKCopy.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKCopy.FlatAppearance.BorderSize = 0
        Me.CKCopy.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKCopy.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKCopy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKCopy.Location = New System.Drawing.Point(837, 10)
        Me.CKCopy.MaximumSize = New System.Drawing.Size(25, 25)
        Me.CKCopy.MinimumSize = New System.Drawing.Size(25, 25)
        Me.CKCopy.Name = "CKCopy"
        Me.CKCopy.Size = New System.Drawing.Size(25, 25)
        Me.CKCopy.TabIndex = 118
        Me.CKCopy.UseVisualStyleBackColor = False
        '
        'CGRTPIC1
        '
        Me.CGRTPIC1.AutoSize = True
        Me.CGRTPIC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CGRTPIC1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CGRTPIC1.Location = New System.Drawing.Point(625, 700)
        Me.CGRTPIC1.MinimumSize = New System.Drawing.Size(16, 16)
        Me.CGRTPIC1.Name = "CGRTPIC1"
        Me.CGRTPIC1.Size = New System.Drawing.Size(16, 16)
        Me.CGRTPIC1.TabIndex = 119
        Me.CGRTPIC1.Visible = False
        '
        'CGRTDAT1
        '
        Me.CGRTDAT1.AutoSize = True
        Me.CGRTDAT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CGRTDAT1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CGRTDAT1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CGRTDAT1.Location = New System.Drawing.Point(646, 698)
        Me.CGRTDAT1.MaximumSize = New System.Drawing.Size(72, 20)
        Me.CGRTDAT1.MinimumSize = New System.Drawing.Size(72, 20)
        Me.CGRTDAT1.Name = "CGRTDAT1"
        Me.CGRTDAT1.Size = New System.Drawing.Size(72, 20)
        Me.CGRTDAT1.TabIndex = 120
        Me.CGRTDAT1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CGRTDAT1.Visible = False
        '
        'CKAPI
        '
        Me.CKAPI.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKAPI.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CKAPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CKAPI.ForeColor = System.Drawing.Color.LightBlue
        Me.CKAPI.Location = New System.Drawing.Point(727, 57)
        Me.CKAPI.MinimumSize = New System.Drawing.Size(40, 18)
        Me.CKAPI.Name = "CKAPI"
        Me.CKAPI.Size = New System.Drawing.Size(40, 18)
        Me.CKAPI.TabIndex = 121
        Me.CKAPI.Text = "API"
        Me.CKAPI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CKSmile
        '
        Me.CKSmile.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKSmile.BackgroundImage = My.Resources.Resources.Smile_F1_Normal
        Me.CKSmile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKSmile.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKSmile.FlatAppearance.BorderSize = 0
        Me.CKSmile.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKSmile.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKSmile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKSmile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKSmile.Location = New System.Drawing.Point(259, 10)
        Me.CKSmile.Margin = New System.Windows.Forms.Padding(0)
        Me.CKSmile.MaximumSize = New System.Drawing.Size(25, 25)
        Me.CKSmile.MinimumSize = New System.Drawing.Size(25, 25)
        Me.CKSmile.Name = "CKSmile"
        Me.CKSmile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CKSmile.Size = New System.Drawing.Size(25, 25)
        Me.CKSmile.TabIndex = 122
        Me.CKSmile.UseVisualStyleBackColor = False
        '
        'CKEAOpt
        '
        Me.CKEAOpt.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKEAOpt.BackgroundImage = My.Resources.Resources.EAOAE
        Me.CKEAOpt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKEAOpt.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKEAOpt.FlatAppearance.BorderSize = 0
        Me.CKEAOpt.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.CKEAOpt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.CKEAOpt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKEAOpt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKEAOpt.Location = New System.Drawing.Point(653, 10)
        Me.CKEAOpt.Margin = New System.Windows.Forms.Padding(0)
        Me.CKEAOpt.MaximumSize = New System.Drawing.Size(20, 25)
        Me.CKEAOpt.MinimumSize = New System.Drawing.Size(20, 25)
        Me.CKEAOpt.Name = "CKEAOpt"
        Me.CKEAOpt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CKEAOpt.Size = New System.Drawing.Size(20, 25)
        Me.CKEAOpt.TabIndex = 123
        Me.CKEAOpt.UseVisualStyleBackColor = False
        '
        'CKVola
        '
        Me.CKVola.AutoSize = True
        Me.CKVola.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.CKVola.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CKVola.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CKVola.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKVola.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CKVola.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKVola.Location = New System.Drawing.Point(261, 57)
        Me.CKVola.Margin = New System.Windows.Forms.Padding(0)
        Me.CKVola.MaximumSize = New System.Drawing.Size(52, 19)
        Me.CKVola.MinimumSize = New System.Drawing.Size(52, 19)
        Me.CKVola.Name = "CKVola"
        Me.CKVola.Size = New System.Drawing.Size(52, 19)
        Me.CKVola.TabIndex = 124
        Me.CKVola.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGesamt
        '
        Me.lblGesamt.AutoSize = True
        Me.lblGesamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGesamt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.lblGesamt.Image = My.Resources.Resources.Sum1
        Me.lblGesamt.Location = New System.Drawing.Point(452, 554)
        Me.lblGesamt.MaximumSize = New System.Drawing.Size(11, 13)
        Me.lblGesamt.MinimumSize = New System.Drawing.Size(11, 13)
        Me.lblGesamt.Name = "lblGesamt"
        Me.lblGesamt.Size = New System.Drawing.Size(11, 13)
        Me.lblGesamt.TabIndex = 69
        '
        'COEG1SH
        '
        Me.COEG1SH.AutoSize = True
        Me.COEG1SH.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.COEG1SH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COEG1SH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COEG1SH.Location = New System.Drawing.Point(528, 551)
        Me.COEG1SH.MaximumSize = New System.Drawing.Size(72, 20)
        Me.COEG1SH.MinimumSize = New System.Drawing.Size(72, 20)
        Me.COEG1SH.Name = "COEG1SH"
        Me.COEG1SH.Size = New System.Drawing.Size(72, 20)
        Me.COEG1SH.TabIndex = 70
        Me.COEG1SH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COEG1Delta
        '
        Me.COEG1Delta.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.COEG1Delta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COEG1Delta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COEG1Delta.Location = New System.Drawing.Point(782, 551)
        Me.COEG1Delta.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COEG1Delta.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COEG1Delta.Name = "COEG1Delta"
        Me.COEG1Delta.Size = New System.Drawing.Size(51, 20)
        Me.COEG1Delta.TabIndex = 71
        Me.COEG1Delta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COEG1Gamma
        '
        Me.COEG1Gamma.AutoSize = True
        Me.COEG1Gamma.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.COEG1Gamma.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COEG1Gamma.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COEG1Gamma.Location = New System.Drawing.Point(838, 551)
        Me.COEG1Gamma.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COEG1Gamma.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COEG1Gamma.Name = "COEG1Gamma"
        Me.COEG1Gamma.Size = New System.Drawing.Size(51, 20)
        Me.COEG1Gamma.TabIndex = 72
        Me.COEG1Gamma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COEG1Vega
        '
        Me.COEG1Vega.AutoSize = True
        Me.COEG1Vega.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.COEG1Vega.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COEG1Vega.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COEG1Vega.Location = New System.Drawing.Point(893, 551)
        Me.COEG1Vega.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COEG1Vega.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COEG1Vega.Name = "COEG1Vega"
        Me.COEG1Vega.Size = New System.Drawing.Size(51, 20)
        Me.COEG1Vega.TabIndex = 73
        Me.COEG1Vega.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COEG1Theta
        '
        Me.COEG1Theta.AutoSize = True
        Me.COEG1Theta.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.COEG1Theta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COEG1Theta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COEG1Theta.Location = New System.Drawing.Point(948, 551)
        Me.COEG1Theta.MaximumSize = New System.Drawing.Size(51, 20)
        Me.COEG1Theta.MinimumSize = New System.Drawing.Size(51, 20)
        Me.COEG1Theta.Name = "COEG1Theta"
        Me.COEG1Theta.Size = New System.Drawing.Size(51, 20)
        Me.COEG1Theta.TabIndex = 74
        Me.COEG1Theta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COUTrade
        '
        Me.COUTrade.AutoSize = True
        Me.COUTrade.Location = New System.Drawing.Point(25, 96)
        Me.COUTrade.MaximumSize = New System.Drawing.Size(975, 13)
        Me.COUTrade.MinimumSize = New System.Drawing.Size(975, 13)
        Me.COUTrade.Name = "COUTrade"
        Me.COUTrade.Size = New System.Drawing.Size(975, 13)
        Me.COUTrade.TabIndex = 136
        '
        'COEG1KT
        '
        Me.COEG1KT.AutoSize = True
        Me.COEG1KT.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.COEG1KT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COEG1KT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COEG1KT.Location = New System.Drawing.Point(470, 551)
        Me.COEG1KT.Margin = New System.Windows.Forms.Padding(0)
        Me.COEG1KT.MaximumSize = New System.Drawing.Size(40, 20)
        Me.COEG1KT.MinimumSize = New System.Drawing.Size(40, 20)
        Me.COEG1KT.Name = "COEG1KT"
        Me.COEG1KT.Size = New System.Drawing.Size(40, 20)
        Me.COEG1KT.TabIndex = 138
        Me.COEG1KT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COMBOTg
        '
        Me.COMBOTg.AutoSize = True
        Me.COMBOTg.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.COMBOTg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMBOTg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.COMBOTg.Image = My.Resources.Resources.Trade_Button_F1_normal
        Me.COMBOTg.Location = New System.Drawing.Point(25, 550)
        Me.COMBOTg.MaximumSize = New System.Drawing.Size(27, 23)
        Me.COMBOTg.MinimumSize = New System.Drawing.Size(27, 23)
        Me.COMBOTg.Name = "COMBOTg"
        Me.COMBOTg.Size = New System.Drawing.Size(27, 23)
        Me.COMBOTg.TabIndex = 139
        Me.COMBOTg.Text = " CB."
        Me.COMBOTg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.COMBOTg.Visible = False
        '
        'Zllbl
        '
        Me.Zllbl.AutoSize = True
        Me.Zllbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Zllbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(9, Byte), Integer))
        Me.Zllbl.Location = New System.Drawing.Point(6, 6)
        Me.Zllbl.MaximumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.MinimumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.Name = "Zllbl"
        Me.Zllbl.Size = New System.Drawing.Size(12, 16)
        Me.Zllbl.TabIndex = 140
        Me.Zllbl.Text = "8"
        Me.Zllbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LHlpUst
        '
        Me.LHlpUst.AutoSize = True
        Me.LHlpUst.Location = New System.Drawing.Point(1002, 702)
        Me.LHlpUst.Name = "LHlpUst"
        Me.LHlpUst.Size = New System.Drawing.Size(13, 13)
        Me.LHlpUst.TabIndex = 141
        Me.LHlpUst.Text = "?"
        '
        'OrdmB
        '
        Me.OrdmB.AutoSize = True
        Me.OrdmB.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.OrdmB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrdmB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.OrdmB.Image = My.Resources.Resources.Trade_Button_F1_inaktiv
        Me.OrdmB.Location = New System.Drawing.Point(25, 697)
        Me.OrdmB.MaximumSize = New System.Drawing.Size(27, 23)
        Me.OrdmB.MinimumSize = New System.Drawing.Size(27, 23)
        Me.OrdmB.Name = "OrdmB"
        Me.OrdmB.Size = New System.Drawing.Size(27, 23)
        Me.OrdmB.TabIndex = 142
        Me.OrdmB.Text = " Ord"
        Me.OrdmB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tastentimer
        '
        Me.Tastentimer.Interval = 500
        '
        'AdvmB
        '
        Me.AdvmB.AutoSize = True
        Me.AdvmB.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.AdvmB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdvmB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AdvmB.Image = My.Resources.Resources.Trade_Button_F1_inaktiv
        Me.AdvmB.Location = New System.Drawing.Point(58, 697)
        Me.AdvmB.MaximumSize = New System.Drawing.Size(27, 23)
        Me.AdvmB.MinimumSize = New System.Drawing.Size(27, 23)
        Me.AdvmB.Name = "AdvmB"
        Me.AdvmB.Size = New System.Drawing.Size(27, 23)
        Me.AdvmB.TabIndex = 143
        Me.AdvmB.Text = " Ad."
        Me.AdvmB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CKNsyn
        '
        Me.CKNsyn.AutoSize = True
        Me.CKNsyn.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKNsyn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CKNsyn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKNsyn.Image = My.Resources.Resources.Trade_Button_F1_inaktiv
        Me.CKNsyn.Location = New System.Drawing.Point(91, 697)
        Me.CKNsyn.MaximumSize = New System.Drawing.Size(27, 23)
        Me.CKNsyn.MinimumSize = New System.Drawing.Size(27, 23)
        Me.CKNsyn.Name = "CKNsyn"
        Me.CKNsyn.Size = New System.Drawing.Size(27, 23)
        Me.CKNsyn.TabIndex = 145
        Me.CKNsyn.Text = "Nsy"
        Me.CKNsyn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CtBwEL
        '
        Me.CtBwEL.AutoSize = True
        Me.CtBwEL.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CtBwEL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CtBwEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtBwEL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CtBwEL.Location = New System.Drawing.Point(333, 701)
        Me.CtBwEL.MaximumSize = New System.Drawing.Size(30, 16)
        Me.CtBwEL.MinimumSize = New System.Drawing.Size(30, 16)
        Me.CtBwEL.Name = "CtBwEL"
        Me.CtBwEL.Size = New System.Drawing.Size(30, 16)
        Me.CtBwEL.TabIndex = 146
        Me.CtBwEL.Text = "Ctg"
        Me.CtBwEL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CtBwVL
        '
        Me.CtBwVL.AutoSize = True
        Me.CtBwVL.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CtBwVL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CtBwVL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtBwVL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CtBwVL.Location = New System.Drawing.Point(418, 701)
        Me.CtBwVL.MaximumSize = New System.Drawing.Size(30, 16)
        Me.CtBwVL.MinimumSize = New System.Drawing.Size(30, 16)
        Me.CtBwVL.Name = "CtBwVL"
        Me.CtBwVL.Size = New System.Drawing.Size(30, 16)
        Me.CtBwVL.TabIndex = 148
        Me.CtBwVL.Text = "Bwd"
        Me.CtBwVL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CtBwVT
        '
        Me.CtBwVT.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.CtBwVT.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtBwVT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CtBwVT.Location = New System.Drawing.Point(453, 700)
        Me.CtBwVT.Margin = New System.Windows.Forms.Padding(0)
        Me.CtBwVT.MaximumSize = New System.Drawing.Size(45, 18)
        Me.CtBwVT.MinimumSize = New System.Drawing.Size(45, 18)
        Me.CtBwVT.Name = "CtBwVT"
        Me.CtBwVT.Size = New System.Drawing.Size(45, 18)
        Me.CtBwVT.TabIndex = 149
        Me.CtBwVT.Text = "11,35m"
        Me.CtBwVT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CoofCaT
        '
        Me.CoofCaT.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.CoofCaT.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoofCaT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CoofCaT.Location = New System.Drawing.Point(284, 700)
        Me.CoofCaT.Margin = New System.Windows.Forms.Padding(0)
        Me.CoofCaT.MaximumSize = New System.Drawing.Size(40, 18)
        Me.CoofCaT.MinimumSize = New System.Drawing.Size(40, 18)
        Me.CoofCaT.Name = "CoofCaT"
        Me.CoofCaT.Size = New System.Drawing.Size(40, 18)
        Me.CoofCaT.TabIndex = 150
        Me.CoofCaT.Text = "5,35%"
        Me.CoofCaT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CoofCaL
        '
        Me.CoofCaL.AutoSize = True
        Me.CoofCaL.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CoofCaL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CoofCaL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoofCaL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CoofCaL.Location = New System.Drawing.Point(249, 701)
        Me.CoofCaL.MaximumSize = New System.Drawing.Size(30, 16)
        Me.CoofCaL.MinimumSize = New System.Drawing.Size(30, 16)
        Me.CoofCaL.Name = "CoofCaL"
        Me.CoofCaL.Size = New System.Drawing.Size(30, 16)
        Me.CoofCaL.TabIndex = 151
        Me.CoofCaL.Text = "CoC"
        Me.CoofCaL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CtBwELz
        '
        Me.CtBwELz.AutoSize = True
        Me.CtBwELz.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CtBwELz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CtBwELz.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtBwELz.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CtBwELz.Location = New System.Drawing.Point(368, 701)
        Me.CtBwELz.MaximumSize = New System.Drawing.Size(45, 16)
        Me.CtBwELz.MinimumSize = New System.Drawing.Size(45, 16)
        Me.CtBwELz.Name = "CtBwELz"
        Me.CtBwELz.Size = New System.Drawing.Size(45, 16)
        Me.CtBwELz.TabIndex = 152
        Me.CtBwELz.Text = "11,35"
        Me.CtBwELz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DivAtw
        '
        Me.DivAtw.AutoSize = True
        Me.DivAtw.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DivAtw.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DivAtw.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DivAtw.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DivAtw.Location = New System.Drawing.Point(160, 701)
        Me.DivAtw.MaximumSize = New System.Drawing.Size(80, 16)
        Me.DivAtw.MinimumSize = New System.Drawing.Size(80, 16)
        Me.DivAtw.Name = "DivAtw"
        Me.DivAtw.Size = New System.Drawing.Size(80, 16)
        Me.DivAtw.TabIndex = 153
        Me.DivAtw.Text = "Da 1245,200"
        Me.DivAtw.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PAusuebng
        '
        Me.PAusuebng.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.PAusuebng.Controls.Add(Me.TAusuebng)
        Me.PAusuebng.Controls.Add(Me.LAusuebng1)
        Me.PAusuebng.Controls.Add(Me.CAusuebng)
        Me.PAusuebng.Controls.Add(Me.LAusuebng)
        Me.PAusuebng.Location = New System.Drawing.Point(69, 550)
        Me.PAusuebng.MaximumSize = New System.Drawing.Size(165, 23)
        Me.PAusuebng.MinimumSize = New System.Drawing.Size(165, 23)
        Me.PAusuebng.Name = "PAusuebng"
        Me.PAusuebng.Size = New System.Drawing.Size(165, 23)
        Me.PAusuebng.TabIndex = 155
        '
        'TAusuebng
        '
        Me.TAusuebng.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TAusuebng.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TAusuebng.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.TAusuebng.Location = New System.Drawing.Point(106, 2)
        Me.TAusuebng.Margin = New System.Windows.Forms.Padding(0)
        Me.TAusuebng.MaximumSize = New System.Drawing.Size(56, 18)
        Me.TAusuebng.MinimumSize = New System.Drawing.Size(56, 18)
        Me.TAusuebng.Name = "TAusuebng"
        Me.TAusuebng.Size = New System.Drawing.Size(56, 18)
        Me.TAusuebng.TabIndex = 158
        Me.TAusuebng.Text = "dd.mm.yy"
        Me.TAusuebng.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LAusuebng1
        '
        Me.LAusuebng1.AutoSize = True
        Me.LAusuebng1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LAusuebng1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAusuebng1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LAusuebng1.Location = New System.Drawing.Point(70, 3)
        Me.LAusuebng1.Margin = New System.Windows.Forms.Padding(0)
        Me.LAusuebng1.MaximumSize = New System.Drawing.Size(34, 16)
        Me.LAusuebng1.MinimumSize = New System.Drawing.Size(34, 16)
        Me.LAusuebng1.Name = "LAusuebng1"
        Me.LAusuebng1.Size = New System.Drawing.Size(34, 16)
        Me.LAusuebng1.TabIndex = 157
        Me.LAusuebng1.Text = "ex.dt."
        Me.LAusuebng1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CAusuebng
        '
        Me.CAusuebng.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CAusuebng.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CAusuebng.FormattingEnabled = True
        Me.CAusuebng.Items.AddRange(New Object() {" x", " 1", " 2", " 3", " 4", " 5", " 6", " 7", " 8", " 9", "10", "11", "12", "13", "14", "15", "16"})
        Me.CAusuebng.Location = New System.Drawing.Point(31, 1)
        Me.CAusuebng.Name = "CAusuebng"
        Me.CAusuebng.Size = New System.Drawing.Size(36, 21)
        Me.CAusuebng.TabIndex = 156
        '
        'LAusuebng
        '
        Me.LAusuebng.AutoSize = True
        Me.LAusuebng.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LAusuebng.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAusuebng.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LAusuebng.Location = New System.Drawing.Point(0, 3)
        Me.LAusuebng.Margin = New System.Windows.Forms.Padding(0)
        Me.LAusuebng.MaximumSize = New System.Drawing.Size(30, 16)
        Me.LAusuebng.MinimumSize = New System.Drawing.Size(30, 16)
        Me.LAusuebng.Name = "LAusuebng"
        Me.LAusuebng.Size = New System.Drawing.Size(30, 16)
        Me.LAusuebng.TabIndex = 155
        Me.LAusuebng.Text = "Pos."
        Me.LAusuebng.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TFileW
        '
        Me.TFileW.Interval = 150
        '
        'AFileW
        '
        Me.AFileW.Interval = 3000
        '
        'PSGrA
        '
        Me.PSGrA.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.PSGrA.Controls.Add(Me.LSGrA)
        Me.PSGrA.Location = New System.Drawing.Point(66, 665)
        Me.PSGrA.MaximumSize = New System.Drawing.Size(80, 24)
        Me.PSGrA.MinimumSize = New System.Drawing.Size(80, 24)
        Me.PSGrA.Name = "PSGrA"
        Me.PSGrA.Size = New System.Drawing.Size(80, 24)
        Me.PSGrA.TabIndex = 156
        '
        'LSGrA
        '
        Me.LSGrA.AutoSize = True
        Me.LSGrA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.LSGrA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LSGrA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LSGrA.Location = New System.Drawing.Point(4, 3)
        Me.LSGrA.MinimumSize = New System.Drawing.Size(72, 18)
        Me.LSGrA.Name = "LSGrA"
        Me.LSGrA.Size = New System.Drawing.Size(72, 18)
        Me.LSGrA.TabIndex = 41
        Me.LSGrA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PSGrB
        '
        Me.PSGrB.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.PSGrB.Controls.Add(Me.LSGrB)
        Me.PSGrB.Location = New System.Drawing.Point(151, 665)
        Me.PSGrB.MaximumSize = New System.Drawing.Size(80, 24)
        Me.PSGrB.MinimumSize = New System.Drawing.Size(80, 24)
        Me.PSGrB.Name = "PSGrB"
        Me.PSGrB.Size = New System.Drawing.Size(80, 24)
        Me.PSGrB.TabIndex = 157
        '
        'LSGrB
        '
        Me.LSGrB.AutoSize = True
        Me.LSGrB.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.LSGrB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LSGrB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LSGrB.Location = New System.Drawing.Point(4, 3)
        Me.LSGrB.MinimumSize = New System.Drawing.Size(72, 18)
        Me.LSGrB.Name = "LSGrB"
        Me.LSGrB.Size = New System.Drawing.Size(72, 18)
        Me.LSGrB.TabIndex = 41
        Me.LSGrB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PSGrC
        '
        Me.PSGrC.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PSGrC.Controls.Add(Me.LSGrC)
        Me.PSGrC.Location = New System.Drawing.Point(236, 665)
        Me.PSGrC.MaximumSize = New System.Drawing.Size(80, 24)
        Me.PSGrC.MinimumSize = New System.Drawing.Size(80, 24)
        Me.PSGrC.Name = "PSGrC"
        Me.PSGrC.Size = New System.Drawing.Size(80, 24)
        Me.PSGrC.TabIndex = 158
        '
        'LSGrC
        '
        Me.LSGrC.AutoSize = True
        Me.LSGrC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.LSGrC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LSGrC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LSGrC.Location = New System.Drawing.Point(4, 3)
        Me.LSGrC.MinimumSize = New System.Drawing.Size(72, 18)
        Me.LSGrC.Name = "LSGrC"
        Me.LSGrC.Size = New System.Drawing.Size(72, 18)
        Me.LSGrC.TabIndex = 41
        Me.LSGrC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PSGrD
        '
        Me.PSGrD.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.PSGrD.Controls.Add(Me.LSGrD)
        Me.PSGrD.Location = New System.Drawing.Point(321, 665)
        Me.PSGrD.MaximumSize = New System.Drawing.Size(80, 24)
        Me.PSGrD.MinimumSize = New System.Drawing.Size(80, 24)
        Me.PSGrD.Name = "PSGrD"
        Me.PSGrD.Size = New System.Drawing.Size(80, 24)
        Me.PSGrD.TabIndex = 159
        '
        'LSGrD
        '
        Me.LSGrD.AutoSize = True
        Me.LSGrD.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.LSGrD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LSGrD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LSGrD.Location = New System.Drawing.Point(4, 3)
        Me.LSGrD.MinimumSize = New System.Drawing.Size(72, 18)
        Me.LSGrD.Name = "LSGrD"
        Me.LSGrD.Size = New System.Drawing.Size(72, 18)
        Me.LSGrD.TabIndex = 41
        Me.LSGrD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DynTgpk
        '
        Me.DynTgpk.AutoSize = True
        Me.DynTgpk.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DynTgpk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DynTgpk.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DynTgpk.Image = My.Resources.Resources.Trade_Button_F1_inaktiv
        Me.DynTgpk.Location = New System.Drawing.Point(124, 697)
        Me.DynTgpk.MaximumSize = New System.Drawing.Size(27, 23)
        Me.DynTgpk.MinimumSize = New System.Drawing.Size(27, 23)
        Me.DynTgpk.Name = "DynTgpk"
        Me.DynTgpk.Size = New System.Drawing.Size(27, 23)
        Me.DynTgpk.TabIndex = 160
        Me.DynTgpk.Text = "DT."
        Me.DynTgpk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBovAz1
        '
        Me.LBovAz1.AutoSize = True
        Me.LBovAz1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LBovAz1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBovAz1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBovAz1.ForeColor = System.Drawing.Color.Red
        Me.LBovAz1.Location = New System.Drawing.Point(262, 552)
        Me.LBovAz1.MaximumSize = New System.Drawing.Size(134, 20)
        Me.LBovAz1.MinimumSize = New System.Drawing.Size(134, 20)
        Me.LBovAz1.Name = "LBovAz1"
        Me.LBovAz1.Size = New System.Drawing.Size(134, 20)
        Me.LBovAz1.TabIndex = 161
        Me.LBovAz1.Text = "B3  Strike:  -14,69"
        Me.LBovAz1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBovAz2
        '
        Me.LBovAz2.AutoSize = True
        Me.LBovAz2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LBovAz2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBovAz2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBovAz2.ForeColor = System.Drawing.Color.Red
        Me.LBovAz2.Location = New System.Drawing.Point(407, 666)
        Me.LBovAz2.MaximumSize = New System.Drawing.Size(90, 20)
        Me.LBovAz2.MinimumSize = New System.Drawing.Size(90, 20)
        Me.LBovAz2.Name = "LBovAz2"
        Me.LBovAz2.Size = New System.Drawing.Size(90, 20)
        Me.LBovAz2.TabIndex = 162
        Me.LBovAz2.Text = "Div. 3248"
        Me.LBovAz2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CKAPIMiMa
        '
        Me.CKAPIMiMa.AutoSize = True
        Me.CKAPIMiMa.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKAPIMiMa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CKAPIMiMa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKAPIMiMa.Image = My.Resources.Resources.Trade_Button_F1_normal
        Me.CKAPIMiMa.Location = New System.Drawing.Point(412, 550)
        Me.CKAPIMiMa.MaximumSize = New System.Drawing.Size(27, 23)
        Me.CKAPIMiMa.MinimumSize = New System.Drawing.Size(27, 23)
        Me.CKAPIMiMa.Name = "CKAPIMiMa"
        Me.CKAPIMiMa.Size = New System.Drawing.Size(27, 23)
        Me.CKAPIMiMa.TabIndex = 163
        Me.CKAPIMiMa.Text = " mid"
        Me.CKAPIMiMa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CKAPIMiMa.Visible = False
        '
        'ZsInfo
        '
        Me.ZsInfo.AutoSize = True
        Me.ZsInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ZsInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ZsInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ZsInfo.Location = New System.Drawing.Point(838, 613)
        Me.ZsInfo.MaximumSize = New System.Drawing.Size(161, 47)
        Me.ZsInfo.MinimumSize = New System.Drawing.Size(160, 47)
        Me.ZsInfo.Name = "ZsInfo"
        Me.ZsInfo.Size = New System.Drawing.Size(160, 47)
        Me.ZsInfo.TabIndex = 164
        Me.ZsInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MrktAuswAnzg
        '
        Me.MrktAuswAnzg.AutoSize = True
        Me.MrktAuswAnzg.BackColor = System.Drawing.Color.Red
        Me.MrktAuswAnzg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MrktAuswAnzg.Location = New System.Drawing.Point(16, 82)
        Me.MrktAuswAnzg.MaximumSize = New System.Drawing.Size(187, 4)
        Me.MrktAuswAnzg.MinimumSize = New System.Drawing.Size(187, 4)
        Me.MrktAuswAnzg.Name = "MrktAuswAnzg"
        Me.MrktAuswAnzg.Size = New System.Drawing.Size(187, 4)
        Me.MrktAuswAnzg.TabIndex = 165
        '
        'mrktAuswAnzg1
        '
        Me.mrktAuswAnzg1.AutoSize = True
        Me.mrktAuswAnzg1.BackColor = System.Drawing.Color.Red
        Me.mrktAuswAnzg1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.mrktAuswAnzg1.Location = New System.Drawing.Point(16, 48)
        Me.mrktAuswAnzg1.MaximumSize = New System.Drawing.Size(187, 4)
        Me.mrktAuswAnzg1.MinimumSize = New System.Drawing.Size(187, 4)
        Me.mrktAuswAnzg1.Name = "mrktAuswAnzg1"
        Me.mrktAuswAnzg1.Size = New System.Drawing.Size(187, 4)
        Me.mrktAuswAnzg1.TabIndex = 166
        '
        'VoTla
        '
        Me.VoTla.AutoSize = True
        Me.VoTla.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VoTla.Location = New System.Drawing.Point(266, 77)
        Me.VoTla.Margin = New System.Windows.Forms.Padding(0)
        Me.VoTla.MaximumSize = New System.Drawing.Size(15, 10)
        Me.VoTla.MinimumSize = New System.Drawing.Size(15, 11)
        Me.VoTla.Name = "VoTla"
        Me.VoTla.Size = New System.Drawing.Size(15, 11)
        Me.VoTla.TabIndex = 167
        Me.VoTla.Text = "a"
        Me.VoTla.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VoTls
        '
        Me.VoTls.AutoSize = True
        Me.VoTls.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VoTls.Location = New System.Drawing.Point(295, 77)
        Me.VoTls.Margin = New System.Windows.Forms.Padding(0)
        Me.VoTls.MaximumSize = New System.Drawing.Size(15, 11)
        Me.VoTls.MinimumSize = New System.Drawing.Size(15, 11)
        Me.VoTls.Name = "VoTls"
        Me.VoTls.Size = New System.Drawing.Size(15, 11)
        Me.VoTls.TabIndex = 168
        Me.VoTls.Text = "s"
        Me.VoTls.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fmStrategie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.Form1Back
        Me.ClientSize = New System.Drawing.Size(1022, 732)
        Me.Controls.Add(Me.VoTls)
        Me.Controls.Add(Me.VoTla)
        Me.Controls.Add(Me.mrktAuswAnzg1)
        Me.Controls.Add(Me.MrktAuswAnzg)
        Me.Controls.Add(Me.ZsInfo)
        Me.Controls.Add(Me.CKAPIMiMa)
        Me.Controls.Add(Me.LBovAz2)
        Me.Controls.Add(Me.LBovAz1)
        Me.Controls.Add(Me.DynTgpk)
        Me.Controls.Add(Me.PSGrD)
        Me.Controls.Add(Me.PSGrC)
        Me.Controls.Add(Me.PSGrB)
        Me.Controls.Add(Me.PSGrA)
        Me.Controls.Add(Me.PAusuebng)
        Me.Controls.Add(Me.DivAtw)
        Me.Controls.Add(Me.CtBwELz)
        Me.Controls.Add(Me.CoofCaL)
        Me.Controls.Add(Me.CoofCaT)
        Me.Controls.Add(Me.CtBwVT)
        Me.Controls.Add(Me.CtBwVL)
        Me.Controls.Add(Me.CtBwEL)
        Me.Controls.Add(Me.CKNsyn)
        Me.Controls.Add(Me.AdvmB)
        Me.Controls.Add(Me.OrdmB)
        Me.Controls.Add(Me.LHlpUst)
        Me.Controls.Add(Me.Zllbl)
        Me.Controls.Add(Me.COMBOTg)
        Me.Controls.Add(Me.COEG1KT)
        Me.Controls.Add(Me.CBUTrade)
        Me.Controls.Add(Me.CBTrade1)
        Me.Controls.Add(Me.CBTrade2)
        Me.Controls.Add(Me.Panel17)
        Me.Controls.Add(Me.Panel18)
        Me.Controls.Add(Me.RCGrfk)
        Me.Controls.Add(Me.Label141)
        Me.Controls.Add(Me.Label140)
        Me.Controls.Add(Me.CBG2Delta)
        Me.Controls.Add(Me.CBG2SH)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.COUTrade)
        Me.Controls.Add(Me.lblGesamt)
        Me.Controls.Add(Me.COEG1SH)
        Me.Controls.Add(Me.CGRTDAT1)
        Me.Controls.Add(Me.COEG1Delta)
        Me.Controls.Add(Me.COEG1Gamma)
        Me.Controls.Add(Me.COEG1Vega)
        Me.Controls.Add(Me.COEG1Theta)
        Me.Controls.Add(Me.COSB16)
        Me.Controls.Add(Me.COSB15)
        Me.Controls.Add(Me.COSB14)
        Me.Controls.Add(Me.COSB13)
        Me.Controls.Add(Me.COSB12)
        Me.Controls.Add(Me.COSB11)
        Me.Controls.Add(Me.COTrade16)
        Me.Controls.Add(Me.COTrade15)
        Me.Controls.Add(Me.COTrade14)
        Me.Controls.Add(Me.COTrade13)
        Me.Controls.Add(Me.COTrade12)
        Me.Controls.Add(Me.COTrade11)
        Me.Controls.Add(Me.Panel16)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.COSB10)
        Me.Controls.Add(Me.COTrade10)
        Me.Controls.Add(Me.COSB9)
        Me.Controls.Add(Me.COTrade9)
        Me.Controls.Add(Me.COSB8)
        Me.Controls.Add(Me.COTrade8)
        Me.Controls.Add(Me.COSB7)
        Me.Controls.Add(Me.COTrade7)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.COSB6)
        Me.Controls.Add(Me.COSB5)
        Me.Controls.Add(Me.COTrade6)
        Me.Controls.Add(Me.COTrade5)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.COTrade4)
        Me.Controls.Add(Me.COTrade3)
        Me.Controls.Add(Me.COTrade2)
        Me.Controls.Add(Me.COSB4)
        Me.Controls.Add(Me.COSB3)
        Me.Controls.Add(Me.COSB2)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.COSB1)
        Me.Controls.Add(Me.COTrade1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CKVola)
        Me.Controls.Add(Me.CKEAOpt)
        Me.Controls.Add(Me.CKSmile)
        Me.Controls.Add(Me.CKAPI)
        Me.Controls.Add(Me.CGRTPIC1)
        Me.Controls.Add(Me.CKCopy)
        Me.Controls.Add(Me.CKReset)
        Me.Controls.Add(Me.CKEinstellungen)
        Me.Controls.Add(Me.CKFileName)
        Me.Controls.Add(Me.CKNotiz)
        Me.Controls.Add(Me.CKHelp)
        Me.Controls.Add(Me.CKHandelstag)
        Me.Controls.Add(Me.CKBasiswert)
        Me.Controls.Add(Me.CKBoerse)
        Me.Controls.Add(Me.CKAuswertung)
        Me.Controls.Add(Me.CKEinzeleingabe)
        Me.Controls.Add(Me.CKOPZ)
        Me.Controls.Add(Me.CKV)
        Me.Controls.Add(Me.CKMiniM)
        Me.Controls.Add(Me.CKClose)
        Me.Controls.Add(Me.CKStpnsyn)
        Me.Controls.Add(Me.CKStepschritt)
        Me.Controls.Add(Me.CKStepr)
        Me.Controls.Add(Me.CKStepup)
        Me.Controls.Add(Me.CKStepdn)
        Me.Controls.Add(Me.CKHdtWarnung)
        Me.Controls.Add(Me.CKESWarnung)
        Me.Controls.Add(Me.CKStrtgTr)
        Me.Controls.Add(Me.CKLfztbisDivid)
        Me.Controls.Add(Me.CKSnpshtLaden)
        Me.Controls.Add(Me.CKSnpshtSpeichern)
        Me.Controls.Add(Me.CKVolaTage)
        Me.Controls.Add(Me.CKGrHaufheben)
        Me.Controls.Add(Me.CKDivFut)
        Me.Controls.Add(Me.Label149)
        Me.Controls.Add(Me.CBIB)
        Me.Controls.Add(Me.CKTrStrike)
        Me.Controls.Add(Me.CBG3Theta)
        Me.Controls.Add(Me.CBG3Vega)
        Me.Controls.Add(Me.CBG3Gamma)
        Me.Controls.Add(Me.CBG3Delta)
        Me.Controls.Add(Me.Label143)
        Me.Controls.Add(Me.CBG3SH)
        Me.Controls.Add(Me.CKDivDat)
        Me.Controls.Add(Me.CKGruppieren)
        Me.Controls.Add(Me.CKStrategieSpeichern)
        Me.Controls.Add(Me.CKStrategieLaden)
        Me.Controls.Add(Me.CKVortrag)
        Me.Controls.Add(Me.lblKontraktwert)
        Me.Controls.Add(Me.CKKontraktwert)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(1024, 732)
        Me.MinimumSize = New System.Drawing.Size(1022, 726)
        Me.Name = "fmStrategie"
        Me.Text = "V-Strategie"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        CType(Me.CBMenge2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        CType(Me.CBMenge1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        CType(Me.COKontrakte16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        CType(Me.COKontrakte15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.COKontrakte14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.COKontrakte13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.COKontrakte12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        CType(Me.COKontrakte11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.COKontrakte10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.COKontrakte9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.COKontrakte8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.COKontrakte7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.COKontrakte6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.COKontrakte5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.COKontrakte4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.COKontrakte3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.COKontrakte2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.COKontrakte1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PAusuebng.ResumeLayout(False)
        Me.PAusuebng.PerformLayout()
        Me.PSGrA.ResumeLayout(False)
        Me.PSGrA.PerformLayout()
        Me.PSGrB.ResumeLayout(False)
        Me.PSGrB.PerformLayout()
        Me.PSGrC.ResumeLayout(False)
        Me.PSGrC.PerformLayout()
        Me.PSGrD.ResumeLayout(False)
        Me.PSGrD.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
