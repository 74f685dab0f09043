<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form4A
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
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form4A))
Me.F4AClose = New System.Windows.Forms.Button()
Me.F4AMiniM = New System.Windows.Forms.Button()
Me.THFSt4A = New System.Windows.Forms.Timer(Me.components)
Me.Zllbl = New System.Windows.Forms.Label()
Me.SuspendLayout()
'
'F4AClose
'
Me.F4AClose.BackgroundImage = CType(resources.GetObject("F4AClose.BackgroundImage"),System.Drawing.Image)
Me.F4AClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.F4AClose.FlatAppearance.BorderColor = System.Drawing.Color.Silver
Me.F4AClose.FlatAppearance.BorderSize = 0
Me.F4AClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.F4AClose.Location = New System.Drawing.Point(276, 4)
Me.F4AClose.Margin = New System.Windows.Forms.Padding(0)
Me.F4AClose.MaximumSize = New System.Drawing.Size(30, 12)
Me.F4AClose.MinimumSize = New System.Drawing.Size(30, 12)
Me.F4AClose.Name = "F4AClose"
Me.F4AClose.Size = New System.Drawing.Size(30, 12)
Me.F4AClose.TabIndex = 109
Me.F4AClose.UseVisualStyleBackColor = false
'
'F4AMiniM
'
Me.F4AMiniM.BackgroundImage = CType(resources.GetObject("F4AMiniM.BackgroundImage"),System.Drawing.Image)
Me.F4AMiniM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.F4AMiniM.FlatAppearance.BorderColor = System.Drawing.Color.Silver
Me.F4AMiniM.FlatAppearance.BorderSize = 0
Me.F4AMiniM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.F4AMiniM.Location = New System.Drawing.Point(244, 4)
Me.F4AMiniM.MaximumSize = New System.Drawing.Size(30, 12)
Me.F4AMiniM.MinimumSize = New System.Drawing.Size(30, 12)
Me.F4AMiniM.Name = "F4AMiniM"
Me.F4AMiniM.Size = New System.Drawing.Size(30, 12)
Me.F4AMiniM.TabIndex = 110
Me.F4AMiniM.UseVisualStyleBackColor = true
'
'THFSt4A
'
'
'Zllbl
'
Me.Zllbl.AutoSize = true
Me.Zllbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(236,Byte),Integer), CType(CType(248,Byte),Integer), CType(CType(255,Byte),Integer))
Me.Zllbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(180,Byte),Integer), CType(CType(9,Byte),Integer), CType(CType(9,Byte),Integer))
Me.Zllbl.Location = New System.Drawing.Point(2, 2)
Me.Zllbl.MaximumSize = New System.Drawing.Size(12, 16)
Me.Zllbl.MinimumSize = New System.Drawing.Size(12, 16)
Me.Zllbl.Name = "Zllbl"
Me.Zllbl.Size = New System.Drawing.Size(12, 16)
Me.Zllbl.TabIndex = 120
Me.Zllbl.Text = "8"
Me.Zllbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'Form4A
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(96!, 96!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200,Byte),Integer), CType(CType(200,Byte),Integer), CType(CType(200,Byte),Integer))
Me.BackgroundImage = My.Resources.Resources.VolaForm4A
Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.ClientSize = New System.Drawing.Size(311, 482)
Me.Controls.Add(Me.Zllbl)
Me.Controls.Add(Me.F4AMiniM)
Me.Controls.Add(Me.F4AClose)
Me.DoubleBuffered = true
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
Me.MaximumSize = New System.Drawing.Size(311, 482)
Me.MinimumSize = New System.Drawing.Size(311, 482)
Me.Name = "Form4A"
Me.Text = "IV Zerlegung"
Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(139,Byte),Integer), CType(CType(136,Byte),Integer), CType(CType(117,Byte),Integer))
Me.ResumeLayout(false)
Me.PerformLayout

End Sub
    Friend WithEvents F4AClose As Button
    Friend WithEvents F4AMiniM As Button
    Friend WithEvents THFSt4A As Timer
    Friend WithEvents Zllbl As Label
End Class
