<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StepMsg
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StepMsg))
        Me.CKSchliessen = New System.Windows.Forms.Button()
        Me.Msgtext = New System.Windows.Forms.LinkLabel()
        Me.THFStMB = New System.Windows.Forms.Timer(Me.components)
        Me.Msbpy = New System.Windows.Forms.Panel()
        Me.Msbpy5 = New System.Windows.Forms.RadioButton()
        Me.Msbpy4 = New System.Windows.Forms.RadioButton()
        Me.Msbpy3 = New System.Windows.Forms.RadioButton()
        Me.Msbpy2 = New System.Windows.Forms.RadioButton()
        Me.Msbpy1 = New System.Windows.Forms.RadioButton()
        Me.Zllbl = New System.Windows.Forms.Label()
        Me.Msbpy.SuspendLayout()
        Me.SuspendLayout()
        '
        'CKSchliessen
        '
        Me.CKSchliessen.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.CKSchliessen.BackgroundImage = My.Resources.Resources.Weiter_Button
        Me.CKSchliessen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKSchliessen.Cursor = System.Windows.Forms.Cursors.Default
        Me.CKSchliessen.FlatAppearance.BorderColor = System.Drawing.Color.RoyalBlue
        Me.CKSchliessen.FlatAppearance.BorderSize = 0
        Me.CKSchliessen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.CKSchliessen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.CKSchliessen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKSchliessen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CKSchliessen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.CKSchliessen.Location = New System.Drawing.Point(113, 113)
        Me.CKSchliessen.MaximumSize = New System.Drawing.Size(75, 23)
        Me.CKSchliessen.MinimumSize = New System.Drawing.Size(75, 23)
        Me.CKSchliessen.Name = "CKSchliessen"
        Me.CKSchliessen.Size = New System.Drawing.Size(75, 23)
        Me.CKSchliessen.TabIndex = 130
        Me.CKSchliessen.TabStop = False
        Me.CKSchliessen.Text = "weiter"
        Me.CKSchliessen.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CKSchliessen.UseCompatibleTextRendering = True
        Me.CKSchliessen.UseVisualStyleBackColor = False
        '
        'Msgtext
        '
        Me.Msgtext.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.Msgtext.AutoSize = True
        Me.Msgtext.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Msgtext.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Msgtext.DisabledLinkColor = System.Drawing.Color.Transparent
        Me.Msgtext.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Msgtext.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.Msgtext.LinkColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Msgtext.Location = New System.Drawing.Point(62, 23)
        Me.Msgtext.Margin = New System.Windows.Forms.Padding(0)
        Me.Msgtext.MaximumSize = New System.Drawing.Size(176, 84)
        Me.Msgtext.MinimumSize = New System.Drawing.Size(176, 84)
        Me.Msgtext.Name = "Msgtext"
        Me.Msgtext.Size = New System.Drawing.Size(176, 84)
        Me.Msgtext.TabIndex = 131
        Me.Msgtext.TabStop = True
        Me.Msgtext.Text = " sprachwahl" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1111111111111111" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "222222222222222" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "33333333" &
    "3333333" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "44444444444444" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5555555555555555"
        Me.Msgtext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'THFStMB
        '
        '
        'Msbpy
        '
        Me.Msbpy.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Msbpy.Controls.Add(Me.Msbpy5)
        Me.Msbpy.Controls.Add(Me.Msbpy4)
        Me.Msbpy.Controls.Add(Me.Msbpy3)
        Me.Msbpy.Controls.Add(Me.Msbpy2)
        Me.Msbpy.Controls.Add(Me.Msbpy1)
        Me.Msbpy.Location = New System.Drawing.Point(245, 14)
        Me.Msbpy.Name = "Msbpy"
        Me.Msbpy.Size = New System.Drawing.Size(20, 100)
        Me.Msbpy.TabIndex = 132
        '
        'Msbpy5
        '
        Me.Msbpy5.AutoSize = True
        Me.Msbpy5.Location = New System.Drawing.Point(4, 76)
        Me.Msbpy5.Name = "Msbpy5"
        Me.Msbpy5.Size = New System.Drawing.Size(14, 13)
        Me.Msbpy5.TabIndex = 4
        Me.Msbpy5.TabStop = True
        Me.Msbpy5.UseVisualStyleBackColor = True
        '
        'Msbpy4
        '
        Me.Msbpy4.AutoSize = True
        Me.Msbpy4.Location = New System.Drawing.Point(4, 63)
        Me.Msbpy4.Name = "Msbpy4"
        Me.Msbpy4.Size = New System.Drawing.Size(14, 13)
        Me.Msbpy4.TabIndex = 3
        Me.Msbpy4.TabStop = True
        Me.Msbpy4.UseVisualStyleBackColor = True
        '
        'Msbpy3
        '
        Me.Msbpy3.AutoSize = True
        Me.Msbpy3.Location = New System.Drawing.Point(4, 50)
        Me.Msbpy3.Name = "Msbpy3"
        Me.Msbpy3.Size = New System.Drawing.Size(14, 13)
        Me.Msbpy3.TabIndex = 2
        Me.Msbpy3.TabStop = True
        Me.Msbpy3.UseVisualStyleBackColor = True
        '
        'Msbpy2
        '
        Me.Msbpy2.AutoSize = True
        Me.Msbpy2.Location = New System.Drawing.Point(4, 37)
        Me.Msbpy2.Name = "Msbpy2"
        Me.Msbpy2.Size = New System.Drawing.Size(14, 13)
        Me.Msbpy2.TabIndex = 1
        Me.Msbpy2.TabStop = True
        Me.Msbpy2.UseVisualStyleBackColor = True
        '
        'Msbpy1
        '
        Me.Msbpy1.AutoSize = True
        Me.Msbpy1.Location = New System.Drawing.Point(4, 24)
        Me.Msbpy1.Name = "Msbpy1"
        Me.Msbpy1.Size = New System.Drawing.Size(14, 13)
        Me.Msbpy1.TabIndex = 0
        Me.Msbpy1.TabStop = True
        Me.Msbpy1.UseVisualStyleBackColor = True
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
        Me.Zllbl.TabIndex = 133
        Me.Zllbl.Text = "8"
        Me.Zllbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StepMsg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.BackgroundImage = My.Resources.Resources.FormStepMsgBack
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(300, 150)
        Me.Controls.Add(Me.Zllbl)
        Me.Controls.Add(Me.Msbpy)
        Me.Controls.Add(Me.Msgtext)
        Me.Controls.Add(Me.CKSchliessen)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(300, 150)
        Me.MinimumSize = New System.Drawing.Size(300, 150)
        Me.Name = "StepMsg"
        Me.Opacity = 0R
        Me.Text = "Meldung"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.Msbpy.ResumeLayout(False)
        Me.Msbpy.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CKSchliessen As System.Windows.Forms.Button
    Friend WithEvents Msgtext As System.Windows.Forms.LinkLabel
    Friend WithEvents THFStMB As System.Windows.Forms.Timer
    Friend WithEvents Msbpy As System.Windows.Forms.Panel
    Friend WithEvents Msbpy5 As System.Windows.Forms.RadioButton
    Friend WithEvents Msbpy4 As System.Windows.Forms.RadioButton
    Friend WithEvents Msbpy3 As System.Windows.Forms.RadioButton
    Friend WithEvents Msbpy2 As System.Windows.Forms.RadioButton
    Friend WithEvents Msbpy1 As System.Windows.Forms.RadioButton
    Friend WithEvents Zllbl As System.Windows.Forms.Label
End Class
