<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHistVola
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHistVola))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optHistVolaX = New System.Windows.Forms.Label()
        Me.optVolaFendX = New System.Windows.Forms.Label()
        Me.VoTls = New System.Windows.Forms.Label()
        Me.VoTla = New System.Windows.Forms.Label()
        Me.VoTl5a = New System.Windows.Forms.TextBox()
        Me.VoTl3a = New System.Windows.Forms.TextBox()
        Me.VoTl16 = New System.Windows.Forms.Label()
        Me.TTausl4 = New System.Windows.Forms.Label()
        Me.TTausl3 = New System.Windows.Forms.Label()
        Me.TTausl2 = New System.Windows.Forms.Label()
        Me.TTausl1 = New System.Windows.Forms.Label()
        Me.Tausl4 = New System.Windows.Forms.Label()
        Me.Tausl3 = New System.Windows.Forms.Label()
        Me.Tausl2 = New System.Windows.Forms.Label()
        Me.Tausl1 = New System.Windows.Forms.Label()
        Me.Tauslgo = New System.Windows.Forms.Label()
        Me.Tauslp = New System.Windows.Forms.Label()
        Me.TTausl = New System.Windows.Forms.TextBox()
        Me.VoTl14 = New System.Windows.Forms.Label()
        Me.VTfhd = New System.Windows.Forms.TextBox()
        Me.VoTl12 = New System.Windows.Forms.Label()
        Me.VoTl8 = New System.Windows.Forms.Label()
        Me.VoTl7 = New System.Windows.Forms.Label()
        Me.VoTl6 = New System.Windows.Forms.Label()
        Me.VoTl4 = New System.Windows.Forms.Label()
        Me.VoTl2 = New System.Windows.Forms.Label()
        Me.VoTl1 = New System.Windows.Forms.Label()
        Me.lblAnzahlTage = New System.Windows.Forms.Label()
        Me.txtTageFend = New System.Windows.Forms.TextBox()
        Me.txtTageHist = New System.Windows.Forms.TextBox()
        Me.Lzaehl = New System.Windows.Forms.Label()
        Me.Vouebrs = New System.Windows.Forms.Label()
        Me.VCKClose = New System.Windows.Forms.Button()
        Me.VCKMiniM = New System.Windows.Forms.Button()
        Me.THFSt4A = New System.Windows.Forms.Timer(Me.components)
        Me.Zllbl = New System.Windows.Forms.Label()
        Me.Decor1 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.Decor1)
        Me.GroupBox1.Controls.Add(Me.optHistVolaX)
        Me.GroupBox1.Controls.Add(Me.optVolaFendX)
        Me.GroupBox1.Controls.Add(Me.VoTls)
        Me.GroupBox1.Controls.Add(Me.VoTla)
        Me.GroupBox1.Controls.Add(Me.VoTl5a)
        Me.GroupBox1.Controls.Add(Me.VoTl3a)
        Me.GroupBox1.Controls.Add(Me.VoTl16)
        Me.GroupBox1.Controls.Add(Me.TTausl4)
        Me.GroupBox1.Controls.Add(Me.TTausl3)
        Me.GroupBox1.Controls.Add(Me.TTausl2)
        Me.GroupBox1.Controls.Add(Me.TTausl1)
        Me.GroupBox1.Controls.Add(Me.Tausl4)
        Me.GroupBox1.Controls.Add(Me.Tausl3)
        Me.GroupBox1.Controls.Add(Me.Tausl2)
        Me.GroupBox1.Controls.Add(Me.Tausl1)
        Me.GroupBox1.Controls.Add(Me.Tauslgo)
        Me.GroupBox1.Controls.Add(Me.Tauslp)
        Me.GroupBox1.Controls.Add(Me.TTausl)
        Me.GroupBox1.Controls.Add(Me.VoTl14)
        Me.GroupBox1.Controls.Add(Me.VTfhd)
        Me.GroupBox1.Controls.Add(Me.VoTl12)
        Me.GroupBox1.Controls.Add(Me.VoTl8)
        Me.GroupBox1.Controls.Add(Me.VoTl7)
        Me.GroupBox1.Controls.Add(Me.VoTl6)
        Me.GroupBox1.Controls.Add(Me.VoTl4)
        Me.GroupBox1.Controls.Add(Me.VoTl2)
        Me.GroupBox1.Controls.Add(Me.VoTl1)
        Me.GroupBox1.Controls.Add(Me.lblAnzahlTage)
        Me.GroupBox1.Controls.Add(Me.txtTageFend)
        Me.GroupBox1.Controls.Add(Me.txtTageHist)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(517, 184)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'optHistVolaX
        '
        Me.optHistVolaX.AutoSize = True
        Me.optHistVolaX.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.optHistVolaX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHistVolaX.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optHistVolaX.Location = New System.Drawing.Point(20, 42)
        Me.optHistVolaX.MaximumSize = New System.Drawing.Size(90, 17)
        Me.optHistVolaX.MinimumSize = New System.Drawing.Size(90, 17)
        Me.optHistVolaX.Name = "optHistVolaX"
        Me.optHistVolaX.Size = New System.Drawing.Size(90, 17)
        Me.optHistVolaX.TabIndex = 145
        Me.optHistVolaX.Text = "Historische Vola"
        Me.optHistVolaX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'optVolaFendX
        '
        Me.optVolaFendX.AutoSize = True
        Me.optVolaFendX.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.optVolaFendX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optVolaFendX.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optVolaFendX.Location = New System.Drawing.Point(20, 80)
        Me.optVolaFendX.MaximumSize = New System.Drawing.Size(90, 17)
        Me.optVolaFendX.MinimumSize = New System.Drawing.Size(90, 17)
        Me.optVolaFendX.Name = "optVolaFendX"
        Me.optVolaFendX.Size = New System.Drawing.Size(90, 17)
        Me.optVolaFendX.TabIndex = 144
        Me.optVolaFendX.Text = "Vola nach Fend"
        Me.optVolaFendX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VoTls
        '
        Me.VoTls.AutoSize = True
        Me.VoTls.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.VoTls.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.VoTls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VoTls.Location = New System.Drawing.Point(33, 18)
        Me.VoTls.MaximumSize = New System.Drawing.Size(16, 16)
        Me.VoTls.MinimumSize = New System.Drawing.Size(16, 16)
        Me.VoTls.Name = "VoTls"
        Me.VoTls.Size = New System.Drawing.Size(16, 16)
        Me.VoTls.TabIndex = 143
        Me.VoTls.Text = "s"
        Me.VoTls.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'VoTla
        '
        Me.VoTla.AutoSize = True
        Me.VoTla.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.VoTla.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.VoTla.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VoTla.Location = New System.Drawing.Point(9, 18)
        Me.VoTla.MaximumSize = New System.Drawing.Size(16, 16)
        Me.VoTla.MinimumSize = New System.Drawing.Size(16, 16)
        Me.VoTla.Name = "VoTla"
        Me.VoTla.Size = New System.Drawing.Size(16, 16)
        Me.VoTla.TabIndex = 142
        Me.VoTla.Text = "a"
        Me.VoTla.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'VoTl5a
        '
        Me.VoTl5a.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.VoTl5a.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VoTl5a.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.VoTl5a.Location = New System.Drawing.Point(264, 80)
        Me.VoTl5a.MaximumSize = New System.Drawing.Size(70, 17)
        Me.VoTl5a.MaxLength = 10
        Me.VoTl5a.MinimumSize = New System.Drawing.Size(70, 17)
        Me.VoTl5a.Name = "VoTl5a"
        Me.VoTl5a.Size = New System.Drawing.Size(70, 17)
        Me.VoTl5a.TabIndex = 122
        Me.VoTl5a.Text = "14.12.2010"
        Me.VoTl5a.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'VoTl3a
        '
        Me.VoTl3a.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.VoTl3a.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VoTl3a.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.VoTl3a.Location = New System.Drawing.Point(264, 42)
        Me.VoTl3a.MaximumSize = New System.Drawing.Size(70, 17)
        Me.VoTl3a.MaxLength = 10
        Me.VoTl3a.MinimumSize = New System.Drawing.Size(70, 17)
        Me.VoTl3a.Name = "VoTl3a"
        Me.VoTl3a.Size = New System.Drawing.Size(70, 17)
        Me.VoTl3a.TabIndex = 121
        Me.VoTl3a.Text = "14.12.2010"
        Me.VoTl3a.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'VoTl16
        '
        Me.VoTl16.AutoSize = True
        Me.VoTl16.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.VoTl16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.VoTl16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VoTl16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.VoTl16.Image = Global.NortaNia.My.Resources.Resources.VBBa
        Me.VoTl16.Location = New System.Drawing.Point(5, 108)
        Me.VoTl16.MaximumSize = New System.Drawing.Size(23, 26)
        Me.VoTl16.MinimumSize = New System.Drawing.Size(23, 26)
        Me.VoTl16.Name = "VoTl16"
        Me.VoTl16.Size = New System.Drawing.Size(23, 26)
        Me.VoTl16.TabIndex = 33
        Me.VoTl16.Text = "Hs"
        Me.VoTl16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TTausl4
        '
        Me.TTausl4.AutoSize = True
        Me.TTausl4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TTausl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TTausl4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.TTausl4.Location = New System.Drawing.Point(434, 135)
        Me.TTausl4.MaximumSize = New System.Drawing.Size(70, 17)
        Me.TTausl4.MinimumSize = New System.Drawing.Size(70, 17)
        Me.TTausl4.Name = "TTausl4"
        Me.TTausl4.Size = New System.Drawing.Size(70, 17)
        Me.TTausl4.TabIndex = 30
        Me.TTausl4.Text = "Points + -"
        Me.TTausl4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TTausl3
        '
        Me.TTausl3.AutoSize = True
        Me.TTausl3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TTausl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TTausl3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.TTausl3.Location = New System.Drawing.Point(349, 135)
        Me.TTausl3.MaximumSize = New System.Drawing.Size(70, 17)
        Me.TTausl3.MinimumSize = New System.Drawing.Size(70, 17)
        Me.TTausl3.Name = "TTausl3"
        Me.TTausl3.Size = New System.Drawing.Size(70, 17)
        Me.TTausl3.TabIndex = 29
        Me.TTausl3.Text = "Peak- low"
        Me.TTausl3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TTausl2
        '
        Me.TTausl2.AutoSize = True
        Me.TTausl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TTausl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TTausl2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.TTausl2.Location = New System.Drawing.Point(264, 135)
        Me.TTausl2.MaximumSize = New System.Drawing.Size(70, 17)
        Me.TTausl2.MinimumSize = New System.Drawing.Size(70, 17)
        Me.TTausl2.Name = "TTausl2"
        Me.TTausl2.Size = New System.Drawing.Size(70, 17)
        Me.TTausl2.TabIndex = 28
        Me.TTausl2.Text = "Peak- high"
        Me.TTausl2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TTausl1
        '
        Me.TTausl1.AutoSize = True
        Me.TTausl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TTausl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TTausl1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.TTausl1.Location = New System.Drawing.Point(179, 135)
        Me.TTausl1.MaximumSize = New System.Drawing.Size(70, 17)
        Me.TTausl1.MinimumSize = New System.Drawing.Size(70, 17)
        Me.TTausl1.Name = "TTausl1"
        Me.TTausl1.Size = New System.Drawing.Size(70, 17)
        Me.TTausl1.TabIndex = 27
        Me.TTausl1.Text = "Underlying"
        Me.TTausl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tausl4
        '
        Me.Tausl4.AutoSize = True
        Me.Tausl4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Tausl4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Tausl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tausl4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Tausl4.Location = New System.Drawing.Point(434, 154)
        Me.Tausl4.MaximumSize = New System.Drawing.Size(70, 17)
        Me.Tausl4.MinimumSize = New System.Drawing.Size(70, 17)
        Me.Tausl4.Name = "Tausl4"
        Me.Tausl4.Size = New System.Drawing.Size(70, 17)
        Me.Tausl4.TabIndex = 26
        Me.Tausl4.Text = "233,27"
        Me.Tausl4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tausl3
        '
        Me.Tausl3.AutoSize = True
        Me.Tausl3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Tausl3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Tausl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tausl3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Tausl3.Location = New System.Drawing.Point(349, 154)
        Me.Tausl3.MaximumSize = New System.Drawing.Size(70, 17)
        Me.Tausl3.MinimumSize = New System.Drawing.Size(70, 17)
        Me.Tausl3.Name = "Tausl3"
        Me.Tausl3.Size = New System.Drawing.Size(70, 17)
        Me.Tausl3.TabIndex = 25
        Me.Tausl3.Text = "233,27"
        Me.Tausl3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tausl2
        '
        Me.Tausl2.AutoSize = True
        Me.Tausl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Tausl2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Tausl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tausl2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Tausl2.Location = New System.Drawing.Point(264, 154)
        Me.Tausl2.MaximumSize = New System.Drawing.Size(70, 17)
        Me.Tausl2.MinimumSize = New System.Drawing.Size(70, 17)
        Me.Tausl2.Name = "Tausl2"
        Me.Tausl2.Size = New System.Drawing.Size(70, 17)
        Me.Tausl2.TabIndex = 24
        Me.Tausl2.Text = "233,27"
        Me.Tausl2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tausl1
        '
        Me.Tausl1.AutoSize = True
        Me.Tausl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Tausl1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Tausl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tausl1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Tausl1.Location = New System.Drawing.Point(179, 154)
        Me.Tausl1.MaximumSize = New System.Drawing.Size(70, 17)
        Me.Tausl1.MinimumSize = New System.Drawing.Size(70, 17)
        Me.Tausl1.Name = "Tausl1"
        Me.Tausl1.Size = New System.Drawing.Size(70, 17)
        Me.Tausl1.TabIndex = 23
        Me.Tausl1.Text = "233,27"
        Me.Tausl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tauslgo
        '
        Me.Tauslgo.AutoSize = True
        Me.Tauslgo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Tauslgo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tauslgo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Tauslgo.Image = Global.NortaNia.My.Resources.Resources.Auslgo
        Me.Tauslgo.Location = New System.Drawing.Point(434, 110)
        Me.Tauslgo.MaximumSize = New System.Drawing.Size(70, 17)
        Me.Tauslgo.MinimumSize = New System.Drawing.Size(70, 17)
        Me.Tauslgo.Name = "Tauslgo"
        Me.Tauslgo.Size = New System.Drawing.Size(70, 17)
        Me.Tauslgo.TabIndex = 22
        Me.Tauslgo.Text = "Refresh"
        Me.Tauslgo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tauslp
        '
        Me.Tauslp.AutoSize = True
        Me.Tauslp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Tauslp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Tauslp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tauslp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Tauslp.Location = New System.Drawing.Point(349, 110)
        Me.Tauslp.MaximumSize = New System.Drawing.Size(70, 17)
        Me.Tauslp.MinimumSize = New System.Drawing.Size(70, 17)
        Me.Tauslp.Name = "Tauslp"
        Me.Tauslp.Size = New System.Drawing.Size(70, 17)
        Me.Tauslp.TabIndex = 21
        Me.Tauslp.Text = "233,27"
        Me.Tauslp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TTausl
        '
        Me.TTausl.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TTausl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TTausl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.TTausl.Location = New System.Drawing.Point(264, 110)
        Me.TTausl.MaximumSize = New System.Drawing.Size(70, 17)
        Me.TTausl.MaxLength = 4
        Me.TTausl.MinimumSize = New System.Drawing.Size(70, 17)
        Me.TTausl.Name = "TTausl"
        Me.TTausl.Size = New System.Drawing.Size(70, 20)
        Me.TTausl.TabIndex = 20
        Me.TTausl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'VoTl14
        '
        Me.VoTl14.AutoSize = True
        Me.VoTl14.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.VoTl14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VoTl14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.VoTl14.Location = New System.Drawing.Point(172, 107)
        Me.VoTl14.Margin = New System.Windows.Forms.Padding(0)
        Me.VoTl14.MaximumSize = New System.Drawing.Size(86, 34)
        Me.VoTl14.MinimumSize = New System.Drawing.Size(86, 17)
        Me.VoTl14.Name = "VoTl14"
        Me.VoTl14.Size = New System.Drawing.Size(86, 26)
        Me.VoTl14.TabIndex = 19
        Me.VoTl14.Text = "Auslenkung des" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Underl.in Tagen"
        Me.VoTl14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VTfhd
        '
        Me.VTfhd.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.VTfhd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VTfhd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.VTfhd.Location = New System.Drawing.Point(115, 110)
        Me.VTfhd.MaximumSize = New System.Drawing.Size(46, 17)
        Me.VTfhd.MaxLength = 4
        Me.VTfhd.MinimumSize = New System.Drawing.Size(46, 17)
        Me.VTfhd.Name = "VTfhd"
        Me.VTfhd.Size = New System.Drawing.Size(46, 20)
        Me.VTfhd.TabIndex = 18
        Me.VTfhd.Text = "510"
        Me.VTfhd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.VTfhd.WordWrap = False
        '
        'VoTl12
        '
        Me.VoTl12.AutoSize = True
        Me.VoTl12.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.VoTl12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VoTl12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.VoTl12.Location = New System.Drawing.Point(30, 107)
        Me.VoTl12.Margin = New System.Windows.Forms.Padding(0)
        Me.VoTl12.MaximumSize = New System.Drawing.Size(80, 34)
        Me.VoTl12.MinimumSize = New System.Drawing.Size(80, 17)
        Me.VoTl12.Name = "VoTl12"
        Me.VoTl12.Size = New System.Drawing.Size(80, 26)
        Me.VoTl12.TabIndex = 17
        Me.VoTl12.Text = "Handelsdauer/" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tag in Minuten"
        Me.VoTl12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VoTl8
        '
        Me.VoTl8.AutoSize = True
        Me.VoTl8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.VoTl8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VoTl8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.VoTl8.Location = New System.Drawing.Point(349, 18)
        Me.VoTl8.MaximumSize = New System.Drawing.Size(120, 17)
        Me.VoTl8.MinimumSize = New System.Drawing.Size(70, 17)
        Me.VoTl8.Name = "VoTl8"
        Me.VoTl8.Size = New System.Drawing.Size(70, 17)
        Me.VoTl8.TabIndex = 13
        Me.VoTl8.Text = "Volatilität"
        Me.VoTl8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VoTl7
        '
        Me.VoTl7.AutoSize = True
        Me.VoTl7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.VoTl7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.VoTl7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VoTl7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.VoTl7.Location = New System.Drawing.Point(349, 80)
        Me.VoTl7.MaximumSize = New System.Drawing.Size(70, 17)
        Me.VoTl7.MinimumSize = New System.Drawing.Size(70, 17)
        Me.VoTl7.Name = "VoTl7"
        Me.VoTl7.Size = New System.Drawing.Size(70, 17)
        Me.VoTl7.TabIndex = 12
        Me.VoTl7.Text = "233,27 %"
        Me.VoTl7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VoTl6
        '
        Me.VoTl6.AutoSize = True
        Me.VoTl6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.VoTl6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.VoTl6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VoTl6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.VoTl6.Location = New System.Drawing.Point(349, 42)
        Me.VoTl6.MaximumSize = New System.Drawing.Size(70, 17)
        Me.VoTl6.MinimumSize = New System.Drawing.Size(70, 17)
        Me.VoTl6.Name = "VoTl6"
        Me.VoTl6.Size = New System.Drawing.Size(70, 17)
        Me.VoTl6.TabIndex = 11
        Me.VoTl6.Text = "233,27 %"
        Me.VoTl6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VoTl4
        '
        Me.VoTl4.AutoSize = True
        Me.VoTl4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.VoTl4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.VoTl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VoTl4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.VoTl4.Location = New System.Drawing.Point(179, 80)
        Me.VoTl4.MaximumSize = New System.Drawing.Size(70, 17)
        Me.VoTl4.MinimumSize = New System.Drawing.Size(70, 17)
        Me.VoTl4.Name = "VoTl4"
        Me.VoTl4.Size = New System.Drawing.Size(70, 17)
        Me.VoTl4.TabIndex = 9
        Me.VoTl4.Text = "14.12.2010"
        Me.VoTl4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VoTl2
        '
        Me.VoTl2.AutoSize = True
        Me.VoTl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.VoTl2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.VoTl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VoTl2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.VoTl2.Location = New System.Drawing.Point(179, 42)
        Me.VoTl2.MaximumSize = New System.Drawing.Size(70, 17)
        Me.VoTl2.MinimumSize = New System.Drawing.Size(70, 17)
        Me.VoTl2.Name = "VoTl2"
        Me.VoTl2.Size = New System.Drawing.Size(70, 17)
        Me.VoTl2.TabIndex = 7
        Me.VoTl2.Text = "14.12.2010"
        Me.VoTl2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VoTl1
        '
        Me.VoTl1.AutoSize = True
        Me.VoTl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.VoTl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VoTl1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.VoTl1.Location = New System.Drawing.Point(200, 18)
        Me.VoTl1.MaximumSize = New System.Drawing.Size(120, 17)
        Me.VoTl1.MinimumSize = New System.Drawing.Size(120, 17)
        Me.VoTl1.Name = "VoTl1"
        Me.VoTl1.Size = New System.Drawing.Size(120, 17)
        Me.VoTl1.TabIndex = 6
        Me.VoTl1.Text = "Messzeitraum von bis:"
        Me.VoTl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAnzahlTage
        '
        Me.lblAnzahlTage.AutoSize = True
        Me.lblAnzahlTage.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblAnzahlTage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnzahlTage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.lblAnzahlTage.Location = New System.Drawing.Point(117, 18)
        Me.lblAnzahlTage.MaximumSize = New System.Drawing.Size(44, 17)
        Me.lblAnzahlTage.MinimumSize = New System.Drawing.Size(44, 17)
        Me.lblAnzahlTage.Name = "lblAnzahlTage"
        Me.lblAnzahlTage.Size = New System.Drawing.Size(44, 17)
        Me.lblAnzahlTage.TabIndex = 5
        Me.lblAnzahlTage.Text = "Tage"
        Me.lblAnzahlTage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTageFend
        '
        Me.txtTageFend.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtTageFend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTageFend.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.txtTageFend.Location = New System.Drawing.Point(116, 80)
        Me.txtTageFend.MaximumSize = New System.Drawing.Size(46, 17)
        Me.txtTageFend.MaxLength = 4
        Me.txtTageFend.MinimumSize = New System.Drawing.Size(46, 17)
        Me.txtTageFend.Name = "txtTageFend"
        Me.txtTageFend.Size = New System.Drawing.Size(46, 17)
        Me.txtTageFend.TabIndex = 4
        Me.txtTageFend.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTageHist
        '
        Me.txtTageHist.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtTageHist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTageHist.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.txtTageHist.Location = New System.Drawing.Point(116, 42)
        Me.txtTageHist.MaximumSize = New System.Drawing.Size(46, 17)
        Me.txtTageHist.MaxLength = 4
        Me.txtTageHist.MinimumSize = New System.Drawing.Size(46, 17)
        Me.txtTageHist.Name = "txtTageHist"
        Me.txtTageHist.Size = New System.Drawing.Size(46, 17)
        Me.txtTageHist.TabIndex = 3
        Me.txtTageHist.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtTageHist.WordWrap = False
        '
        'Lzaehl
        '
        Me.Lzaehl.AutoSize = True
        Me.Lzaehl.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Lzaehl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lzaehl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lzaehl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Lzaehl.Location = New System.Drawing.Point(32, 12)
        Me.Lzaehl.MaximumSize = New System.Drawing.Size(90, 17)
        Me.Lzaehl.MinimumSize = New System.Drawing.Size(90, 17)
        Me.Lzaehl.Name = "Lzaehl"
        Me.Lzaehl.Size = New System.Drawing.Size(90, 17)
        Me.Lzaehl.TabIndex = 34
        Me.Lzaehl.Text = "-  -  -"
        Me.Lzaehl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lzaehl.Visible = False
        '
        'Vouebrs
        '
        Me.Vouebrs.AutoSize = True
        Me.Vouebrs.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Vouebrs.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vouebrs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.Vouebrs.Location = New System.Drawing.Point(165, 8)
        Me.Vouebrs.MaximumSize = New System.Drawing.Size(220, 21)
        Me.Vouebrs.MinimumSize = New System.Drawing.Size(220, 21)
        Me.Vouebrs.Name = "Vouebrs"
        Me.Vouebrs.Size = New System.Drawing.Size(220, 21)
        Me.Vouebrs.TabIndex = 31
        Me.Vouebrs.Text = "Volatilität und Auslenkung"
        Me.Vouebrs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VCKClose
        '
        Me.VCKClose.BackgroundImage = CType(resources.GetObject("VCKClose.BackgroundImage"), System.Drawing.Image)
        Me.VCKClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.VCKClose.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.VCKClose.FlatAppearance.BorderSize = 0
        Me.VCKClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.VCKClose.Location = New System.Drawing.Point(500, 8)
        Me.VCKClose.Margin = New System.Windows.Forms.Padding(0)
        Me.VCKClose.MaximumSize = New System.Drawing.Size(30, 12)
        Me.VCKClose.MinimumSize = New System.Drawing.Size(30, 12)
        Me.VCKClose.Name = "VCKClose"
        Me.VCKClose.Size = New System.Drawing.Size(30, 12)
        Me.VCKClose.TabIndex = 108
        Me.VCKClose.UseVisualStyleBackColor = False
        '
        'VCKMiniM
        '
        Me.VCKMiniM.BackgroundImage = CType(resources.GetObject("VCKMiniM.BackgroundImage"), System.Drawing.Image)
        Me.VCKMiniM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.VCKMiniM.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.VCKMiniM.FlatAppearance.BorderSize = 0
        Me.VCKMiniM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.VCKMiniM.Location = New System.Drawing.Point(468, 8)
        Me.VCKMiniM.MaximumSize = New System.Drawing.Size(30, 12)
        Me.VCKMiniM.MinimumSize = New System.Drawing.Size(30, 12)
        Me.VCKMiniM.Name = "VCKMiniM"
        Me.VCKMiniM.Size = New System.Drawing.Size(30, 12)
        Me.VCKMiniM.TabIndex = 109
        Me.VCKMiniM.UseVisualStyleBackColor = True
        '
        'THFSt4A
        '
        '
        'Zllbl
        '
        Me.Zllbl.AutoSize = True
        Me.Zllbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Zllbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(9, Byte), Integer))
        Me.Zllbl.Location = New System.Drawing.Point(6, 4)
        Me.Zllbl.MaximumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.MinimumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.Name = "Zllbl"
        Me.Zllbl.Size = New System.Drawing.Size(12, 16)
        Me.Zllbl.TabIndex = 120
        Me.Zllbl.Text = "8"
        Me.Zllbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Decor1
        '
        Me.Decor1.AutoSize = True
        Me.Decor1.BackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Decor1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Decor1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Decor1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Decor1.Location = New System.Drawing.Point(23, 68)
        Me.Decor1.MaximumSize = New System.Drawing.Size(396, 3)
        Me.Decor1.MinimumSize = New System.Drawing.Size(396, 3)
        Me.Decor1.Name = "Decor1"
        Me.Decor1.Size = New System.Drawing.Size(396, 3)
        Me.Decor1.TabIndex = 146
        Me.Decor1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmHistVola
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.BackgroundImage = Global.NortaNia.My.Resources.Resources.VolaForm2
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(543, 222)
        Me.Controls.Add(Me.Zllbl)
        Me.Controls.Add(Me.Lzaehl)
        Me.Controls.Add(Me.VCKMiniM)
        Me.Controls.Add(Me.VCKClose)
        Me.Controls.Add(Me.Vouebrs)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(543, 222)
        Me.MinimumSize = New System.Drawing.Size(543, 222)
        Me.Name = "frmHistVola"
        Me.Opacity = 0R
        Me.Text = "Vola u. Auslenkung"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblAnzahlTage As System.Windows.Forms.Label
    Friend WithEvents txtTageFend As System.Windows.Forms.TextBox
    Friend WithEvents txtTageHist As System.Windows.Forms.TextBox
    Friend WithEvents VoTl1 As System.Windows.Forms.Label
    Friend WithEvents VoTl4 As System.Windows.Forms.Label
    Friend WithEvents VoTl2 As System.Windows.Forms.Label
    Friend WithEvents VoTl6 As System.Windows.Forms.Label
    Friend WithEvents VoTl8 As System.Windows.Forms.Label
    Friend WithEvents VoTl12 As System.Windows.Forms.Label
    Friend WithEvents VTfhd As System.Windows.Forms.TextBox
    Friend WithEvents VoTl14 As System.Windows.Forms.Label
    Friend WithEvents Tauslp As System.Windows.Forms.Label
    Friend WithEvents TTausl As System.Windows.Forms.TextBox
    Friend WithEvents Tauslgo As System.Windows.Forms.Label
    Friend WithEvents Tausl4 As System.Windows.Forms.Label
    Friend WithEvents Tausl3 As System.Windows.Forms.Label
    Friend WithEvents Tausl2 As System.Windows.Forms.Label
    Friend WithEvents Tausl1 As System.Windows.Forms.Label
    Friend WithEvents TTausl1 As System.Windows.Forms.Label
    Friend WithEvents TTausl4 As System.Windows.Forms.Label
    Friend WithEvents TTausl3 As System.Windows.Forms.Label
    Friend WithEvents TTausl2 As System.Windows.Forms.Label
    Friend WithEvents Vouebrs As System.Windows.Forms.Label
    Friend WithEvents VCKClose As System.Windows.Forms.Button
    Friend WithEvents VCKMiniM As System.Windows.Forms.Button
    Friend WithEvents THFSt4A As System.Windows.Forms.Timer
    Friend WithEvents VoTl16 As System.Windows.Forms.Label
    Friend WithEvents Zllbl As System.Windows.Forms.Label
    Friend WithEvents Lzaehl As System.Windows.Forms.Label
    Friend WithEvents VoTl3a As System.Windows.Forms.TextBox
    Friend WithEvents VoTl5a As System.Windows.Forms.TextBox
    Friend WithEvents VoTl7 As System.Windows.Forms.Label
    Friend WithEvents VoTla As System.Windows.Forms.Label
    Friend WithEvents VoTls As System.Windows.Forms.Label
    Friend WithEvents optVolaFendX As System.Windows.Forms.Label
    Friend WithEvents optHistVolaX As System.Windows.Forms.Label
    Friend WithEvents Decor1 As System.Windows.Forms.Label

End Class
