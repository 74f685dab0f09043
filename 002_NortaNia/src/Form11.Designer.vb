<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form11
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form11))
        Me.IDlClose = New System.Windows.Forms.Label()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.THFSt = New System.Windows.Forms.Timer(Me.components)
        Me.Zllbl = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'IDlClose
        '
        Me.IDlClose.AutoSize = True
        Me.IDlClose.BackColor = System.Drawing.Color.Transparent
        Me.IDlClose.Image = My.Resources.Resources.CLenter
        Me.IDlClose.Location = New System.Drawing.Point(262, 12)
        Me.IDlClose.MaximumSize = New System.Drawing.Size(19, 20)
        Me.IDlClose.MinimumSize = New System.Drawing.Size(19, 20)
        Me.IDlClose.Name = "IDlClose"
        Me.IDlClose.Size = New System.Drawing.Size(19, 20)
        Me.IDlClose.TabIndex = 33
        '
        'InfoLabel
        '
        Me.InfoLabel.AutoSize = True
        Me.InfoLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.InfoLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.InfoLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.InfoLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.InfoLabel.Location = New System.Drawing.Point(43, 40)
        Me.InfoLabel.MaximumSize = New System.Drawing.Size(210, 130)
        Me.InfoLabel.MinimumSize = New System.Drawing.Size(210, 130)
        Me.InfoLabel.Name = "InfoLabel"
        Me.InfoLabel.Size = New System.Drawing.Size(210, 130)
        Me.InfoLabel.TabIndex = 34
        Me.InfoLabel.Text = "  "
        Me.InfoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Form11
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackgroundImage = My.Resources.Resources.InfoForm
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(302, 215)
        Me.Controls.Add(Me.Zllbl)
        Me.Controls.Add(Me.InfoLabel)
        Me.Controls.Add(Me.IDlClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(302, 215)
        Me.MinimumSize = New System.Drawing.Size(302, 215)
        Me.Name = "Form11"
        Me.Text = "Info"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents IDlClose As Label
    Friend WithEvents InfoLabel As Label
    Friend WithEvents THFSt As Timer
    Friend WithEvents Zllbl As Label
End Class
