<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form4B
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form4B))
        Me.THFSt4B = New System.Windows.Forms.Timer(Me.components)
        Me.F4BMiniM = New System.Windows.Forms.Button()
        Me.F4BClose = New System.Windows.Forms.Button()
        Me.F4B1 = New System.Windows.Forms.Label()
        Me.F4B2 = New System.Windows.Forms.Label()
        Me.F4B3 = New System.Windows.Forms.Label()
        Me.F4B2a = New System.Windows.Forms.Label()
        Me.F4B3a = New System.Windows.Forms.Label()
        Me.F4B4 = New System.Windows.Forms.Label()
        Me.F4B4a = New System.Windows.Forms.Label()
        Me.F4B4b = New System.Windows.Forms.Label()
        Me.F4B4c = New System.Windows.Forms.Label()
        Me.F4B4d = New System.Windows.Forms.Label()
        Me.F4B5 = New System.Windows.Forms.Label()
        Me.F4B6 = New System.Windows.Forms.Label()
        Me.F4B5a = New System.Windows.Forms.Label()
        Me.F4B5b = New System.Windows.Forms.Label()
        Me.F4B5c = New System.Windows.Forms.Label()
        Me.F4B5d = New System.Windows.Forms.Label()
        Me.F4B6a = New System.Windows.Forms.Label()
        Me.F4B6b = New System.Windows.Forms.Label()
        Me.F4B6c = New System.Windows.Forms.Label()
        Me.F4B6d = New System.Windows.Forms.Label()
        Me.F4B7a = New System.Windows.Forms.Label()
        Me.F4B7b = New System.Windows.Forms.Label()
        Me.F4B7c = New System.Windows.Forms.Label()
        Me.F4B7d = New System.Windows.Forms.Label()
        Me.F4Bhl1 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Zllbl = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'THFSt4B
        '
        '
        'F4BMiniM
        '
        Me.F4BMiniM.BackgroundImage = My.Resources.Resources.M1
        Me.F4BMiniM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.F4BMiniM.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.F4BMiniM.FlatAppearance.BorderSize = 0
        Me.F4BMiniM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.F4BMiniM.Location = New System.Drawing.Point(292, 4)
        Me.F4BMiniM.MaximumSize = New System.Drawing.Size(30, 12)
        Me.F4BMiniM.MinimumSize = New System.Drawing.Size(30, 12)
        Me.F4BMiniM.Name = "F4BMiniM"
        Me.F4BMiniM.Size = New System.Drawing.Size(30, 12)
        Me.F4BMiniM.TabIndex = 110
        Me.F4BMiniM.UseVisualStyleBackColor = True
        '
        'F4BClose
        '
        Me.F4BClose.BackgroundImage = My.Resources.Resources.C1
        Me.F4BClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.F4BClose.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.F4BClose.FlatAppearance.BorderSize = 0
        Me.F4BClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.F4BClose.Location = New System.Drawing.Point(324, 4)
        Me.F4BClose.Margin = New System.Windows.Forms.Padding(0)
        Me.F4BClose.MaximumSize = New System.Drawing.Size(30, 12)
        Me.F4BClose.MinimumSize = New System.Drawing.Size(30, 12)
        Me.F4BClose.Name = "F4BClose"
        Me.F4BClose.Size = New System.Drawing.Size(30, 12)
        Me.F4BClose.TabIndex = 111
        Me.F4BClose.UseVisualStyleBackColor = False
        '
        'F4B1
        '
        Me.F4B1.AutoSize = True
        Me.F4B1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.F4B1.Location = New System.Drawing.Point(98, 5)
        Me.F4B1.MaximumSize = New System.Drawing.Size(164, 38)
        Me.F4B1.MinimumSize = New System.Drawing.Size(164, 38)
        Me.F4B1.Name = "F4B1"
        Me.F4B1.Size = New System.Drawing.Size(164, 38)
        Me.F4B1.TabIndex = 112
        Me.F4B1.Text = "Historische Auswertung der" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Auslenkungsprognose"
        Me.F4B1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F4B2
        '
        Me.F4B2.AutoSize = True
        Me.F4B2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B2.Location = New System.Drawing.Point(12, 66)
        Me.F4B2.MaximumSize = New System.Drawing.Size(95, 17)
        Me.F4B2.MinimumSize = New System.Drawing.Size(95, 17)
        Me.F4B2.Name = "F4B2"
        Me.F4B2.Size = New System.Drawing.Size(95, 17)
        Me.F4B2.TabIndex = 113
        Me.F4B2.Text = "Prognosezeitraum:"
        Me.F4B2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'F4B3
        '
        Me.F4B3.AutoSize = True
        Me.F4B3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B3.Location = New System.Drawing.Point(200, 67)
        Me.F4B3.MaximumSize = New System.Drawing.Size(85, 17)
        Me.F4B3.MinimumSize = New System.Drawing.Size(85, 17)
        Me.F4B3.Name = "F4B3"
        Me.F4B3.Size = New System.Drawing.Size(85, 17)
        Me.F4B3.TabIndex = 114
        Me.F4B3.Text = "Anzahl Samples:"
        Me.F4B3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'F4B2a
        '
        Me.F4B2a.AutoSize = True
        Me.F4B2a.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B2a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F4B2a.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B2a.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B2a.Location = New System.Drawing.Point(108, 66)
        Me.F4B2a.MaximumSize = New System.Drawing.Size(65, 17)
        Me.F4B2a.MinimumSize = New System.Drawing.Size(55, 17)
        Me.F4B2a.Name = "F4B2a"
        Me.F4B2a.Size = New System.Drawing.Size(55, 17)
        Me.F4B2a.TabIndex = 115
        Me.F4B2a.Text = "  22,33 %"
        Me.F4B2a.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F4B3a
        '
        Me.F4B3a.AutoSize = True
        Me.F4B3a.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B3a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F4B3a.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B3a.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B3a.Location = New System.Drawing.Point(291, 67)
        Me.F4B3a.MaximumSize = New System.Drawing.Size(65, 17)
        Me.F4B3a.MinimumSize = New System.Drawing.Size(55, 17)
        Me.F4B3a.Name = "F4B3a"
        Me.F4B3a.Size = New System.Drawing.Size(55, 17)
        Me.F4B3a.TabIndex = 116
        Me.F4B3a.Text = "  22,33 %"
        Me.F4B3a.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F4B4
        '
        Me.F4B4.AutoSize = True
        Me.F4B4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B4.Location = New System.Drawing.Point(15, 105)
        Me.F4B4.MaximumSize = New System.Drawing.Size(85, 17)
        Me.F4B4.MinimumSize = New System.Drawing.Size(85, 17)
        Me.F4B4.Name = "F4B4"
        Me.F4B4.Size = New System.Drawing.Size(85, 17)
        Me.F4B4.TabIndex = 117
        Me.F4B4.Text = "Auslenkung:"
        Me.F4B4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'F4B4a
        '
        Me.F4B4a.AutoSize = True
        Me.F4B4a.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.F4B4a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F4B4a.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B4a.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B4a.Location = New System.Drawing.Point(108, 106)
        Me.F4B4a.MaximumSize = New System.Drawing.Size(65, 17)
        Me.F4B4a.MinimumSize = New System.Drawing.Size(55, 17)
        Me.F4B4a.Name = "F4B4a"
        Me.F4B4a.Size = New System.Drawing.Size(55, 17)
        Me.F4B4a.TabIndex = 118
        Me.F4B4a.Text = "  22,33 %"
        Me.F4B4a.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F4B4b
        '
        Me.F4B4b.AutoSize = True
        Me.F4B4b.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B4b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F4B4b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B4b.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B4b.Location = New System.Drawing.Point(169, 106)
        Me.F4B4b.MaximumSize = New System.Drawing.Size(65, 17)
        Me.F4B4b.MinimumSize = New System.Drawing.Size(55, 17)
        Me.F4B4b.Name = "F4B4b"
        Me.F4B4b.Size = New System.Drawing.Size(55, 17)
        Me.F4B4b.TabIndex = 119
        Me.F4B4b.Text = "  22,33 %"
        Me.F4B4b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F4B4c
        '
        Me.F4B4c.AutoSize = True
        Me.F4B4c.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B4c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F4B4c.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B4c.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B4c.Location = New System.Drawing.Point(230, 106)
        Me.F4B4c.MaximumSize = New System.Drawing.Size(65, 17)
        Me.F4B4c.MinimumSize = New System.Drawing.Size(55, 17)
        Me.F4B4c.Name = "F4B4c"
        Me.F4B4c.Size = New System.Drawing.Size(55, 17)
        Me.F4B4c.TabIndex = 120
        Me.F4B4c.Text = "  22,33 %"
        Me.F4B4c.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F4B4d
        '
        Me.F4B4d.AutoSize = True
        Me.F4B4d.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B4d.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F4B4d.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B4d.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B4d.Location = New System.Drawing.Point(291, 106)
        Me.F4B4d.MaximumSize = New System.Drawing.Size(65, 17)
        Me.F4B4d.MinimumSize = New System.Drawing.Size(55, 17)
        Me.F4B4d.Name = "F4B4d"
        Me.F4B4d.Size = New System.Drawing.Size(55, 17)
        Me.F4B4d.TabIndex = 121
        Me.F4B4d.Text = "  22,33 %"
        Me.F4B4d.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F4B5
        '
        Me.F4B5.AutoSize = True
        Me.F4B5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B5.Location = New System.Drawing.Point(15, 130)
        Me.F4B5.MaximumSize = New System.Drawing.Size(85, 17)
        Me.F4B5.MinimumSize = New System.Drawing.Size(85, 17)
        Me.F4B5.Name = "F4B5"
        Me.F4B5.Size = New System.Drawing.Size(85, 17)
        Me.F4B5.TabIndex = 122
        Me.F4B5.Text = "Auslenkung  x 2"
        Me.F4B5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'F4B6
        '
        Me.F4B6.AutoSize = True
        Me.F4B6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B6.Location = New System.Drawing.Point(15, 155)
        Me.F4B6.MaximumSize = New System.Drawing.Size(85, 17)
        Me.F4B6.MinimumSize = New System.Drawing.Size(85, 17)
        Me.F4B6.Name = "F4B6"
        Me.F4B6.Size = New System.Drawing.Size(85, 17)
        Me.F4B6.TabIndex = 123
        Me.F4B6.Text = "Auslenkung  x 3"
        Me.F4B6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'F4B5a
        '
        Me.F4B5a.AutoSize = True
        Me.F4B5a.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B5a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F4B5a.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B5a.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B5a.Location = New System.Drawing.Point(108, 131)
        Me.F4B5a.MaximumSize = New System.Drawing.Size(65, 17)
        Me.F4B5a.MinimumSize = New System.Drawing.Size(55, 17)
        Me.F4B5a.Name = "F4B5a"
        Me.F4B5a.Size = New System.Drawing.Size(55, 17)
        Me.F4B5a.TabIndex = 124
        Me.F4B5a.Text = "  22,33 %"
        Me.F4B5a.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F4B5b
        '
        Me.F4B5b.AutoSize = True
        Me.F4B5b.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B5b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F4B5b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B5b.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B5b.Location = New System.Drawing.Point(169, 131)
        Me.F4B5b.MaximumSize = New System.Drawing.Size(65, 17)
        Me.F4B5b.MinimumSize = New System.Drawing.Size(55, 17)
        Me.F4B5b.Name = "F4B5b"
        Me.F4B5b.Size = New System.Drawing.Size(55, 17)
        Me.F4B5b.TabIndex = 125
        Me.F4B5b.Text = "  22,33 %"
        Me.F4B5b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F4B5c
        '
        Me.F4B5c.AutoSize = True
        Me.F4B5c.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B5c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F4B5c.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B5c.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B5c.Location = New System.Drawing.Point(230, 131)
        Me.F4B5c.MaximumSize = New System.Drawing.Size(65, 17)
        Me.F4B5c.MinimumSize = New System.Drawing.Size(55, 17)
        Me.F4B5c.Name = "F4B5c"
        Me.F4B5c.Size = New System.Drawing.Size(55, 17)
        Me.F4B5c.TabIndex = 126
        Me.F4B5c.Text = "  22,33 %"
        Me.F4B5c.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F4B5d
        '
        Me.F4B5d.AutoSize = True
        Me.F4B5d.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B5d.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F4B5d.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B5d.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B5d.Location = New System.Drawing.Point(291, 131)
        Me.F4B5d.MaximumSize = New System.Drawing.Size(65, 17)
        Me.F4B5d.MinimumSize = New System.Drawing.Size(55, 17)
        Me.F4B5d.Name = "F4B5d"
        Me.F4B5d.Size = New System.Drawing.Size(55, 17)
        Me.F4B5d.TabIndex = 127
        Me.F4B5d.Text = "  22,33 %"
        Me.F4B5d.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F4B6a
        '
        Me.F4B6a.AutoSize = True
        Me.F4B6a.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B6a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F4B6a.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B6a.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B6a.Location = New System.Drawing.Point(108, 156)
        Me.F4B6a.MaximumSize = New System.Drawing.Size(65, 17)
        Me.F4B6a.MinimumSize = New System.Drawing.Size(55, 17)
        Me.F4B6a.Name = "F4B6a"
        Me.F4B6a.Size = New System.Drawing.Size(55, 17)
        Me.F4B6a.TabIndex = 128
        Me.F4B6a.Text = "  22,33 %"
        Me.F4B6a.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F4B6b
        '
        Me.F4B6b.AutoSize = True
        Me.F4B6b.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B6b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F4B6b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B6b.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B6b.Location = New System.Drawing.Point(169, 156)
        Me.F4B6b.MaximumSize = New System.Drawing.Size(65, 17)
        Me.F4B6b.MinimumSize = New System.Drawing.Size(55, 17)
        Me.F4B6b.Name = "F4B6b"
        Me.F4B6b.Size = New System.Drawing.Size(55, 17)
        Me.F4B6b.TabIndex = 129
        Me.F4B6b.Text = "  22,33 %"
        Me.F4B6b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F4B6c
        '
        Me.F4B6c.AutoSize = True
        Me.F4B6c.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B6c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F4B6c.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B6c.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B6c.Location = New System.Drawing.Point(230, 156)
        Me.F4B6c.MaximumSize = New System.Drawing.Size(65, 17)
        Me.F4B6c.MinimumSize = New System.Drawing.Size(55, 17)
        Me.F4B6c.Name = "F4B6c"
        Me.F4B6c.Size = New System.Drawing.Size(55, 17)
        Me.F4B6c.TabIndex = 130
        Me.F4B6c.Text = "  22,33 %"
        Me.F4B6c.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F4B6d
        '
        Me.F4B6d.AutoSize = True
        Me.F4B6d.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B6d.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F4B6d.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B6d.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B6d.Location = New System.Drawing.Point(291, 156)
        Me.F4B6d.MaximumSize = New System.Drawing.Size(65, 17)
        Me.F4B6d.MinimumSize = New System.Drawing.Size(55, 17)
        Me.F4B6d.Name = "F4B6d"
        Me.F4B6d.Size = New System.Drawing.Size(55, 17)
        Me.F4B6d.TabIndex = 131
        Me.F4B6d.Text = "  22,33 %"
        Me.F4B6d.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F4B7a
        '
        Me.F4B7a.AutoSize = True
        Me.F4B7a.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B7a.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B7a.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B7a.Location = New System.Drawing.Point(108, 185)
        Me.F4B7a.MaximumSize = New System.Drawing.Size(65, 30)
        Me.F4B7a.MinimumSize = New System.Drawing.Size(55, 30)
        Me.F4B7a.Name = "F4B7a"
        Me.F4B7a.Size = New System.Drawing.Size(55, 30)
        Me.F4B7a.TabIndex = 132
        Me.F4B7a.Text = "up or" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "down"
        Me.F4B7a.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'F4B7b
        '
        Me.F4B7b.AutoSize = True
        Me.F4B7b.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B7b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B7b.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B7b.Location = New System.Drawing.Point(169, 185)
        Me.F4B7b.MaximumSize = New System.Drawing.Size(65, 30)
        Me.F4B7b.MinimumSize = New System.Drawing.Size(55, 30)
        Me.F4B7b.Name = "F4B7b"
        Me.F4B7b.Size = New System.Drawing.Size(55, 30)
        Me.F4B7b.TabIndex = 133
        Me.F4B7b.Text = "only up"
        Me.F4B7b.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'F4B7c
        '
        Me.F4B7c.AutoSize = True
        Me.F4B7c.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B7c.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B7c.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B7c.Location = New System.Drawing.Point(230, 185)
        Me.F4B7c.MaximumSize = New System.Drawing.Size(65, 30)
        Me.F4B7c.MinimumSize = New System.Drawing.Size(55, 30)
        Me.F4B7c.Name = "F4B7c"
        Me.F4B7c.Size = New System.Drawing.Size(55, 30)
        Me.F4B7c.TabIndex = 134
        Me.F4B7c.Text = "only down"
        Me.F4B7c.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'F4B7d
        '
        Me.F4B7d.AutoSize = True
        Me.F4B7d.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4B7d.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4B7d.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4B7d.Location = New System.Drawing.Point(293, 185)
        Me.F4B7d.MaximumSize = New System.Drawing.Size(65, 30)
        Me.F4B7d.MinimumSize = New System.Drawing.Size(55, 30)
        Me.F4B7d.Name = "F4B7d"
        Me.F4B7d.Size = New System.Drawing.Size(55, 30)
        Me.F4B7d.TabIndex = 135
        Me.F4B7d.Text = "up and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "down"
        Me.F4B7d.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'F4Bhl1
        '
        Me.F4Bhl1.AutoSize = True
        Me.F4Bhl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.F4Bhl1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F4Bhl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F4Bhl1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F4Bhl1.Image = My.Resources.Resources.F4BhlFbr
        Me.F4Bhl1.Location = New System.Drawing.Point(108, 179)
        Me.F4Bhl1.MaximumSize = New System.Drawing.Size(238, 3)
        Me.F4Bhl1.MinimumSize = New System.Drawing.Size(238, 3)
        Me.F4Bhl1.Name = "F4Bhl1"
        Me.F4Bhl1.Size = New System.Drawing.Size(238, 3)
        Me.F4Bhl1.TabIndex = 136
        Me.F4Bhl1.Text = "  "
        Me.F4Bhl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label1.Image = My.Resources.Resources.F4BhlFbr
        Me.Label1.Location = New System.Drawing.Point(108, 94)
        Me.Label1.MaximumSize = New System.Drawing.Size(238, 3)
        Me.Label1.MinimumSize = New System.Drawing.Size(238, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(238, 3)
        Me.Label1.TabIndex = 137
        Me.Label1.Text = "  "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Zllbl
        '
        Me.Zllbl.AutoSize = True
        Me.Zllbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Zllbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(9, Byte), Integer))
        Me.Zllbl.Location = New System.Drawing.Point(6, 4)
        Me.Zllbl.MaximumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.MinimumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.Name = "Zllbl"
        Me.Zllbl.Size = New System.Drawing.Size(12, 16)
        Me.Zllbl.TabIndex = 138
        Me.Zllbl.Text = "8"
        Me.Zllbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form4B
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.VolaForm4B
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(360, 230)
        Me.Controls.Add(Me.Zllbl)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.F4Bhl1)
        Me.Controls.Add(Me.F4B7d)
        Me.Controls.Add(Me.F4B7c)
        Me.Controls.Add(Me.F4B7b)
        Me.Controls.Add(Me.F4B7a)
        Me.Controls.Add(Me.F4B6d)
        Me.Controls.Add(Me.F4B6c)
        Me.Controls.Add(Me.F4B6b)
        Me.Controls.Add(Me.F4B6a)
        Me.Controls.Add(Me.F4B5d)
        Me.Controls.Add(Me.F4B5c)
        Me.Controls.Add(Me.F4B5b)
        Me.Controls.Add(Me.F4B5a)
        Me.Controls.Add(Me.F4B6)
        Me.Controls.Add(Me.F4B5)
        Me.Controls.Add(Me.F4B4d)
        Me.Controls.Add(Me.F4B4c)
        Me.Controls.Add(Me.F4B4b)
        Me.Controls.Add(Me.F4B4a)
        Me.Controls.Add(Me.F4B4)
        Me.Controls.Add(Me.F4B3a)
        Me.Controls.Add(Me.F4B2a)
        Me.Controls.Add(Me.F4B3)
        Me.Controls.Add(Me.F4B2)
        Me.Controls.Add(Me.F4B1)
        Me.Controls.Add(Me.F4BClose)
        Me.Controls.Add(Me.F4BMiniM)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(360, 230)
        Me.MinimumSize = New System.Drawing.Size(360, 230)
        Me.Name = "Form4B"
        Me.Text = "Hist.Prognose-Auswrtng."
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents THFSt4B As System.Windows.Forms.Timer
    Friend WithEvents F4BMiniM As System.Windows.Forms.Button
    Friend WithEvents F4BClose As System.Windows.Forms.Button
    Friend WithEvents F4B1 As System.Windows.Forms.Label
    Friend WithEvents F4B2 As System.Windows.Forms.Label
    Friend WithEvents F4B3 As System.Windows.Forms.Label
    Friend WithEvents F4B2a As System.Windows.Forms.Label
    Friend WithEvents F4B3a As System.Windows.Forms.Label
    Friend WithEvents F4B4 As System.Windows.Forms.Label
    Friend WithEvents F4B4a As System.Windows.Forms.Label
    Friend WithEvents F4B4b As System.Windows.Forms.Label
    Friend WithEvents F4B4c As System.Windows.Forms.Label
    Friend WithEvents F4B4d As System.Windows.Forms.Label
    Friend WithEvents F4B5 As System.Windows.Forms.Label
    Friend WithEvents F4B6 As System.Windows.Forms.Label
    Friend WithEvents F4B5a As System.Windows.Forms.Label
    Friend WithEvents F4B5b As System.Windows.Forms.Label
    Friend WithEvents F4B5c As System.Windows.Forms.Label
    Friend WithEvents F4B5d As System.Windows.Forms.Label
    Friend WithEvents F4B6a As System.Windows.Forms.Label
    Friend WithEvents F4B6b As System.Windows.Forms.Label
    Friend WithEvents F4B6c As System.Windows.Forms.Label
    Friend WithEvents F4B6d As System.Windows.Forms.Label
    Friend WithEvents F4B7a As System.Windows.Forms.Label
    Friend WithEvents F4B7b As System.Windows.Forms.Label
    Friend WithEvents F4B7c As System.Windows.Forms.Label
    Friend WithEvents F4B7d As System.Windows.Forms.Label
    Friend WithEvents F4Bhl1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Zllbl As System.Windows.Forms.Label
End Class
