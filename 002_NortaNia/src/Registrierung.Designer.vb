<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Registrierung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Registrierung))
        Me.LReg0 = New System.Windows.Forms.Label()
        Me.TReg1 = New System.Windows.Forms.TextBox()
        Me.Treg2 = New System.Windows.Forms.TextBox()
        Me.LReg1 = New System.Windows.Forms.Label()
        Me.LReg2 = New System.Windows.Forms.Label()
        Me.BReg1 = New System.Windows.Forms.Button()
        Me.LGT0 = New System.Windows.Forms.Label()
        Me.RegSchliessen = New System.Windows.Forms.Button()
        Me.LReg3 = New System.Windows.Forms.Label()
        Me.THFSt = New System.Windows.Forms.Timer(Me.components)
        Me.Zllbl = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LReg0
        '
        Me.LReg0.AutoSize = True
        Me.LReg0.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.LReg0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LReg0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.LReg0.Location = New System.Drawing.Point(28, 9)
        Me.LReg0.MaximumSize = New System.Drawing.Size(300, 0)
        Me.LReg0.MinimumSize = New System.Drawing.Size(300, 0)
        Me.LReg0.Name = "LReg0"
        Me.LReg0.Size = New System.Drawing.Size(300, 16)
        Me.LReg0.TabIndex = 0
        Me.LReg0.Text = "Registrierung:  nicht freigeschaltet"
        '
        'TReg1
        '
        Me.TReg1.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.TReg1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.TReg1.Location = New System.Drawing.Point(118, 42)
        Me.TReg1.MaximumSize = New System.Drawing.Size(85, 20)
        Me.TReg1.MinimumSize = New System.Drawing.Size(85, 20)
        Me.TReg1.Name = "TReg1"
        Me.TReg1.Size = New System.Drawing.Size(85, 20)
        Me.TReg1.TabIndex = 1
        '
        'Treg2
        '
        Me.Treg2.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.Treg2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Treg2.Location = New System.Drawing.Point(118, 76)
        Me.Treg2.MaximumSize = New System.Drawing.Size(235, 20)
        Me.Treg2.MinimumSize = New System.Drawing.Size(235, 20)
        Me.Treg2.Name = "Treg2"
        Me.Treg2.Size = New System.Drawing.Size(235, 20)
        Me.Treg2.TabIndex = 2
        '
        'LReg1
        '
        Me.LReg1.AutoSize = True
        Me.LReg1.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.LReg1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LReg1.Location = New System.Drawing.Point(28, 44)
        Me.LReg1.MaximumSize = New System.Drawing.Size(70, 17)
        Me.LReg1.MinimumSize = New System.Drawing.Size(70, 17)
        Me.LReg1.Name = "LReg1"
        Me.LReg1.Size = New System.Drawing.Size(70, 17)
        Me.LReg1.TabIndex = 3
        Me.LReg1.Text = "Kunden-Nr.:"
        Me.LReg1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LReg2
        '
        Me.LReg2.AutoSize = True
        Me.LReg2.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.LReg2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LReg2.Location = New System.Drawing.Point(28, 78)
        Me.LReg2.MaximumSize = New System.Drawing.Size(70, 17)
        Me.LReg2.MinimumSize = New System.Drawing.Size(70, 17)
        Me.LReg2.Name = "LReg2"
        Me.LReg2.Size = New System.Drawing.Size(70, 17)
        Me.LReg2.TabIndex = 4
        Me.LReg2.Text = "Frsch.-Code:"
        Me.LReg2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BReg1
        '
        Me.BReg1.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.BReg1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BReg1.Location = New System.Drawing.Point(278, 40)
        Me.BReg1.Name = "BReg1"
        Me.BReg1.Size = New System.Drawing.Size(75, 23)
        Me.BReg1.TabIndex = 5
        Me.BReg1.Text = "senden"
        Me.BReg1.UseVisualStyleBackColor = False
        '
        'LGT0
        '
        Me.LGT0.AutoSize = True
        Me.LGT0.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.LGT0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LGT0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LGT0.Location = New System.Drawing.Point(28, 120)
        Me.LGT0.MaximumSize = New System.Drawing.Size(325, 150)
        Me.LGT0.MinimumSize = New System.Drawing.Size(325, 150)
        Me.LGT0.Name = "LGT0"
        Me.LGT0.Size = New System.Drawing.Size(325, 150)
        Me.LGT0.TabIndex = 6
        '
        'RegSchliessen
        '
        Me.RegSchliessen.BackColor = System.Drawing.Color.Transparent
        Me.RegSchliessen.BackgroundImage = My.Resources.Resources.C1F5
        Me.RegSchliessen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RegSchliessen.Cursor = System.Windows.Forms.Cursors.Default
        Me.RegSchliessen.FlatAppearance.BorderColor = System.Drawing.Color.RoyalBlue
        Me.RegSchliessen.FlatAppearance.BorderSize = 0
        Me.RegSchliessen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.RegSchliessen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.RegSchliessen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RegSchliessen.Location = New System.Drawing.Point(342, 7)
        Me.RegSchliessen.Name = "RegSchliessen"
        Me.RegSchliessen.Size = New System.Drawing.Size(30, 19)
        Me.RegSchliessen.TabIndex = 8
        Me.RegSchliessen.TabStop = False
        Me.RegSchliessen.UseVisualStyleBackColor = False
        '
        'LReg3
        '
        Me.LReg3.AutoSize = True
        Me.LReg3.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.LReg3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LReg3.Location = New System.Drawing.Point(218, 44)
        Me.LReg3.MaximumSize = New System.Drawing.Size(45, 17)
        Me.LReg3.MinimumSize = New System.Drawing.Size(45, 17)
        Me.LReg3.Name = "LReg3"
        Me.LReg3.Size = New System.Drawing.Size(45, 17)
        Me.LReg3.TabIndex = 9
        Me.LReg3.Text = "RV.:"
        Me.LReg3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'THFSt
        '
        '
        'Zllbl
        '
        Me.Zllbl.AutoSize = True
        Me.Zllbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Zllbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(9, Byte), Integer))
        Me.Zllbl.Location = New System.Drawing.Point(15, 8)
        Me.Zllbl.MaximumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.MinimumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.Name = "Zllbl"
        Me.Zllbl.Size = New System.Drawing.Size(12, 16)
        Me.Zllbl.TabIndex = 120
        Me.Zllbl.Text = "8"
        Me.Zllbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Registrierung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.Form8Back
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(390, 300)
        Me.Controls.Add(Me.Zllbl)
        Me.Controls.Add(Me.LReg3)
        Me.Controls.Add(Me.RegSchliessen)
        Me.Controls.Add(Me.LGT0)
        Me.Controls.Add(Me.BReg1)
        Me.Controls.Add(Me.LReg2)
        Me.Controls.Add(Me.LReg1)
        Me.Controls.Add(Me.Treg2)
        Me.Controls.Add(Me.TReg1)
        Me.Controls.Add(Me.LReg0)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(390, 300)
        Me.MinimumSize = New System.Drawing.Size(390, 300)
        Me.Name = "Registrierung"
        Me.Text = "Registrierung"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LReg0 As Label
    Friend WithEvents TReg1 As TextBox
    Friend WithEvents Treg2 As TextBox
    Friend WithEvents LReg1 As Label
    Friend WithEvents LReg2 As Label
    Friend WithEvents BReg1 As Button
    Friend WithEvents LGT0 As Label
    Friend WithEvents RegSchliessen As Button
    Friend WithEvents LReg3 As Label
    Friend WithEvents THFSt As Timer
    Friend WithEvents Zllbl As Label
End Class
