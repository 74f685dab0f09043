<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSIAnalyse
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FSIAnalyse))
        Me.CKMiniM = New System.Windows.Forms.Button()
        Me.CKClose = New System.Windows.Forms.Button()
        Me.THFStAe = New System.Windows.Forms.Timer(Me.components)
        Me.DAez2 = New System.Windows.Forms.Label()
        Me.DAeTr1 = New System.Windows.Forms.HScrollBar()
        Me.DAez1 = New System.Windows.Forms.Label()
        Me.DAeTr1D = New System.Windows.Forms.Label()
        Me.TFSIAnalyse = New System.Windows.Forms.Timer(Me.components)
        Me.Zllbl = New System.Windows.Forms.Label()
        Me.KdSpLg = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CKMiniM
        '
        Me.CKMiniM.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.CKMiniM.BackgroundImage = My.Resources.Resources.M1
        Me.CKMiniM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKMiniM.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKMiniM.FlatAppearance.BorderSize = 0
        Me.CKMiniM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKMiniM.Location = New System.Drawing.Point(940, 6)
        Me.CKMiniM.MaximumSize = New System.Drawing.Size(30, 12)
        Me.CKMiniM.MinimumSize = New System.Drawing.Size(30, 12)
        Me.CKMiniM.Name = "CKMiniM"
        Me.CKMiniM.Size = New System.Drawing.Size(30, 12)
        Me.CKMiniM.TabIndex = 107
        Me.CKMiniM.UseVisualStyleBackColor = False
        '
        'CKClose
        '
        Me.CKClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.CKClose.BackgroundImage = My.Resources.Resources.C1
        Me.CKClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKClose.FlatAppearance.BorderSize = 0
        Me.CKClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKClose.Location = New System.Drawing.Point(973, 6)
        Me.CKClose.Margin = New System.Windows.Forms.Padding(0)
        Me.CKClose.MaximumSize = New System.Drawing.Size(30, 12)
        Me.CKClose.MinimumSize = New System.Drawing.Size(30, 12)
        Me.CKClose.Name = "CKClose"
        Me.CKClose.Size = New System.Drawing.Size(30, 12)
        Me.CKClose.TabIndex = 108
        Me.CKClose.UseVisualStyleBackColor = False
        '
        'DAez2
        '
        Me.DAez2.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.DAez2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DAez2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAez2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DAez2.Location = New System.Drawing.Point(56, 677)
        Me.DAez2.Margin = New System.Windows.Forms.Padding(0)
        Me.DAez2.MaximumSize = New System.Drawing.Size(898, 3)
        Me.DAez2.MinimumSize = New System.Drawing.Size(898, 3)
        Me.DAez2.Name = "DAez2"
        Me.DAez2.Size = New System.Drawing.Size(898, 3)
        Me.DAez2.TabIndex = 174
        Me.DAez2.Text = "  "
        Me.DAez2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DAeTr1
        '
        Me.DAeTr1.LargeChange = 1
        Me.DAeTr1.Location = New System.Drawing.Point(55, 655)
        Me.DAeTr1.Maximum = 500
        Me.DAeTr1.MaximumSize = New System.Drawing.Size(900, 15)
        Me.DAeTr1.MinimumSize = New System.Drawing.Size(900, 15)
        Me.DAeTr1.Name = "DAeTr1"
        Me.DAeTr1.Size = New System.Drawing.Size(900, 15)
        Me.DAeTr1.TabIndex = 175
        '
        'DAez1
        '
        Me.DAez1.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.DAez1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DAez1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAez1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.DAez1.Location = New System.Drawing.Point(56, 634)
        Me.DAez1.Margin = New System.Windows.Forms.Padding(0)
        Me.DAez1.MaximumSize = New System.Drawing.Size(898, 3)
        Me.DAez1.MinimumSize = New System.Drawing.Size(898, 3)
        Me.DAez1.Name = "DAez1"
        Me.DAez1.Size = New System.Drawing.Size(898, 3)
        Me.DAez1.TabIndex = 176
        Me.DAez1.Text = "  "
        Me.DAez1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DAeTr1D
        '
        Me.DAeTr1D.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(11, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.DAeTr1D.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DAeTr1D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAeTr1D.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.DAeTr1D.Location = New System.Drawing.Point(55, 640)
        Me.DAeTr1D.Margin = New System.Windows.Forms.Padding(0)
        Me.DAeTr1D.MaximumSize = New System.Drawing.Size(96, 15)
        Me.DAeTr1D.MinimumSize = New System.Drawing.Size(96, 15)
        Me.DAeTr1D.Name = "DAeTr1D"
        Me.DAeTr1D.Size = New System.Drawing.Size(96, 15)
        Me.DAeTr1D.TabIndex = 177
        Me.DAeTr1D.Text = "27.12.2010 - 3412"
        Me.DAeTr1D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DAeTr1D.UseCompatibleTextRendering = True
        '
        'TFSIAnalyse
        '
        Me.TFSIAnalyse.Interval = 3000
        '
        'Zllbl
        '
        Me.Zllbl.AutoSize = True
        Me.Zllbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Zllbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(9, Byte), Integer))
        Me.Zllbl.Location = New System.Drawing.Point(6, 6)
        Me.Zllbl.MaximumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.MinimumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.Name = "Zllbl"
        Me.Zllbl.Size = New System.Drawing.Size(12, 16)
        Me.Zllbl.TabIndex = 178
        Me.Zllbl.Text = "8"
        Me.Zllbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'KdSpLg
        '
        Me.KdSpLg.AutoSize = True
        Me.KdSpLg.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.KdSpLg.Image = My.Resources.Resources.LOGOLYNXd
        Me.KdSpLg.Location = New System.Drawing.Point(903, 591)
        Me.KdSpLg.MaximumSize = New System.Drawing.Size(51, 20)
        Me.KdSpLg.MinimumSize = New System.Drawing.Size(51, 20)
        Me.KdSpLg.Name = "KdSpLg"
        Me.KdSpLg.Size = New System.Drawing.Size(51, 20)
        Me.KdSpLg.TabIndex = 179
        '
        'FSIAnalyse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.FSIAnalyse
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1010, 690)
        Me.Controls.Add(Me.KdSpLg)
        Me.Controls.Add(Me.Zllbl)
        Me.Controls.Add(Me.DAeTr1D)
        Me.Controls.Add(Me.DAez1)
        Me.Controls.Add(Me.DAeTr1)
        Me.Controls.Add(Me.DAez2)
        Me.Controls.Add(Me.CKClose)
        Me.Controls.Add(Me.CKMiniM)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1010, 690)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1010, 690)
        Me.Name = "FSIAnalyse"
        Me.Text = "FSIAnalyse"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CKMiniM As System.Windows.Forms.Button
    Friend WithEvents CKClose As System.Windows.Forms.Button
    Friend WithEvents THFStAe As System.Windows.Forms.Timer
    Friend WithEvents DAez2 As System.Windows.Forms.Label
    Friend WithEvents DAeTr1 As System.Windows.Forms.HScrollBar
    Friend WithEvents DAez1 As System.Windows.Forms.Label
    Friend WithEvents DAeTr1D As System.Windows.Forms.Label
    Friend WithEvents TFSIAnalyse As System.Windows.Forms.Timer
    Friend WithEvents Zllbl As System.Windows.Forms.Label
    Friend WithEvents KdSpLg As System.Windows.Forms.Label
End Class
