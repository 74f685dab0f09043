<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Sondereingabe
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sondereingabe))
        Me.SeKV = New System.Windows.Forms.Label()
        Me.SePC = New System.Windows.Forms.Label()
        Me.SeHdt = New System.Windows.Forms.TextBox()
        Me.SeKurs = New System.Windows.Forms.TextBox()
        Me.SeVerf = New System.Windows.Forms.TextBox()
        Me.SeStrike = New System.Windows.Forms.TextBox()
        Me.SePraemie = New System.Windows.Forms.TextBox()
        Me.SeKta = New System.Windows.Forms.TextBox()
        Me.SeZins = New System.Windows.Forms.TextBox()
        Me.SeUPr = New System.Windows.Forms.TextBox()
        Me.SeUSt = New System.Windows.Forms.TextBox()
        Me.SeDPr = New System.Windows.Forms.TextBox()
        Me.SeDSt = New System.Windows.Forms.TextBox()
        Me.SeUebern = New System.Windows.Forms.Label()
        Me.CKSchliessen = New System.Windows.Forms.Button()
        Me.SeUlTyp = New System.Windows.Forms.TextBox()
        Me.SeInsert = New System.Windows.Forms.Label()
        Me.THFSt = New System.Windows.Forms.Timer(Me.components)
        Me.ESeHlp = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'SeKV
        '
        Me.SeKV.AutoSize = True
        Me.SeKV.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.SeKV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SeKV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeKV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SeKV.Location = New System.Drawing.Point(7, 4)
        Me.SeKV.MaximumSize = New System.Drawing.Size(23, 18)
        Me.SeKV.MinimumSize = New System.Drawing.Size(23, 18)
        Me.SeKV.Name = "SeKV"
        Me.SeKV.Size = New System.Drawing.Size(23, 18)
        Me.SeKV.TabIndex = 0
        Me.SeKV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SePC
        '
        Me.SePC.AutoSize = True
        Me.SePC.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.SePC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SePC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SePC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SePC.Location = New System.Drawing.Point(36, 4)
        Me.SePC.MaximumSize = New System.Drawing.Size(23, 18)
        Me.SePC.MinimumSize = New System.Drawing.Size(23, 18)
        Me.SePC.Name = "SePC"
        Me.SePC.Size = New System.Drawing.Size(23, 18)
        Me.SePC.TabIndex = 1
        Me.SePC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SeHdt
        '
        Me.SeHdt.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.SeHdt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SeHdt.Location = New System.Drawing.Point(66, 4)
        Me.SeHdt.Name = "SeHdt"
        Me.SeHdt.Size = New System.Drawing.Size(48, 20)
        Me.SeHdt.TabIndex = 2
        Me.SeHdt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SeKurs
        '
        Me.SeKurs.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.SeKurs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SeKurs.Location = New System.Drawing.Point(135, 4)
        Me.SeKurs.Name = "SeKurs"
        Me.SeKurs.Size = New System.Drawing.Size(57, 20)
        Me.SeKurs.TabIndex = 3
        Me.SeKurs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SeVerf
        '
        Me.SeVerf.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.SeVerf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SeVerf.Location = New System.Drawing.Point(197, 4)
        Me.SeVerf.Name = "SeVerf"
        Me.SeVerf.Size = New System.Drawing.Size(48, 20)
        Me.SeVerf.TabIndex = 4
        Me.SeVerf.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SeStrike
        '
        Me.SeStrike.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.SeStrike.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SeStrike.Location = New System.Drawing.Point(266, 4)
        Me.SeStrike.Name = "SeStrike"
        Me.SeStrike.Size = New System.Drawing.Size(48, 20)
        Me.SeStrike.TabIndex = 5
        '
        'SePraemie
        '
        Me.SePraemie.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.SePraemie.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SePraemie.Location = New System.Drawing.Point(355, 4)
        Me.SePraemie.Name = "SePraemie"
        Me.SePraemie.Size = New System.Drawing.Size(45, 20)
        Me.SePraemie.TabIndex = 6
        Me.SePraemie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SeKta
        '
        Me.SeKta.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.SeKta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SeKta.Location = New System.Drawing.Point(404, 4)
        Me.SeKta.Name = "SeKta"
        Me.SeKta.Size = New System.Drawing.Size(38, 20)
        Me.SeKta.TabIndex = 7
        Me.SeKta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SeZins
        '
        Me.SeZins.BackColor = System.Drawing.Color.White
        Me.SeZins.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SeZins.Location = New System.Drawing.Point(625, 4)
        Me.SeZins.Name = "SeZins"
        Me.SeZins.Size = New System.Drawing.Size(39, 20)
        Me.SeZins.TabIndex = 8
        Me.SeZins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SeUPr
        '
        Me.SeUPr.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.SeUPr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SeUPr.Location = New System.Drawing.Point(581, 4)
        Me.SeUPr.Name = "SeUPr"
        Me.SeUPr.Size = New System.Drawing.Size(39, 20)
        Me.SeUPr.TabIndex = 9
        Me.SeUPr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SeUSt
        '
        Me.SeUSt.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.SeUSt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SeUSt.Location = New System.Drawing.Point(537, 4)
        Me.SeUSt.Name = "SeUSt"
        Me.SeUSt.Size = New System.Drawing.Size(39, 20)
        Me.SeUSt.TabIndex = 10
        Me.SeUSt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SeDPr
        '
        Me.SeDPr.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.SeDPr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SeDPr.Location = New System.Drawing.Point(493, 4)
        Me.SeDPr.Name = "SeDPr"
        Me.SeDPr.Size = New System.Drawing.Size(39, 20)
        Me.SeDPr.TabIndex = 11
        Me.SeDPr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SeDSt
        '
        Me.SeDSt.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.SeDSt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SeDSt.Location = New System.Drawing.Point(449, 4)
        Me.SeDSt.Name = "SeDSt"
        Me.SeDSt.Size = New System.Drawing.Size(39, 20)
        Me.SeDSt.TabIndex = 12
        Me.SeDSt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SeUebern
        '
        Me.SeUebern.AutoSize = True
        Me.SeUebern.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.SeUebern.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SeUebern.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeUebern.ForeColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(15, Byte), Integer))
        Me.SeUebern.Location = New System.Drawing.Point(823, 4)
        Me.SeUebern.MinimumSize = New System.Drawing.Size(51, 20)
        Me.SeUebern.Name = "SeUebern"
        Me.SeUebern.Size = New System.Drawing.Size(51, 20)
        Me.SeUebern.TabIndex = 13
        Me.SeUebern.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CKSchliessen
        '
        Me.CKSchliessen.BackColor = System.Drawing.Color.Transparent
        Me.CKSchliessen.BackgroundImage = My.Resources.Resources.C2F5
        Me.CKSchliessen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKSchliessen.Cursor = System.Windows.Forms.Cursors.Default
        Me.CKSchliessen.FlatAppearance.BorderColor = System.Drawing.Color.RoyalBlue
        Me.CKSchliessen.FlatAppearance.BorderSize = 0
        Me.CKSchliessen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.CKSchliessen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.CKSchliessen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKSchliessen.Location = New System.Drawing.Point(904, 4)
        Me.CKSchliessen.Name = "CKSchliessen"
        Me.CKSchliessen.Size = New System.Drawing.Size(30, 19)
        Me.CKSchliessen.TabIndex = 14
        Me.CKSchliessen.TabStop = False
        Me.CKSchliessen.UseVisualStyleBackColor = False
        '
        'SeUlTyp
        '
        Me.SeUlTyp.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.SeUlTyp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SeUlTyp.Location = New System.Drawing.Point(670, 4)
        Me.SeUlTyp.Name = "SeUlTyp"
        Me.SeUlTyp.Size = New System.Drawing.Size(39, 20)
        Me.SeUlTyp.TabIndex = 15
        Me.SeUlTyp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SeInsert
        '
        Me.SeInsert.AutoSize = True
        Me.SeInsert.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.SeInsert.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SeInsert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeInsert.ForeColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(15, Byte), Integer))
        Me.SeInsert.Location = New System.Drawing.Point(768, 4)
        Me.SeInsert.MinimumSize = New System.Drawing.Size(51, 20)
        Me.SeInsert.Name = "SeInsert"
        Me.SeInsert.Size = New System.Drawing.Size(51, 20)
        Me.SeInsert.TabIndex = 16
        Me.SeInsert.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'THFSt
        '
        '
        'ESeHlp
        '
        Me.ESeHlp.AutoSize = True
        Me.ESeHlp.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ESeHlp.Location = New System.Drawing.Point(733, 7)
        Me.ESeHlp.Name = "ESeHlp"
        Me.ESeHlp.Size = New System.Drawing.Size(13, 13)
        Me.ESeHlp.TabIndex = 17
        Me.ESeHlp.Text = "?"
        '
        'Sondereingabe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(935, 27)
        Me.Controls.Add(Me.ESeHlp)
        Me.Controls.Add(Me.SeInsert)
        Me.Controls.Add(Me.SeUlTyp)
        Me.Controls.Add(Me.CKSchliessen)
        Me.Controls.Add(Me.SeUebern)
        Me.Controls.Add(Me.SeDSt)
        Me.Controls.Add(Me.SeDPr)
        Me.Controls.Add(Me.SeUSt)
        Me.Controls.Add(Me.SeUPr)
        Me.Controls.Add(Me.SeZins)
        Me.Controls.Add(Me.SeKta)
        Me.Controls.Add(Me.SePraemie)
        Me.Controls.Add(Me.SeStrike)
        Me.Controls.Add(Me.SeVerf)
        Me.Controls.Add(Me.SeKurs)
        Me.Controls.Add(Me.SeHdt)
        Me.Controls.Add(Me.SePC)
        Me.Controls.Add(Me.SeKV)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(935, 27)
        Me.MinimumSize = New System.Drawing.Size(935, 27)
        Me.Name = "Sondereingabe"
        Me.Text = "Sondereingabe"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents SeKV As Label
    Friend WithEvents SePC As Label
    Friend WithEvents SeHdt As TextBox
    Friend WithEvents SeKurs As TextBox
    Friend WithEvents SeVerf As TextBox
    Friend WithEvents SeStrike As TextBox
    Friend WithEvents SePraemie As TextBox
    Friend WithEvents SeKta As TextBox
    Friend WithEvents SeZins As TextBox
    Friend WithEvents SeUPr As TextBox
    Friend WithEvents SeUSt As TextBox
    Friend WithEvents SeDPr As TextBox
    Friend WithEvents SeDSt As TextBox
    Friend WithEvents SeUebern As Label
    Friend WithEvents CKSchliessen As Button
    Friend WithEvents SeUlTyp As TextBox
    Friend WithEvents SeInsert As Label
    Friend WithEvents THFSt As Timer
    Friend WithEvents ESeHlp As Label
End Class
