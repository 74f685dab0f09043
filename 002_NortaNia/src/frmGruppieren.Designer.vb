<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGruppieren
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGruppieren))
        Me.DG1 = New System.Windows.Forms.ComboBox()
        Me.DG2 = New System.Windows.Forms.ComboBox()
        Me.DG3 = New System.Windows.Forms.ComboBox()
        Me.DG4 = New System.Windows.Forms.ComboBox()
        Me.DG5 = New System.Windows.Forms.ComboBox()
        Me.DG6 = New System.Windows.Forms.ComboBox()
        Me.DG7 = New System.Windows.Forms.ComboBox()
        Me.DG8 = New System.Windows.Forms.ComboBox()
        Me.DG9 = New System.Windows.Forms.ComboBox()
        Me.DG10 = New System.Windows.Forms.ComboBox()
        Me.DG11 = New System.Windows.Forms.ComboBox()
        Me.DG12 = New System.Windows.Forms.ComboBox()
        Me.DG13 = New System.Windows.Forms.ComboBox()
        Me.DG14 = New System.Windows.Forms.ComboBox()
        Me.DG15 = New System.Windows.Forms.ComboBox()
        Me.DG16 = New System.Windows.Forms.ComboBox()
        Me.DGB1 = New System.Windows.Forms.ComboBox()
        Me.DGB2 = New System.Windows.Forms.ComboBox()
        Me.DGaufheben = New System.Windows.Forms.Label()
        Me.DGZG = New System.Windows.Forms.Label()
        Me.CKSchliessen = New System.Windows.Forms.Button()
        Me.THFSt3 = New System.Windows.Forms.Timer(Me.components)
        Me.Zllbl = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'DG1
        '
        Me.DG1.BackColor = System.Drawing.Color.MediumTurquoise
        Me.DG1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DG1.FormattingEnabled = True
        Me.DG1.Items.AddRange(New Object() {"1   A", "1   B", "1   C", "1   D"})
        Me.DG1.Location = New System.Drawing.Point(21, 44)
        Me.DG1.Name = "DG1"
        Me.DG1.Size = New System.Drawing.Size(60, 21)
        Me.DG1.TabIndex = 109
        Me.DG1.Text = "1   A"
        '
        'DG2
        '
        Me.DG2.BackColor = System.Drawing.Color.MediumTurquoise
        Me.DG2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DG2.FormattingEnabled = True
        Me.DG2.Items.AddRange(New Object() {"2   A", "2   B", "2   C", "2   D"})
        Me.DG2.Location = New System.Drawing.Point(21, 71)
        Me.DG2.Name = "DG2"
        Me.DG2.Size = New System.Drawing.Size(60, 21)
        Me.DG2.TabIndex = 110
        Me.DG2.Text = "2   A"
        '
        'DG3
        '
        Me.DG3.BackColor = System.Drawing.Color.MediumTurquoise
        Me.DG3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DG3.FormattingEnabled = True
        Me.DG3.Items.AddRange(New Object() {"3   A", "3   B", "3   C", "3   D"})
        Me.DG3.Location = New System.Drawing.Point(21, 98)
        Me.DG3.Name = "DG3"
        Me.DG3.Size = New System.Drawing.Size(60, 21)
        Me.DG3.TabIndex = 111
        Me.DG3.Text = "3   A"
        '
        'DG4
        '
        Me.DG4.BackColor = System.Drawing.Color.MediumTurquoise
        Me.DG4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DG4.FormattingEnabled = True
        Me.DG4.Items.AddRange(New Object() {"4   A", "4   B", "4   C", "4   D"})
        Me.DG4.Location = New System.Drawing.Point(21, 125)
        Me.DG4.Name = "DG4"
        Me.DG4.Size = New System.Drawing.Size(60, 21)
        Me.DG4.TabIndex = 112
        Me.DG4.Text = "4   A"
        '
        'DG5
        '
        Me.DG5.BackColor = System.Drawing.Color.MediumTurquoise
        Me.DG5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DG5.FormattingEnabled = True
        Me.DG5.Items.AddRange(New Object() {"5   A", "5   B", "5   C", "5   D"})
        Me.DG5.Location = New System.Drawing.Point(21, 152)
        Me.DG5.Name = "DG5"
        Me.DG5.Size = New System.Drawing.Size(60, 21)
        Me.DG5.TabIndex = 113
        Me.DG5.Text = "5   A"
        '
        'DG6
        '
        Me.DG6.BackColor = System.Drawing.Color.MediumTurquoise
        Me.DG6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DG6.FormattingEnabled = True
        Me.DG6.Items.AddRange(New Object() {"6   A", "6   B", "6   C", "6   D"})
        Me.DG6.Location = New System.Drawing.Point(21, 179)
        Me.DG6.Name = "DG6"
        Me.DG6.Size = New System.Drawing.Size(60, 21)
        Me.DG6.TabIndex = 114
        Me.DG6.Text = "6   A"
        '
        'DG7
        '
        Me.DG7.BackColor = System.Drawing.Color.MediumTurquoise
        Me.DG7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DG7.FormattingEnabled = True
        Me.DG7.Items.AddRange(New Object() {"7   A", "7   B", "7   C", "7   D"})
        Me.DG7.Location = New System.Drawing.Point(21, 206)
        Me.DG7.Name = "DG7"
        Me.DG7.Size = New System.Drawing.Size(60, 21)
        Me.DG7.TabIndex = 115
        Me.DG7.Text = "7   A"
        '
        'DG8
        '
        Me.DG8.BackColor = System.Drawing.Color.MediumTurquoise
        Me.DG8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DG8.FormattingEnabled = True
        Me.DG8.Items.AddRange(New Object() {"8   A", "8   B", "8   C", "8   D"})
        Me.DG8.Location = New System.Drawing.Point(21, 233)
        Me.DG8.Name = "DG8"
        Me.DG8.Size = New System.Drawing.Size(60, 21)
        Me.DG8.TabIndex = 116
        Me.DG8.Text = "8   A"
        '
        'DG9
        '
        Me.DG9.BackColor = System.Drawing.Color.MediumTurquoise
        Me.DG9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DG9.FormattingEnabled = True
        Me.DG9.Items.AddRange(New Object() {"9   A", "9   B", "9   C", "9   D"})
        Me.DG9.Location = New System.Drawing.Point(21, 260)
        Me.DG9.Name = "DG9"
        Me.DG9.Size = New System.Drawing.Size(60, 21)
        Me.DG9.TabIndex = 117
        Me.DG9.Text = "9   A"
        '
        'DG10
        '
        Me.DG10.BackColor = System.Drawing.Color.MediumTurquoise
        Me.DG10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DG10.FormattingEnabled = True
        Me.DG10.Items.AddRange(New Object() {"10   A", "10   B", "10   C", "10   D"})
        Me.DG10.Location = New System.Drawing.Point(21, 289)
        Me.DG10.Name = "DG10"
        Me.DG10.Size = New System.Drawing.Size(60, 21)
        Me.DG10.TabIndex = 118
        Me.DG10.Text = "10   A"
        '
        'DG11
        '
        Me.DG11.BackColor = System.Drawing.Color.MediumTurquoise
        Me.DG11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DG11.FormattingEnabled = True
        Me.DG11.Items.AddRange(New Object() {"11   A", "11   B", "11   C", "11   D"})
        Me.DG11.Location = New System.Drawing.Point(21, 316)
        Me.DG11.Name = "DG11"
        Me.DG11.Size = New System.Drawing.Size(60, 21)
        Me.DG11.TabIndex = 119
        Me.DG11.Text = "11   A"
        '
        'DG12
        '
        Me.DG12.BackColor = System.Drawing.Color.MediumTurquoise
        Me.DG12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DG12.FormattingEnabled = True
        Me.DG12.Items.AddRange(New Object() {"12   A", "12   B", "12   C", "12   D"})
        Me.DG12.Location = New System.Drawing.Point(21, 343)
        Me.DG12.Name = "DG12"
        Me.DG12.Size = New System.Drawing.Size(60, 21)
        Me.DG12.TabIndex = 120
        Me.DG12.Text = "12   A"
        '
        'DG13
        '
        Me.DG13.BackColor = System.Drawing.Color.MediumTurquoise
        Me.DG13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DG13.FormattingEnabled = True
        Me.DG13.Items.AddRange(New Object() {"13   A", "13   B", "13   C", "13   D"})
        Me.DG13.Location = New System.Drawing.Point(21, 370)
        Me.DG13.Name = "DG13"
        Me.DG13.Size = New System.Drawing.Size(60, 21)
        Me.DG13.TabIndex = 121
        Me.DG13.Text = "13   A"
        '
        'DG14
        '
        Me.DG14.BackColor = System.Drawing.Color.MediumTurquoise
        Me.DG14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DG14.FormattingEnabled = True
        Me.DG14.Items.AddRange(New Object() {"14   A", "14   B", "14   C", "14   D"})
        Me.DG14.Location = New System.Drawing.Point(21, 397)
        Me.DG14.Name = "DG14"
        Me.DG14.Size = New System.Drawing.Size(60, 21)
        Me.DG14.TabIndex = 122
        Me.DG14.Text = "14   A"
        '
        'DG15
        '
        Me.DG15.BackColor = System.Drawing.Color.MediumTurquoise
        Me.DG15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DG15.FormattingEnabled = True
        Me.DG15.Items.AddRange(New Object() {"15   A", "15   B", "15   C", "15   D"})
        Me.DG15.Location = New System.Drawing.Point(21, 424)
        Me.DG15.Name = "DG15"
        Me.DG15.Size = New System.Drawing.Size(60, 21)
        Me.DG15.TabIndex = 123
        Me.DG15.Text = "15   A"
        '
        'DG16
        '
        Me.DG16.BackColor = System.Drawing.Color.MediumTurquoise
        Me.DG16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DG16.FormattingEnabled = True
        Me.DG16.Items.AddRange(New Object() {"16   A", "16   B", "16   C", "16   D"})
        Me.DG16.Location = New System.Drawing.Point(21, 449)
        Me.DG16.Name = "DG16"
        Me.DG16.Size = New System.Drawing.Size(60, 21)
        Me.DG16.TabIndex = 124
        Me.DG16.Text = "16   A"
        '
        'DGB1
        '
        Me.DGB1.BackColor = System.Drawing.Color.MediumTurquoise
        Me.DGB1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DGB1.FormattingEnabled = True
        Me.DGB1.Items.AddRange(New Object() {"1   A", "1   B", "1   C", "1   D"})
        Me.DGB1.Location = New System.Drawing.Point(21, 500)
        Me.DGB1.Name = "DGB1"
        Me.DGB1.Size = New System.Drawing.Size(60, 21)
        Me.DGB1.TabIndex = 125
        Me.DGB1.Text = "1   A"
        '
        'DGB2
        '
        Me.DGB2.BackColor = System.Drawing.Color.MediumTurquoise
        Me.DGB2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DGB2.FormattingEnabled = True
        Me.DGB2.Items.AddRange(New Object() {"2   A", "2   B", "2   C", "2   D"})
        Me.DGB2.Location = New System.Drawing.Point(21, 527)
        Me.DGB2.Name = "DGB2"
        Me.DGB2.Size = New System.Drawing.Size(60, 21)
        Me.DGB2.TabIndex = 126
        Me.DGB2.Text = "2   A"
        '
        'DGaufheben
        '
        Me.DGaufheben.AutoSize = True
        Me.DGaufheben.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.DGaufheben.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGaufheben.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DGaufheben.Location = New System.Drawing.Point(119, 72)
        Me.DGaufheben.MinimumSize = New System.Drawing.Size(56, 18)
        Me.DGaufheben.Name = "DGaufheben"
        Me.DGaufheben.Size = New System.Drawing.Size(56, 18)
        Me.DGaufheben.TabIndex = 127
        Me.DGaufheben.Text = "CANCEL"
        Me.DGaufheben.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGZG
        '
        Me.DGZG.AutoSize = True
        Me.DGZG.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.DGZG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGZG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DGZG.Location = New System.Drawing.Point(119, 45)
        Me.DGZG.MinimumSize = New System.Drawing.Size(56, 18)
        Me.DGZG.Name = "DGZG"
        Me.DGZG.Size = New System.Drawing.Size(56, 18)
        Me.DGZG.TabIndex = 128
        Me.DGZG.Text = "  AKTIV  "
        Me.DGZG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CKSchliessen
        '
        Me.CKSchliessen.BackColor = System.Drawing.Color.Transparent
        Me.CKSchliessen.BackgroundImage = My.Resources.Resources.C1F5
        Me.CKSchliessen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKSchliessen.Cursor = System.Windows.Forms.Cursors.Default
        Me.CKSchliessen.FlatAppearance.BorderColor = System.Drawing.Color.RoyalBlue
        Me.CKSchliessen.FlatAppearance.BorderSize = 0
        Me.CKSchliessen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.CKSchliessen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.CKSchliessen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKSchliessen.Location = New System.Drawing.Point(148, 12)
        Me.CKSchliessen.MaximumSize = New System.Drawing.Size(30, 19)
        Me.CKSchliessen.MinimumSize = New System.Drawing.Size(30, 19)
        Me.CKSchliessen.Name = "CKSchliessen"
        Me.CKSchliessen.Size = New System.Drawing.Size(30, 19)
        Me.CKSchliessen.TabIndex = 129
        Me.CKSchliessen.TabStop = False
        Me.CKSchliessen.UseVisualStyleBackColor = False
        '
        'THFSt3
        '
        '
        'Zllbl
        '
        Me.Zllbl.AutoSize = True
        Me.Zllbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Zllbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(9, Byte), Integer))
        Me.Zllbl.Location = New System.Drawing.Point(18, 8)
        Me.Zllbl.MaximumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.MinimumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.Name = "Zllbl"
        Me.Zllbl.Size = New System.Drawing.Size(12, 16)
        Me.Zllbl.TabIndex = 130
        Me.Zllbl.Text = "8"
        Me.Zllbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmGruppieren
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.Form3Back
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(200, 560)
        Me.Controls.Add(Me.Zllbl)
        Me.Controls.Add(Me.CKSchliessen)
        Me.Controls.Add(Me.DGZG)
        Me.Controls.Add(Me.DGaufheben)
        Me.Controls.Add(Me.DGB2)
        Me.Controls.Add(Me.DGB1)
        Me.Controls.Add(Me.DG16)
        Me.Controls.Add(Me.DG15)
        Me.Controls.Add(Me.DG14)
        Me.Controls.Add(Me.DG13)
        Me.Controls.Add(Me.DG12)
        Me.Controls.Add(Me.DG11)
        Me.Controls.Add(Me.DG10)
        Me.Controls.Add(Me.DG9)
        Me.Controls.Add(Me.DG8)
        Me.Controls.Add(Me.DG7)
        Me.Controls.Add(Me.DG6)
        Me.Controls.Add(Me.DG5)
        Me.Controls.Add(Me.DG4)
        Me.Controls.Add(Me.DG3)
        Me.Controls.Add(Me.DG2)
        Me.Controls.Add(Me.DG1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(200, 560)
        Me.MinimumSize = New System.Drawing.Size(200, 560)
        Me.Name = "frmGruppieren"
        Me.Opacity = 0R
        Me.Text = "Gruppierung"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DG2 As System.Windows.Forms.ComboBox
    Friend WithEvents DG3 As System.Windows.Forms.ComboBox
    Friend WithEvents DG4 As System.Windows.Forms.ComboBox
    Friend WithEvents DG5 As System.Windows.Forms.ComboBox
    Friend WithEvents DG6 As System.Windows.Forms.ComboBox
    Friend WithEvents DG7 As System.Windows.Forms.ComboBox
    Friend WithEvents DG8 As System.Windows.Forms.ComboBox
    Friend WithEvents DG9 As System.Windows.Forms.ComboBox
    Friend WithEvents DG10 As System.Windows.Forms.ComboBox
    Friend WithEvents DG11 As System.Windows.Forms.ComboBox
    Friend WithEvents DG12 As System.Windows.Forms.ComboBox
    Friend WithEvents DG13 As System.Windows.Forms.ComboBox
    Friend WithEvents DG14 As System.Windows.Forms.ComboBox
    Friend WithEvents DG15 As System.Windows.Forms.ComboBox
    Friend WithEvents DG16 As System.Windows.Forms.ComboBox
    Friend WithEvents DGB1 As System.Windows.Forms.ComboBox
    Friend WithEvents DGB2 As System.Windows.Forms.ComboBox
    Friend WithEvents DGaufheben As System.Windows.Forms.Label
    Friend WithEvents DGZG As System.Windows.Forms.Label
    Friend WithEvents CKSchliessen As System.Windows.Forms.Button
    Friend WithEvents THFSt3 As System.Windows.Forms.Timer
    Friend WithEvents Zllbl As System.Windows.Forms.Label
    Friend WithEvents DG1 As System.Windows.Forms.ComboBox
End Class
