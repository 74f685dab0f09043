<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HFStart
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HFStart))
        Me.LHFA1 = New System.Windows.Forms.Label()
        Me.LHFA2 = New System.Windows.Forms.Label()
        Me.LHFA3 = New System.Windows.Forms.Label()
        Me.LHFA4 = New System.Windows.Forms.Label()
        Me.LHFB1 = New System.Windows.Forms.Label()
        Me.LHFB2 = New System.Windows.Forms.Label()
        Me.LHFB3 = New System.Windows.Forms.Label()
        Me.LHFB4 = New System.Windows.Forms.Label()
        Me.CKMiniM = New System.Windows.Forms.Button()
        Me.CKClose = New System.Windows.Forms.Button()
        Me.THFSt = New System.Windows.Forms.Timer(Me.components)
        Me.Zllbl = New System.Windows.Forms.Label()
        Me.KdSpLg = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LHFA1
        '
        Me.LHFA1.AutoSize = True
        Me.LHFA1.BackColor = System.Drawing.Color.Transparent
        Me.LHFA1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LHFA1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.LHFA1.Location = New System.Drawing.Point(0, 103)
        Me.LHFA1.MaximumSize = New System.Drawing.Size(394, 89)
        Me.LHFA1.MinimumSize = New System.Drawing.Size(394, 89)
        Me.LHFA1.Name = "LHFA1"
        Me.LHFA1.Size = New System.Drawing.Size(394, 89)
        Me.LHFA1.TabIndex = 109
        Me.LHFA1.Text = "Strategie Entwicklung    "
        Me.LHFA1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LHFA1.UseCompatibleTextRendering = True
        '
        'LHFA2
        '
        Me.LHFA2.AutoSize = True
        Me.LHFA2.BackColor = System.Drawing.Color.Transparent
        Me.LHFA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LHFA2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.LHFA2.Location = New System.Drawing.Point(0, 198)
        Me.LHFA2.MaximumSize = New System.Drawing.Size(390, 89)
        Me.LHFA2.MinimumSize = New System.Drawing.Size(390, 89)
        Me.LHFA2.Name = "LHFA2"
        Me.LHFA2.Size = New System.Drawing.Size(390, 89)
        Me.LHFA2.TabIndex = 110
        Me.LHFA2.Text = "Datenbankübersicht    "
        Me.LHFA2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LHFA2.UseCompatibleTextRendering = True
        '
        'LHFA3
        '
        Me.LHFA3.AutoSize = True
        Me.LHFA3.BackColor = System.Drawing.Color.Transparent
        Me.LHFA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LHFA3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.LHFA3.Location = New System.Drawing.Point(0, 293)
        Me.LHFA3.MaximumSize = New System.Drawing.Size(390, 89)
        Me.LHFA3.MinimumSize = New System.Drawing.Size(390, 89)
        Me.LHFA3.Name = "LHFA3"
        Me.LHFA3.Size = New System.Drawing.Size(390, 89)
        Me.LHFA3.TabIndex = 111
        Me.LHFA3.Text = "Help    "
        Me.LHFA3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LHFA3.UseCompatibleTextRendering = True
        '
        'LHFA4
        '
        Me.LHFA4.AutoSize = True
        Me.LHFA4.BackColor = System.Drawing.Color.Transparent
        Me.LHFA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LHFA4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.LHFA4.Location = New System.Drawing.Point(0, 388)
        Me.LHFA4.MaximumSize = New System.Drawing.Size(390, 89)
        Me.LHFA4.MinimumSize = New System.Drawing.Size(390, 89)
        Me.LHFA4.Name = "LHFA4"
        Me.LHFA4.Size = New System.Drawing.Size(390, 89)
        Me.LHFA4.TabIndex = 112
        Me.LHFA4.Text = "Info    "
        Me.LHFA4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LHFA4.UseCompatibleTextRendering = True
        '
        'LHFB1
        '
        Me.LHFB1.AutoSize = True
        Me.LHFB1.BackColor = System.Drawing.Color.Transparent
        Me.LHFB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LHFB1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.LHFB1.Location = New System.Drawing.Point(398, 103)
        Me.LHFB1.MaximumSize = New System.Drawing.Size(394, 89)
        Me.LHFB1.MinimumSize = New System.Drawing.Size(394, 89)
        Me.LHFB1.Name = "LHFB1"
        Me.LHFB1.Size = New System.Drawing.Size(394, 89)
        Me.LHFB1.TabIndex = 113
        Me.LHFB1.Text = "    Rallenex - Site"
        Me.LHFB1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LHFB1.UseCompatibleTextRendering = True
        '
        'LHFB2
        '
        Me.LHFB2.AutoSize = True
        Me.LHFB2.BackColor = System.Drawing.Color.Transparent
        Me.LHFB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LHFB2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.LHFB2.Location = New System.Drawing.Point(398, 198)
        Me.LHFB2.MaximumSize = New System.Drawing.Size(394, 89)
        Me.LHFB2.MinimumSize = New System.Drawing.Size(394, 89)
        Me.LHFB2.Name = "LHFB2"
        Me.LHFB2.Size = New System.Drawing.Size(394, 89)
        Me.LHFB2.TabIndex = 114
        Me.LHFB2.Text = "    Registrierung"
        Me.LHFB2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LHFB2.UseCompatibleTextRendering = True
        '
        'LHFB3
        '
        Me.LHFB3.AutoSize = True
        Me.LHFB3.BackColor = System.Drawing.Color.Transparent
        Me.LHFB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LHFB3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.LHFB3.Location = New System.Drawing.Point(398, 293)
        Me.LHFB3.MaximumSize = New System.Drawing.Size(394, 89)
        Me.LHFB3.MinimumSize = New System.Drawing.Size(394, 89)
        Me.LHFB3.Name = "LHFB3"
        Me.LHFB3.Size = New System.Drawing.Size(394, 89)
        Me.LHFB3.TabIndex = 115
        Me.LHFB3.Text = "    Update"
        Me.LHFB3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LHFB3.UseCompatibleTextRendering = True
        '
        'LHFB4
        '
        Me.LHFB4.AutoSize = True
        Me.LHFB4.BackColor = System.Drawing.Color.Transparent
        Me.LHFB4.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LHFB4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.LHFB4.Location = New System.Drawing.Point(398, 388)
        Me.LHFB4.MaximumSize = New System.Drawing.Size(394, 89)
        Me.LHFB4.MinimumSize = New System.Drawing.Size(394, 89)
        Me.LHFB4.Name = "LHFB4"
        Me.LHFB4.Size = New System.Drawing.Size(394, 89)
        Me.LHFB4.TabIndex = 116
        Me.LHFB4.Text = "    Quit"
        Me.LHFB4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LHFB4.UseCompatibleTextRendering = True
        '
        'CKMiniM
        '
        Me.CKMiniM.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.CKMiniM.BackgroundImage = My.Resources.Resources.M2
        Me.CKMiniM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CKMiniM.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKMiniM.FlatAppearance.BorderSize = 0
        Me.CKMiniM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKMiniM.Location = New System.Drawing.Point(729, 6)
        Me.CKMiniM.Name = "CKMiniM"
        Me.CKMiniM.Size = New System.Drawing.Size(28, 14)
        Me.CKMiniM.TabIndex = 117
        Me.CKMiniM.UseVisualStyleBackColor = False
        '
        'CKClose
        '
        Me.CKClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.CKClose.BackgroundImage = My.Resources.Resources.C2
        Me.CKClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CKClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKClose.FlatAppearance.BorderSize = 0
        Me.CKClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKClose.Location = New System.Drawing.Point(758, 6)
        Me.CKClose.Margin = New System.Windows.Forms.Padding(0)
        Me.CKClose.Name = "CKClose"
        Me.CKClose.Size = New System.Drawing.Size(32, 14)
        Me.CKClose.TabIndex = 118
        Me.CKClose.UseVisualStyleBackColor = False
        '
        'THFSt
        '
        '
        'Zllbl
        '
        Me.Zllbl.AutoSize = True
        Me.Zllbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(193, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Zllbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(9, Byte), Integer))
        Me.Zllbl.Location = New System.Drawing.Point(3, 6)
        Me.Zllbl.MaximumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.MinimumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.Name = "Zllbl"
        Me.Zllbl.Size = New System.Drawing.Size(12, 16)
        Me.Zllbl.TabIndex = 119
        Me.Zllbl.Text = "8"
        Me.Zllbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'KdSpLg
        '
        Me.KdSpLg.AutoSize = True
        Me.KdSpLg.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.KdSpLg.Image = My.Resources.Resources.LOGOLYNXh
        Me.KdSpLg.Location = New System.Drawing.Point(8, 468)
        Me.KdSpLg.MaximumSize = New System.Drawing.Size(51, 20)
        Me.KdSpLg.MinimumSize = New System.Drawing.Size(51, 20)
        Me.KdSpLg.Name = "KdSpLg"
        Me.KdSpLg.Size = New System.Drawing.Size(51, 20)
        Me.KdSpLg.TabIndex = 120
        '
        'HFStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.weiss11
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(792, 500)
        Me.Controls.Add(Me.KdSpLg)
        Me.Controls.Add(Me.Zllbl)
        Me.Controls.Add(Me.CKClose)
        Me.Controls.Add(Me.CKMiniM)
        Me.Controls.Add(Me.LHFB4)
        Me.Controls.Add(Me.LHFB3)
        Me.Controls.Add(Me.LHFB2)
        Me.Controls.Add(Me.LHFB1)
        Me.Controls.Add(Me.LHFA4)
        Me.Controls.Add(Me.LHFA3)
        Me.Controls.Add(Me.LHFA2)
        Me.Controls.Add(Me.LHFA1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(792, 500)
        Me.MinimumSize = New System.Drawing.Size(792, 500)
        Me.Name = "HFStart"
        Me.Text = "PELLANIA-Start"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LHFA1 As System.Windows.Forms.Label
    Friend WithEvents LHFA2 As System.Windows.Forms.Label
    Friend WithEvents LHFA3 As System.Windows.Forms.Label
    Friend WithEvents LHFA4 As System.Windows.Forms.Label
    Friend WithEvents LHFB1 As System.Windows.Forms.Label
    Friend WithEvents LHFB2 As System.Windows.Forms.Label
    Friend WithEvents LHFB3 As System.Windows.Forms.Label
    Friend WithEvents LHFB4 As System.Windows.Forms.Label
    Friend WithEvents CKMiniM As System.Windows.Forms.Button
    Friend WithEvents CKClose As System.Windows.Forms.Button
    Friend WithEvents THFSt As Timer
    Friend WithEvents Zllbl As Label
    Friend WithEvents KdSpLg As Label
End Class
