<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form8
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form8))
        Me.NLadepfad = New System.Windows.Forms.Label()
        Me.NSpeicherpfad = New System.Windows.Forms.Label()
        Me.Notizentext = New System.Windows.Forms.RichTextBox()
        Me.CKSchliessen = New System.Windows.Forms.Button()
        Me.THFSt8 = New System.Windows.Forms.Timer(Me.components)
        Me.Zllbl = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'NLadepfad
        '
        Me.NLadepfad.AutoSize = True
        Me.NLadepfad.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.NLadepfad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NLadepfad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.NLadepfad.Location = New System.Drawing.Point(20, 59)
        Me.NLadepfad.MinimumSize = New System.Drawing.Size(345, 15)
        Me.NLadepfad.Name = "NLadepfad"
        Me.NLadepfad.Size = New System.Drawing.Size(345, 15)
        Me.NLadepfad.TabIndex = 0
        '
        'NSpeicherpfad
        '
        Me.NSpeicherpfad.AutoSize = True
        Me.NSpeicherpfad.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.NSpeicherpfad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NSpeicherpfad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.NSpeicherpfad.Location = New System.Drawing.Point(20, 93)
        Me.NSpeicherpfad.MinimumSize = New System.Drawing.Size(345, 15)
        Me.NSpeicherpfad.Name = "NSpeicherpfad"
        Me.NSpeicherpfad.Size = New System.Drawing.Size(345, 15)
        Me.NSpeicherpfad.TabIndex = 1
        '
        'Notizentext
        '
        Me.Notizentext.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Notizentext.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Notizentext.Location = New System.Drawing.Point(20, 128)
        Me.Notizentext.Name = "Notizentext"
        Me.Notizentext.Size = New System.Drawing.Size(345, 148)
        Me.Notizentext.TabIndex = 3
        Me.Notizentext.Text = ""
        '
        'CKSchliessen
        '
        Me.CKSchliessen.BackColor = System.Drawing.Color.Transparent
        Me.CKSchliessen.BackgroundImage = My.Resources.Resources.C1F5
        Me.CKSchliessen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CKSchliessen.Cursor = System.Windows.Forms.Cursors.Default
        Me.CKSchliessen.FlatAppearance.BorderColor = System.Drawing.Color.RoyalBlue
        Me.CKSchliessen.FlatAppearance.BorderSize = 0
        Me.CKSchliessen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.CKSchliessen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.CKSchliessen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKSchliessen.Location = New System.Drawing.Point(340, 15)
        Me.CKSchliessen.MaximumSize = New System.Drawing.Size(30, 19)
        Me.CKSchliessen.MinimumSize = New System.Drawing.Size(30, 19)
        Me.CKSchliessen.Name = "CKSchliessen"
        Me.CKSchliessen.Size = New System.Drawing.Size(30, 19)
        Me.CKSchliessen.TabIndex = 7
        Me.CKSchliessen.TabStop = False
        Me.CKSchliessen.UseVisualStyleBackColor = False
        '
        'THFSt8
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
        Me.Zllbl.TabIndex = 120
        Me.Zllbl.Text = "8"
        Me.Zllbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.Form8Back
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(390, 300)
        Me.Controls.Add(Me.Zllbl)
        Me.Controls.Add(Me.CKSchliessen)
        Me.Controls.Add(Me.Notizentext)
        Me.Controls.Add(Me.NSpeicherpfad)
        Me.Controls.Add(Me.NLadepfad)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(390, 300)
        Me.MinimumSize = New System.Drawing.Size(390, 300)
        Me.Name = "Form8"
        Me.Opacity = 0R
        Me.Text = "Notizen"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents NLadepfad As System.Windows.Forms.Label
    Friend WithEvents NSpeicherpfad As System.Windows.Forms.Label
    Friend WithEvents Notizentext As System.Windows.Forms.RichTextBox
    Friend WithEvents CKSchliessen As System.Windows.Forms.Button
    Friend WithEvents THFSt8 As System.Windows.Forms.Timer
    Friend WithEvents Zllbl As System.Windows.Forms.Label
End Class
