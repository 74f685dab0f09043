<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOPZerl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOPZerl))
        Me.CKMiniM = New System.Windows.Forms.Button()
        Me.CKClose = New System.Windows.Forms.Button()
        Me.THFSt8 = New System.Windows.Forms.Timer(Me.components)
        Me.Zllbl = New System.Windows.Forms.Label()
        Me.KdSpLg = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CKMiniM
        '
        Me.CKMiniM.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKMiniM.BackgroundImage = My.Resources.Resources.M1
        Me.CKMiniM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKMiniM.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKMiniM.FlatAppearance.BorderSize = 0
        Me.CKMiniM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKMiniM.Location = New System.Drawing.Point(926, 9)
        Me.CKMiniM.MaximumSize = New System.Drawing.Size(30, 12)
        Me.CKMiniM.MinimumSize = New System.Drawing.Size(30, 12)
        Me.CKMiniM.Name = "CKMiniM"
        Me.CKMiniM.Size = New System.Drawing.Size(30, 12)
        Me.CKMiniM.TabIndex = 106
        Me.CKMiniM.UseVisualStyleBackColor = False
        '
        'CKClose
        '
        Me.CKClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKClose.BackgroundImage = My.Resources.Resources.C1
        Me.CKClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKClose.FlatAppearance.BorderSize = 0
        Me.CKClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKClose.Location = New System.Drawing.Point(960, 9)
        Me.CKClose.Margin = New System.Windows.Forms.Padding(0)
        Me.CKClose.MaximumSize = New System.Drawing.Size(30, 12)
        Me.CKClose.MinimumSize = New System.Drawing.Size(30, 12)
        Me.CKClose.Name = "CKClose"
        Me.CKClose.Size = New System.Drawing.Size(30, 12)
        Me.CKClose.TabIndex = 107
        Me.CKClose.UseVisualStyleBackColor = False
        '
        'THFSt8
        '
        '
        'Zllbl
        '
        Me.Zllbl.AutoSize = True
        Me.Zllbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Zllbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(9, Byte), Integer))
        Me.Zllbl.Location = New System.Drawing.Point(18, 7)
        Me.Zllbl.MaximumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.MinimumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.Name = "Zllbl"
        Me.Zllbl.Size = New System.Drawing.Size(12, 16)
        Me.Zllbl.TabIndex = 120
        Me.Zllbl.Text = "8"
        Me.Zllbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'KdSpLg
        '
        Me.KdSpLg.AutoSize = True
        Me.KdSpLg.Image = My.Resources.Resources.LOGOLYNXd
        Me.KdSpLg.Location = New System.Drawing.Point(27, 525)
        Me.KdSpLg.MaximumSize = New System.Drawing.Size(51, 20)
        Me.KdSpLg.MinimumSize = New System.Drawing.Size(51, 20)
        Me.KdSpLg.Name = "KdSpLg"
        Me.KdSpLg.Size = New System.Drawing.Size(51, 20)
        Me.KdSpLg.TabIndex = 121
        '
        'frmOPZerl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.Form6Back
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1010, 570)
        Me.Controls.Add(Me.KdSpLg)
        Me.Controls.Add(Me.Zllbl)
        Me.Controls.Add(Me.CKClose)
        Me.Controls.Add(Me.CKMiniM)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(1010, 570)
        Me.MinimumSize = New System.Drawing.Size(1010, 570)
        Me.Name = "frmOPZerl"
        Me.Opacity = 0R
        Me.Text = "Optionspreiszerlegung"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CKMiniM As Button
    Friend WithEvents CKClose As Button
    Friend WithEvents THFSt8 As Timer
    Friend WithEvents Zllbl As Label
    Friend WithEvents KdSpLg As Label
End Class
