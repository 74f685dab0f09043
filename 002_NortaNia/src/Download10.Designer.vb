<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Download10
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Download10))
        Me.LDlB1 = New System.Windows.Forms.Label()
        Me.LDlB2 = New System.Windows.Forms.Label()
        Me.LDlB3 = New System.Windows.Forms.Label()
        Me.LDlB4 = New System.Windows.Forms.Label()
        Me.LDlB5 = New System.Windows.Forms.Label()
        Me.LDlB6 = New System.Windows.Forms.Label()
        Me.LDlB7 = New System.Windows.Forms.Label()
        Me.LDlB8 = New System.Windows.Forms.Label()
        Me.LDlB9 = New System.Windows.Forms.Label()
        Me.LDlB10 = New System.Windows.Forms.Label()
        Me.LDlUeb = New System.Windows.Forms.Label()
        Me.LDlClose = New System.Windows.Forms.Label()
        Me.LDbC1 = New System.Windows.Forms.Label()
        Me.LDeC1 = New System.Windows.Forms.Label()
        Me.LDbC2 = New System.Windows.Forms.Label()
        Me.LDbC3 = New System.Windows.Forms.Label()
        Me.LDbC4 = New System.Windows.Forms.Label()
        Me.LDbC5 = New System.Windows.Forms.Label()
        Me.LDbC6 = New System.Windows.Forms.Label()
        Me.LDbC7 = New System.Windows.Forms.Label()
        Me.LDbC8 = New System.Windows.Forms.Label()
        Me.LDbC9 = New System.Windows.Forms.Label()
        Me.LDbC10 = New System.Windows.Forms.Label()
        Me.LDeC2 = New System.Windows.Forms.Label()
        Me.LDeC3 = New System.Windows.Forms.Label()
        Me.LDeC4 = New System.Windows.Forms.Label()
        Me.LDeC5 = New System.Windows.Forms.Label()
        Me.LDeC6 = New System.Windows.Forms.Label()
        Me.LDeC7 = New System.Windows.Forms.Label()
        Me.LDeC8 = New System.Windows.Forms.Label()
        Me.LDeC9 = New System.Windows.Forms.Label()
        Me.LDeC10 = New System.Windows.Forms.Label()
        Me.LDlB0 = New System.Windows.Forms.Label()
        Me.LDbC0 = New System.Windows.Forms.Label()
        Me.LDeC0 = New System.Windows.Forms.Label()
        Me.THFSt = New System.Windows.Forms.Timer(Me.components)
        Me.Zllbl = New System.Windows.Forms.Label()
        Me.KdSpLg = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LDlB1
        '
        Me.LDlB1.AutoSize = True
        Me.LDlB1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDlB1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDlB1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDlB1.Location = New System.Drawing.Point(28, 78)
        Me.LDlB1.MaximumSize = New System.Drawing.Size(55, 18)
        Me.LDlB1.MinimumSize = New System.Drawing.Size(55, 18)
        Me.LDlB1.Name = "LDlB1"
        Me.LDlB1.Size = New System.Drawing.Size(55, 18)
        Me.LDlB1.TabIndex = 0
        Me.LDlB1.Text = "Börse 1"
        Me.LDlB1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LDlB2
        '
        Me.LDlB2.AutoSize = True
        Me.LDlB2.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDlB2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDlB2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDlB2.Location = New System.Drawing.Point(28, 106)
        Me.LDlB2.MaximumSize = New System.Drawing.Size(55, 18)
        Me.LDlB2.MinimumSize = New System.Drawing.Size(55, 18)
        Me.LDlB2.Name = "LDlB2"
        Me.LDlB2.Size = New System.Drawing.Size(55, 18)
        Me.LDlB2.TabIndex = 1
        Me.LDlB2.Text = "Börse 2"
        Me.LDlB2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LDlB3
        '
        Me.LDlB3.AutoSize = True
        Me.LDlB3.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDlB3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDlB3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDlB3.Location = New System.Drawing.Point(28, 134)
        Me.LDlB3.MaximumSize = New System.Drawing.Size(55, 18)
        Me.LDlB3.MinimumSize = New System.Drawing.Size(55, 18)
        Me.LDlB3.Name = "LDlB3"
        Me.LDlB3.Size = New System.Drawing.Size(55, 18)
        Me.LDlB3.TabIndex = 2
        Me.LDlB3.Text = "Börse 3"
        Me.LDlB3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LDlB4
        '
        Me.LDlB4.AutoSize = True
        Me.LDlB4.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDlB4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDlB4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDlB4.Location = New System.Drawing.Point(28, 162)
        Me.LDlB4.MaximumSize = New System.Drawing.Size(55, 18)
        Me.LDlB4.MinimumSize = New System.Drawing.Size(55, 18)
        Me.LDlB4.Name = "LDlB4"
        Me.LDlB4.Size = New System.Drawing.Size(55, 18)
        Me.LDlB4.TabIndex = 3
        Me.LDlB4.Text = "Börse 4"
        Me.LDlB4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LDlB5
        '
        Me.LDlB5.AutoSize = True
        Me.LDlB5.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDlB5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDlB5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDlB5.Location = New System.Drawing.Point(28, 190)
        Me.LDlB5.MaximumSize = New System.Drawing.Size(55, 18)
        Me.LDlB5.MinimumSize = New System.Drawing.Size(55, 18)
        Me.LDlB5.Name = "LDlB5"
        Me.LDlB5.Size = New System.Drawing.Size(55, 18)
        Me.LDlB5.TabIndex = 4
        Me.LDlB5.Text = "Börse 5"
        Me.LDlB5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LDlB6
        '
        Me.LDlB6.AutoSize = True
        Me.LDlB6.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDlB6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDlB6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDlB6.Location = New System.Drawing.Point(28, 218)
        Me.LDlB6.MaximumSize = New System.Drawing.Size(55, 18)
        Me.LDlB6.MinimumSize = New System.Drawing.Size(55, 18)
        Me.LDlB6.Name = "LDlB6"
        Me.LDlB6.Size = New System.Drawing.Size(55, 18)
        Me.LDlB6.TabIndex = 5
        Me.LDlB6.Text = "Börse 6"
        Me.LDlB6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LDlB7
        '
        Me.LDlB7.AutoSize = True
        Me.LDlB7.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDlB7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDlB7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDlB7.Location = New System.Drawing.Point(28, 246)
        Me.LDlB7.MaximumSize = New System.Drawing.Size(55, 18)
        Me.LDlB7.MinimumSize = New System.Drawing.Size(55, 18)
        Me.LDlB7.Name = "LDlB7"
        Me.LDlB7.Size = New System.Drawing.Size(55, 18)
        Me.LDlB7.TabIndex = 6
        Me.LDlB7.Text = "Börse 7"
        Me.LDlB7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LDlB8
        '
        Me.LDlB8.AutoSize = True
        Me.LDlB8.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDlB8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDlB8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDlB8.Location = New System.Drawing.Point(28, 274)
        Me.LDlB8.MaximumSize = New System.Drawing.Size(55, 18)
        Me.LDlB8.MinimumSize = New System.Drawing.Size(55, 18)
        Me.LDlB8.Name = "LDlB8"
        Me.LDlB8.Size = New System.Drawing.Size(55, 18)
        Me.LDlB8.TabIndex = 7
        Me.LDlB8.Text = "Börse 8"
        Me.LDlB8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LDlB9
        '
        Me.LDlB9.AutoSize = True
        Me.LDlB9.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDlB9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDlB9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDlB9.Location = New System.Drawing.Point(28, 302)
        Me.LDlB9.MaximumSize = New System.Drawing.Size(55, 18)
        Me.LDlB9.MinimumSize = New System.Drawing.Size(55, 18)
        Me.LDlB9.Name = "LDlB9"
        Me.LDlB9.Size = New System.Drawing.Size(55, 18)
        Me.LDlB9.TabIndex = 8
        Me.LDlB9.Text = "Börse 9"
        Me.LDlB9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LDlB10
        '
        Me.LDlB10.AutoSize = True
        Me.LDlB10.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDlB10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDlB10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDlB10.Location = New System.Drawing.Point(27, 330)
        Me.LDlB10.MaximumSize = New System.Drawing.Size(55, 18)
        Me.LDlB10.MinimumSize = New System.Drawing.Size(55, 18)
        Me.LDlB10.Name = "LDlB10"
        Me.LDlB10.Size = New System.Drawing.Size(55, 18)
        Me.LDlB10.TabIndex = 9
        Me.LDlB10.Text = "Börse 10"
        Me.LDlB10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LDlUeb
        '
        Me.LDlUeb.AutoSize = True
        Me.LDlUeb.BackColor = System.Drawing.Color.Transparent
        Me.LDlUeb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDlUeb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDlUeb.Location = New System.Drawing.Point(55, 17)
        Me.LDlUeb.MaximumSize = New System.Drawing.Size(170, 25)
        Me.LDlUeb.MinimumSize = New System.Drawing.Size(170, 25)
        Me.LDlUeb.Name = "LDlUeb"
        Me.LDlUeb.Size = New System.Drawing.Size(170, 25)
        Me.LDlUeb.TabIndex = 31
        Me.LDlUeb.Text = "Datenbankübersicht"
        Me.LDlUeb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LDlClose
        '
        Me.LDlClose.AutoSize = True
        Me.LDlClose.BackColor = System.Drawing.Color.Transparent
        Me.LDlClose.Image = My.Resources.Resources.C2
        Me.LDlClose.Location = New System.Drawing.Point(240, 8)
        Me.LDlClose.MaximumSize = New System.Drawing.Size(32, 14)
        Me.LDlClose.MinimumSize = New System.Drawing.Size(32, 14)
        Me.LDlClose.Name = "LDlClose"
        Me.LDlClose.Size = New System.Drawing.Size(32, 14)
        Me.LDlClose.TabIndex = 32
        '
        'LDbC1
        '
        Me.LDbC1.AutoSize = True
        Me.LDbC1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDbC1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDbC1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDbC1.Location = New System.Drawing.Point(105, 78)
        Me.LDbC1.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDbC1.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDbC1.Name = "LDbC1"
        Me.LDbC1.Size = New System.Drawing.Size(65, 18)
        Me.LDbC1.TabIndex = 33
        Me.LDbC1.Text = "26.10.2010"
        Me.LDbC1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDeC1
        '
        Me.LDeC1.AutoSize = True
        Me.LDeC1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDeC1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDeC1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDeC1.Location = New System.Drawing.Point(185, 78)
        Me.LDeC1.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDeC1.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDeC1.Name = "LDeC1"
        Me.LDeC1.Size = New System.Drawing.Size(65, 18)
        Me.LDeC1.TabIndex = 34
        Me.LDeC1.Text = "26.10.2010"
        Me.LDeC1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDbC2
        '
        Me.LDbC2.AutoSize = True
        Me.LDbC2.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDbC2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDbC2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDbC2.Location = New System.Drawing.Point(105, 106)
        Me.LDbC2.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDbC2.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDbC2.Name = "LDbC2"
        Me.LDbC2.Size = New System.Drawing.Size(65, 18)
        Me.LDbC2.TabIndex = 35
        Me.LDbC2.Text = "26.10.2010"
        Me.LDbC2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDbC3
        '
        Me.LDbC3.AutoSize = True
        Me.LDbC3.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDbC3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDbC3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDbC3.Location = New System.Drawing.Point(105, 134)
        Me.LDbC3.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDbC3.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDbC3.Name = "LDbC3"
        Me.LDbC3.Size = New System.Drawing.Size(65, 18)
        Me.LDbC3.TabIndex = 36
        Me.LDbC3.Text = "26.10.2010"
        Me.LDbC3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDbC4
        '
        Me.LDbC4.AutoSize = True
        Me.LDbC4.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDbC4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDbC4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDbC4.Location = New System.Drawing.Point(105, 162)
        Me.LDbC4.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDbC4.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDbC4.Name = "LDbC4"
        Me.LDbC4.Size = New System.Drawing.Size(65, 18)
        Me.LDbC4.TabIndex = 37
        Me.LDbC4.Text = "26.10.2010"
        Me.LDbC4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDbC5
        '
        Me.LDbC5.AutoSize = True
        Me.LDbC5.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDbC5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDbC5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDbC5.Location = New System.Drawing.Point(105, 190)
        Me.LDbC5.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDbC5.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDbC5.Name = "LDbC5"
        Me.LDbC5.Size = New System.Drawing.Size(65, 18)
        Me.LDbC5.TabIndex = 38
        Me.LDbC5.Text = "26.10.2010"
        Me.LDbC5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDbC6
        '
        Me.LDbC6.AutoSize = True
        Me.LDbC6.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDbC6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDbC6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDbC6.Location = New System.Drawing.Point(105, 218)
        Me.LDbC6.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDbC6.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDbC6.Name = "LDbC6"
        Me.LDbC6.Size = New System.Drawing.Size(65, 18)
        Me.LDbC6.TabIndex = 39
        Me.LDbC6.Text = "26.10.2010"
        Me.LDbC6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDbC7
        '
        Me.LDbC7.AutoSize = True
        Me.LDbC7.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDbC7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDbC7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDbC7.Location = New System.Drawing.Point(105, 246)
        Me.LDbC7.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDbC7.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDbC7.Name = "LDbC7"
        Me.LDbC7.Size = New System.Drawing.Size(65, 18)
        Me.LDbC7.TabIndex = 40
        Me.LDbC7.Text = "26.10.2010"
        Me.LDbC7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDbC8
        '
        Me.LDbC8.AutoSize = True
        Me.LDbC8.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDbC8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDbC8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDbC8.Location = New System.Drawing.Point(105, 274)
        Me.LDbC8.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDbC8.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDbC8.Name = "LDbC8"
        Me.LDbC8.Size = New System.Drawing.Size(65, 18)
        Me.LDbC8.TabIndex = 41
        Me.LDbC8.Text = "26.10.2010"
        Me.LDbC8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDbC9
        '
        Me.LDbC9.AutoSize = True
        Me.LDbC9.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDbC9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDbC9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDbC9.Location = New System.Drawing.Point(105, 302)
        Me.LDbC9.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDbC9.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDbC9.Name = "LDbC9"
        Me.LDbC9.Size = New System.Drawing.Size(65, 18)
        Me.LDbC9.TabIndex = 42
        Me.LDbC9.Text = "26.10.2010"
        Me.LDbC9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDbC10
        '
        Me.LDbC10.AutoSize = True
        Me.LDbC10.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDbC10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDbC10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDbC10.Location = New System.Drawing.Point(105, 330)
        Me.LDbC10.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDbC10.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDbC10.Name = "LDbC10"
        Me.LDbC10.Size = New System.Drawing.Size(65, 18)
        Me.LDbC10.TabIndex = 43
        Me.LDbC10.Text = "26.10.2010"
        Me.LDbC10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDeC2
        '
        Me.LDeC2.AutoSize = True
        Me.LDeC2.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDeC2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDeC2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDeC2.Location = New System.Drawing.Point(185, 106)
        Me.LDeC2.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDeC2.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDeC2.Name = "LDeC2"
        Me.LDeC2.Size = New System.Drawing.Size(65, 18)
        Me.LDeC2.TabIndex = 44
        Me.LDeC2.Text = "26.10.2010"
        Me.LDeC2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDeC3
        '
        Me.LDeC3.AutoSize = True
        Me.LDeC3.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDeC3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDeC3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDeC3.Location = New System.Drawing.Point(185, 134)
        Me.LDeC3.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDeC3.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDeC3.Name = "LDeC3"
        Me.LDeC3.Size = New System.Drawing.Size(65, 18)
        Me.LDeC3.TabIndex = 45
        Me.LDeC3.Text = "26.10.2010"
        Me.LDeC3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDeC4
        '
        Me.LDeC4.AutoSize = True
        Me.LDeC4.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDeC4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDeC4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDeC4.Location = New System.Drawing.Point(185, 162)
        Me.LDeC4.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDeC4.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDeC4.Name = "LDeC4"
        Me.LDeC4.Size = New System.Drawing.Size(65, 18)
        Me.LDeC4.TabIndex = 46
        Me.LDeC4.Text = "26.10.2010"
        Me.LDeC4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDeC5
        '
        Me.LDeC5.AutoSize = True
        Me.LDeC5.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDeC5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDeC5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDeC5.Location = New System.Drawing.Point(185, 190)
        Me.LDeC5.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDeC5.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDeC5.Name = "LDeC5"
        Me.LDeC5.Size = New System.Drawing.Size(65, 18)
        Me.LDeC5.TabIndex = 47
        Me.LDeC5.Text = "26.10.2010"
        Me.LDeC5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDeC6
        '
        Me.LDeC6.AutoSize = True
        Me.LDeC6.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDeC6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDeC6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDeC6.Location = New System.Drawing.Point(185, 218)
        Me.LDeC6.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDeC6.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDeC6.Name = "LDeC6"
        Me.LDeC6.Size = New System.Drawing.Size(65, 18)
        Me.LDeC6.TabIndex = 48
        Me.LDeC6.Text = "26.10.2010"
        Me.LDeC6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDeC7
        '
        Me.LDeC7.AutoSize = True
        Me.LDeC7.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDeC7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDeC7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDeC7.Location = New System.Drawing.Point(185, 246)
        Me.LDeC7.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDeC7.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDeC7.Name = "LDeC7"
        Me.LDeC7.Size = New System.Drawing.Size(65, 18)
        Me.LDeC7.TabIndex = 49
        Me.LDeC7.Text = "26.10.2010"
        Me.LDeC7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDeC8
        '
        Me.LDeC8.AutoSize = True
        Me.LDeC8.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDeC8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDeC8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDeC8.Location = New System.Drawing.Point(185, 274)
        Me.LDeC8.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDeC8.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDeC8.Name = "LDeC8"
        Me.LDeC8.Size = New System.Drawing.Size(65, 18)
        Me.LDeC8.TabIndex = 50
        Me.LDeC8.Text = "26.10.2010"
        Me.LDeC8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDeC9
        '
        Me.LDeC9.AutoSize = True
        Me.LDeC9.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDeC9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDeC9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDeC9.Location = New System.Drawing.Point(185, 302)
        Me.LDeC9.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDeC9.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDeC9.Name = "LDeC9"
        Me.LDeC9.Size = New System.Drawing.Size(65, 18)
        Me.LDeC9.TabIndex = 51
        Me.LDeC9.Text = "26.10.2010"
        Me.LDeC9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDeC10
        '
        Me.LDeC10.AutoSize = True
        Me.LDeC10.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LDeC10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDeC10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDeC10.Location = New System.Drawing.Point(185, 330)
        Me.LDeC10.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDeC10.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDeC10.Name = "LDeC10"
        Me.LDeC10.Size = New System.Drawing.Size(65, 18)
        Me.LDeC10.TabIndex = 52
        Me.LDeC10.Text = "26.10.2010"
        Me.LDeC10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDlB0
        '
        Me.LDlB0.AutoSize = True
        Me.LDlB0.BackColor = System.Drawing.Color.Transparent
        Me.LDlB0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDlB0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDlB0.Location = New System.Drawing.Point(28, 55)
        Me.LDlB0.MaximumSize = New System.Drawing.Size(55, 18)
        Me.LDlB0.MinimumSize = New System.Drawing.Size(55, 18)
        Me.LDlB0.Name = "LDlB0"
        Me.LDlB0.Size = New System.Drawing.Size(55, 18)
        Me.LDlB0.TabIndex = 53
        Me.LDlB0.Text = "Börse"
        Me.LDlB0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDbC0
        '
        Me.LDbC0.AutoSize = True
        Me.LDbC0.BackColor = System.Drawing.Color.Transparent
        Me.LDbC0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDbC0.Location = New System.Drawing.Point(105, 55)
        Me.LDbC0.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDbC0.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDbC0.Name = "LDbC0"
        Me.LDbC0.Size = New System.Drawing.Size(65, 18)
        Me.LDbC0.TabIndex = 54
        Me.LDbC0.Text = "Erster E."
        Me.LDbC0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDeC0
        '
        Me.LDeC0.AutoSize = True
        Me.LDeC0.BackColor = System.Drawing.Color.Transparent
        Me.LDeC0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDeC0.Location = New System.Drawing.Point(185, 55)
        Me.LDeC0.MaximumSize = New System.Drawing.Size(65, 18)
        Me.LDeC0.MinimumSize = New System.Drawing.Size(65, 18)
        Me.LDeC0.Name = "LDeC0"
        Me.LDeC0.Size = New System.Drawing.Size(65, 18)
        Me.LDeC0.TabIndex = 55
        Me.LDeC0.Text = "Letzter E."
        Me.LDeC0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'THFSt
        '
        '
        'Zllbl
        '
        Me.Zllbl.AutoSize = True
        Me.Zllbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Zllbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(9, Byte), Integer))
        Me.Zllbl.Location = New System.Drawing.Point(12, 12)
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
        Me.KdSpLg.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.KdSpLg.Image = My.Resources.Resources.LOGOLYNXd
        Me.KdSpLg.Location = New System.Drawing.Point(199, 390)
        Me.KdSpLg.MaximumSize = New System.Drawing.Size(51, 20)
        Me.KdSpLg.MinimumSize = New System.Drawing.Size(51, 20)
        Me.KdSpLg.Name = "KdSpLg"
        Me.KdSpLg.Size = New System.Drawing.Size(51, 20)
        Me.KdSpLg.TabIndex = 121
        '
        'Download10
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.DBUebrscht
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(279, 430)
        Me.Controls.Add(Me.KdSpLg)
        Me.Controls.Add(Me.Zllbl)
        Me.Controls.Add(Me.LDeC0)
        Me.Controls.Add(Me.LDbC0)
        Me.Controls.Add(Me.LDlB0)
        Me.Controls.Add(Me.LDeC10)
        Me.Controls.Add(Me.LDeC9)
        Me.Controls.Add(Me.LDeC8)
        Me.Controls.Add(Me.LDeC7)
        Me.Controls.Add(Me.LDeC6)
        Me.Controls.Add(Me.LDeC5)
        Me.Controls.Add(Me.LDeC4)
        Me.Controls.Add(Me.LDeC3)
        Me.Controls.Add(Me.LDeC2)
        Me.Controls.Add(Me.LDbC10)
        Me.Controls.Add(Me.LDbC9)
        Me.Controls.Add(Me.LDbC8)
        Me.Controls.Add(Me.LDbC7)
        Me.Controls.Add(Me.LDbC6)
        Me.Controls.Add(Me.LDbC5)
        Me.Controls.Add(Me.LDbC4)
        Me.Controls.Add(Me.LDbC3)
        Me.Controls.Add(Me.LDbC2)
        Me.Controls.Add(Me.LDeC1)
        Me.Controls.Add(Me.LDbC1)
        Me.Controls.Add(Me.LDlClose)
        Me.Controls.Add(Me.LDlUeb)
        Me.Controls.Add(Me.LDlB10)
        Me.Controls.Add(Me.LDlB9)
        Me.Controls.Add(Me.LDlB8)
        Me.Controls.Add(Me.LDlB7)
        Me.Controls.Add(Me.LDlB6)
        Me.Controls.Add(Me.LDlB5)
        Me.Controls.Add(Me.LDlB4)
        Me.Controls.Add(Me.LDlB3)
        Me.Controls.Add(Me.LDlB2)
        Me.Controls.Add(Me.LDlB1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(279, 430)
        Me.MinimumSize = New System.Drawing.Size(279, 430)
        Me.Name = "Download10"
        Me.Text = "Downloadcenter"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LDlB1 As System.Windows.Forms.Label
    Friend WithEvents LDlB2 As System.Windows.Forms.Label
    Friend WithEvents LDlB3 As System.Windows.Forms.Label
    Friend WithEvents LDlB4 As System.Windows.Forms.Label
    Friend WithEvents LDlB5 As System.Windows.Forms.Label
    Friend WithEvents LDlB6 As System.Windows.Forms.Label
    Friend WithEvents LDlB7 As System.Windows.Forms.Label
    Friend WithEvents LDlB8 As System.Windows.Forms.Label
    Friend WithEvents LDlB9 As System.Windows.Forms.Label
    Friend WithEvents LDlB10 As System.Windows.Forms.Label
    Friend WithEvents LDlUeb As System.Windows.Forms.Label
    Friend WithEvents LDlClose As System.Windows.Forms.Label
    Friend WithEvents LDbC1 As System.Windows.Forms.Label
    Friend WithEvents LDeC1 As System.Windows.Forms.Label
    Friend WithEvents LDbC2 As System.Windows.Forms.Label
    Friend WithEvents LDbC3 As System.Windows.Forms.Label
    Friend WithEvents LDbC4 As System.Windows.Forms.Label
    Friend WithEvents LDbC5 As System.Windows.Forms.Label
    Friend WithEvents LDbC6 As System.Windows.Forms.Label
    Friend WithEvents LDbC7 As System.Windows.Forms.Label
    Friend WithEvents LDbC8 As System.Windows.Forms.Label
    Friend WithEvents LDbC9 As System.Windows.Forms.Label
    Friend WithEvents LDbC10 As System.Windows.Forms.Label
    Friend WithEvents LDeC2 As System.Windows.Forms.Label
    Friend WithEvents LDeC3 As System.Windows.Forms.Label
    Friend WithEvents LDeC4 As System.Windows.Forms.Label
    Friend WithEvents LDeC5 As System.Windows.Forms.Label
    Friend WithEvents LDeC6 As System.Windows.Forms.Label
    Friend WithEvents LDeC7 As System.Windows.Forms.Label
    Friend WithEvents LDeC8 As System.Windows.Forms.Label
    Friend WithEvents LDeC9 As System.Windows.Forms.Label
    Friend WithEvents LDeC10 As System.Windows.Forms.Label
    Friend WithEvents LDlB0 As System.Windows.Forms.Label
    Friend WithEvents LDbC0 As System.Windows.Forms.Label
    Friend WithEvents LDeC0 As System.Windows.Forms.Label
    Friend WithEvents THFSt As System.Windows.Forms.Timer
    Friend WithEvents Zllbl As System.Windows.Forms.Label
    Friend WithEvents KdSpLg As System.Windows.Forms.Label
End Class
