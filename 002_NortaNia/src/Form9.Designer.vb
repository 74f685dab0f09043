<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form9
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form9))
        Me.CKSchliessen = New System.Windows.Forms.Button()
        Me.F9hlp = New System.Windows.Forms.CheckBox()
        Me.F9Akust = New System.Windows.Forms.CheckBox()
        Me.F9Trnz = New System.Windows.Forms.TextBox()
        Me.F9Trnz_Erkl = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CbAuslSpeed = New System.Windows.Forms.CheckBox()
        Me.InOpZllad = New System.Windows.Forms.CheckBox()
        Me.Mittelkurs = New System.Windows.Forms.RadioButton()
        Me.Marktkurs = New System.Windows.Forms.RadioButton()
        Me.APIUES = New System.Windows.Forms.Label()
        Me.F9Dok = New System.Windows.Forms.CheckBox()
        Me.THFSt = New System.Windows.Forms.Timer(Me.components)
        Me.F9ESprache = New System.Windows.Forms.Label()
        Me.Sprawcb = New System.Windows.Forms.ComboBox()
        Me.FTPAdresse = New System.Windows.Forms.TextBox()
        Me.LFTPAdresse = New System.Windows.Forms.Label()
        Me.LFTPPassword = New System.Windows.Forms.Label()
        Me.LFTPUsername = New System.Windows.Forms.Label()
        Me.FTPUsername = New System.Windows.Forms.TextBox()
        Me.FTPPassword = New System.Windows.Forms.TextBox()
        Me.LFTPFilename = New System.Windows.Forms.Label()
        Me.FTPFilename = New System.Windows.Forms.TextBox()
        Me.LFTPStoS = New System.Windows.Forms.CheckBox()
        Me.F9Zierde1 = New System.Windows.Forms.Label()
        Me.LFTPSstoS = New System.Windows.Forms.CheckBox()
        Me.F9Zierde0 = New System.Windows.Forms.Label()
        Me.HTTPAdresse = New System.Windows.Forms.TextBox()
        Me.LHTTPAdresse = New System.Windows.Forms.Label()
        Me.LHTTPFilename = New System.Windows.Forms.Label()
        Me.HTTPFilename = New System.Windows.Forms.TextBox()
        Me.LFTPSfitS = New System.Windows.Forms.CheckBox()
        Me.LHTTPUpld = New System.Windows.Forms.CheckBox()
        Me.Zllbl = New System.Windows.Forms.Label()
        Me.LBAiBi = New System.Windows.Forms.Label()
        Me.LBAibi1 = New System.Windows.Forms.Label()
        Me.CBUpdvbi = New System.Windows.Forms.CheckBox()
        Me.KdSpLg = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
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
        Me.CKSchliessen.Location = New System.Drawing.Point(550, 14)
        Me.CKSchliessen.MaximumSize = New System.Drawing.Size(30, 19)
        Me.CKSchliessen.MinimumSize = New System.Drawing.Size(30, 19)
        Me.CKSchliessen.Name = "CKSchliessen"
        Me.CKSchliessen.Size = New System.Drawing.Size(30, 19)
        Me.CKSchliessen.TabIndex = 7
        Me.CKSchliessen.TabStop = False
        Me.CKSchliessen.UseVisualStyleBackColor = False
        '
        'F9hlp
        '
        Me.F9hlp.AutoSize = True
        Me.F9hlp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.F9hlp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.F9hlp.Location = New System.Drawing.Point(44, 35)
        Me.F9hlp.Name = "F9hlp"
        Me.F9hlp.Size = New System.Drawing.Size(110, 17)
        Me.F9hlp.TabIndex = 8
        Me.F9hlp.Text = "   Help bei hoover"
        Me.F9hlp.UseVisualStyleBackColor = False
        '
        'F9Akust
        '
        Me.F9Akust.AutoSize = True
        Me.F9Akust.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.F9Akust.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.F9Akust.Location = New System.Drawing.Point(44, 55)
        Me.F9Akust.Name = "F9Akust"
        Me.F9Akust.Size = New System.Drawing.Size(112, 17)
        Me.F9Akust.TabIndex = 9
        Me.F9Akust.Text = "   Akust. Warnung"
        Me.F9Akust.UseVisualStyleBackColor = False
        '
        'F9Trnz
        '
        Me.F9Trnz.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.F9Trnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F9Trnz.ForeColor = System.Drawing.Color.MediumBlue
        Me.F9Trnz.Location = New System.Drawing.Point(44, 94)
        Me.F9Trnz.MaximumSize = New System.Drawing.Size(15, 20)
        Me.F9Trnz.MinimumSize = New System.Drawing.Size(15, 20)
        Me.F9Trnz.Name = "F9Trnz"
        Me.F9Trnz.Size = New System.Drawing.Size(15, 20)
        Me.F9Trnz.TabIndex = 10
        Me.F9Trnz.Text = "'"
        '
        'F9Trnz_Erkl
        '
        Me.F9Trnz_Erkl.AutoSize = True
        Me.F9Trnz_Erkl.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.F9Trnz_Erkl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.F9Trnz_Erkl.Location = New System.Drawing.Point(65, 97)
        Me.F9Trnz_Erkl.Name = "F9Trnz_Erkl"
        Me.F9Trnz_Erkl.Size = New System.Drawing.Size(111, 13)
        Me.F9Trnz_Erkl.TabIndex = 11
        Me.F9Trnz_Erkl.Text = "1000 er Trennzeichen"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.CbAuslSpeed)
        Me.Panel2.Controls.Add(Me.InOpZllad)
        Me.Panel2.Location = New System.Drawing.Point(282, 33)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(200, 60)
        Me.Panel2.TabIndex = 13
        '
        'CbAuslSpeed
        '
        Me.CbAuslSpeed.AutoSize = True
        Me.CbAuslSpeed.ForeColor = System.Drawing.Color.White
        Me.CbAuslSpeed.Location = New System.Drawing.Point(3, 35)
        Me.CbAuslSpeed.Name = "CbAuslSpeed"
        Me.CbAuslSpeed.Size = New System.Drawing.Size(134, 17)
        Me.CbAuslSpeed.TabIndex = 15
        Me.CbAuslSpeed.Text = "Auslenkung highspeed"
        Me.CbAuslSpeed.UseVisualStyleBackColor = True
        '
        'InOpZllad
        '
        Me.InOpZllad.AutoSize = True
        Me.InOpZllad.BackColor = System.Drawing.Color.Transparent
        Me.InOpZllad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.InOpZllad.Location = New System.Drawing.Point(4, 1)
        Me.InOpZllad.Name = "InOpZllad"
        Me.InOpZllad.Size = New System.Drawing.Size(72, 17)
        Me.InOpZllad.TabIndex = 14
        Me.InOpZllad.Text = "InOpZllad"
        Me.InOpZllad.UseVisualStyleBackColor = False
        '
        'Mittelkurs
        '
        Me.Mittelkurs.AutoSize = True
        Me.Mittelkurs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Mittelkurs.Location = New System.Drawing.Point(43, 193)
        Me.Mittelkurs.Name = "Mittelkurs"
        Me.Mittelkurs.Size = New System.Drawing.Size(133, 17)
        Me.Mittelkurs.TabIndex = 1
        Me.Mittelkurs.TabStop = True
        Me.Mittelkurs.Text = "Auslenkung highspeed"
        Me.Mittelkurs.UseVisualStyleBackColor = True
        Me.Mittelkurs.Visible = False
        '
        'Marktkurs
        '
        Me.Marktkurs.AutoSize = True
        Me.Marktkurs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Marktkurs.Location = New System.Drawing.Point(43, 216)
        Me.Marktkurs.Name = "Marktkurs"
        Me.Marktkurs.Size = New System.Drawing.Size(90, 17)
        Me.Marktkurs.TabIndex = 0
        Me.Marktkurs.TabStop = True
        Me.Marktkurs.Text = "RadioButton5"
        Me.Marktkurs.UseVisualStyleBackColor = True
        Me.Marktkurs.Visible = False
        '
        'APIUES
        '
        Me.APIUES.AutoSize = True
        Me.APIUES.BackColor = System.Drawing.Color.Transparent
        Me.APIUES.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.APIUES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.APIUES.Location = New System.Drawing.Point(313, 17)
        Me.APIUES.Name = "APIUES"
        Me.APIUES.Size = New System.Drawing.Size(45, 13)
        Me.APIUES.TabIndex = 15
        Me.APIUES.Text = "Label1"
        '
        'F9Dok
        '
        Me.F9Dok.AutoSize = True
        Me.F9Dok.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.F9Dok.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.F9Dok.Location = New System.Drawing.Point(44, 75)
        Me.F9Dok.Name = "F9Dok"
        Me.F9Dok.Size = New System.Drawing.Size(152, 17)
        Me.F9Dok.TabIndex = 16
        Me.F9Dok.Text = "   Dokumentationsmeldung"
        Me.F9Dok.UseVisualStyleBackColor = False
        '
        'THFSt
        '
        '
        'F9ESprache
        '
        Me.F9ESprache.AutoSize = True
        Me.F9ESprache.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.F9ESprache.ForeColor = System.Drawing.Color.White
        Me.F9ESprache.Location = New System.Drawing.Point(42, 130)
        Me.F9ESprache.MaximumSize = New System.Drawing.Size(100, 13)
        Me.F9ESprache.MinimumSize = New System.Drawing.Size(100, 13)
        Me.F9ESprache.Name = "F9ESprache"
        Me.F9ESprache.Size = New System.Drawing.Size(100, 13)
        Me.F9ESprache.TabIndex = 17
        Me.F9ESprache.Text = "Sprachauswahl:"
        Me.F9ESprache.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Sprawcb
        '
        Me.Sprawcb.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.Sprawcb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Sprawcb.FormattingEnabled = True
        Me.Sprawcb.Items.AddRange(New Object() {" 1 - deutsch", " 2 - english", " 3 - español", " 4 - português", " 5 - français", " 6 - italiano"})
        Me.Sprawcb.Location = New System.Drawing.Point(44, 148)
        Me.Sprawcb.MaximumSize = New System.Drawing.Size(104, 0)
        Me.Sprawcb.MinimumSize = New System.Drawing.Size(104, 0)
        Me.Sprawcb.Name = "Sprawcb"
        Me.Sprawcb.Size = New System.Drawing.Size(104, 21)
        Me.Sprawcb.TabIndex = 18
        Me.Sprawcb.Text = " 1 - deutsch"
        '
        'FTPAdresse
        '
        Me.FTPAdresse.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.FTPAdresse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.FTPAdresse.Location = New System.Drawing.Point(44, 455)
        Me.FTPAdresse.MaximumSize = New System.Drawing.Size(446, 20)
        Me.FTPAdresse.MinimumSize = New System.Drawing.Size(446, 20)
        Me.FTPAdresse.Name = "FTPAdresse"
        Me.FTPAdresse.Size = New System.Drawing.Size(446, 20)
        Me.FTPAdresse.TabIndex = 19
        Me.FTPAdresse.Text = "ftp://ftp.xxx.com/www.xxx.com/"
        '
        'LFTPAdresse
        '
        Me.LFTPAdresse.AutoSize = True
        Me.LFTPAdresse.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.LFTPAdresse.Location = New System.Drawing.Point(44, 438)
        Me.LFTPAdresse.MaximumSize = New System.Drawing.Size(150, 13)
        Me.LFTPAdresse.MinimumSize = New System.Drawing.Size(150, 13)
        Me.LFTPAdresse.Name = "LFTPAdresse"
        Me.LFTPAdresse.Size = New System.Drawing.Size(150, 13)
        Me.LFTPAdresse.TabIndex = 20
        Me.LFTPAdresse.Text = "FTP Host Address:"
        '
        'LFTPPassword
        '
        Me.LFTPPassword.AutoSize = True
        Me.LFTPPassword.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.LFTPPassword.Location = New System.Drawing.Point(44, 415)
        Me.LFTPPassword.MaximumSize = New System.Drawing.Size(65, 13)
        Me.LFTPPassword.MinimumSize = New System.Drawing.Size(65, 13)
        Me.LFTPPassword.Name = "LFTPPassword"
        Me.LFTPPassword.Size = New System.Drawing.Size(65, 13)
        Me.LFTPPassword.TabIndex = 21
        Me.LFTPPassword.Text = "Password:"
        '
        'LFTPUsername
        '
        Me.LFTPUsername.AutoSize = True
        Me.LFTPUsername.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.LFTPUsername.Location = New System.Drawing.Point(44, 390)
        Me.LFTPUsername.MaximumSize = New System.Drawing.Size(65, 13)
        Me.LFTPUsername.MinimumSize = New System.Drawing.Size(65, 13)
        Me.LFTPUsername.Name = "LFTPUsername"
        Me.LFTPUsername.Size = New System.Drawing.Size(65, 13)
        Me.LFTPUsername.TabIndex = 22
        Me.LFTPUsername.Text = "Username:"
        '
        'FTPUsername
        '
        Me.FTPUsername.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.FTPUsername.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.FTPUsername.Location = New System.Drawing.Point(112, 385)
        Me.FTPUsername.MaximumSize = New System.Drawing.Size(70, 20)
        Me.FTPUsername.MinimumSize = New System.Drawing.Size(70, 20)
        Me.FTPUsername.Name = "FTPUsername"
        Me.FTPUsername.Size = New System.Drawing.Size(70, 20)
        Me.FTPUsername.TabIndex = 23
        Me.FTPUsername.Text = "xxxxxxxx"
        Me.FTPUsername.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FTPPassword
        '
        Me.FTPPassword.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.FTPPassword.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.FTPPassword.Location = New System.Drawing.Point(112, 410)
        Me.FTPPassword.MaximumSize = New System.Drawing.Size(70, 4)
        Me.FTPPassword.MinimumSize = New System.Drawing.Size(70, 4)
        Me.FTPPassword.Name = "FTPPassword"
        Me.FTPPassword.Size = New System.Drawing.Size(70, 20)
        Me.FTPPassword.TabIndex = 24
        Me.FTPPassword.Text = "xxxxxxxx"
        Me.FTPPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FTPPassword.UseSystemPasswordChar = True
        '
        'LFTPFilename
        '
        Me.LFTPFilename.AutoSize = True
        Me.LFTPFilename.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.LFTPFilename.Location = New System.Drawing.Point(352, 390)
        Me.LFTPFilename.MaximumSize = New System.Drawing.Size(65, 13)
        Me.LFTPFilename.MinimumSize = New System.Drawing.Size(65, 13)
        Me.LFTPFilename.Name = "LFTPFilename"
        Me.LFTPFilename.Size = New System.Drawing.Size(65, 13)
        Me.LFTPFilename.TabIndex = 25
        Me.LFTPFilename.Text = "Filename:"
        '
        'FTPFilename
        '
        Me.FTPFilename.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.FTPFilename.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.FTPFilename.Location = New System.Drawing.Point(420, 385)
        Me.FTPFilename.MaximumSize = New System.Drawing.Size(70, 20)
        Me.FTPFilename.MinimumSize = New System.Drawing.Size(70, 20)
        Me.FTPFilename.Name = "FTPFilename"
        Me.FTPFilename.Size = New System.Drawing.Size(70, 20)
        Me.FTPFilename.TabIndex = 26
        Me.FTPFilename.Text = "test"
        Me.FTPFilename.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LFTPStoS
        '
        Me.LFTPStoS.AutoSize = True
        Me.LFTPStoS.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.LFTPStoS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LFTPStoS.Location = New System.Drawing.Point(227, 390)
        Me.LFTPStoS.MaximumSize = New System.Drawing.Size(95, 17)
        Me.LFTPStoS.MinimumSize = New System.Drawing.Size(95, 17)
        Me.LFTPStoS.Name = "LFTPStoS"
        Me.LFTPStoS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LFTPStoS.Size = New System.Drawing.Size(95, 17)
        Me.LFTPStoS.TabIndex = 27
        Me.LFTPStoS.Text = "Send to server"
        Me.LFTPStoS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LFTPStoS.UseVisualStyleBackColor = False
        '
        'F9Zierde1
        '
        Me.F9Zierde1.AutoSize = True
        Me.F9Zierde1.BackColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(1, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.F9Zierde1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F9Zierde1.Location = New System.Drawing.Point(44, 347)
        Me.F9Zierde1.MaximumSize = New System.Drawing.Size(500, 3)
        Me.F9Zierde1.MinimumSize = New System.Drawing.Size(500, 3)
        Me.F9Zierde1.Name = "F9Zierde1"
        Me.F9Zierde1.Size = New System.Drawing.Size(500, 3)
        Me.F9Zierde1.TabIndex = 28
        '
        'LFTPSstoS
        '
        Me.LFTPSstoS.AutoSize = True
        Me.LFTPSstoS.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.LFTPSstoS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LFTPSstoS.Location = New System.Drawing.Point(227, 415)
        Me.LFTPSstoS.MaximumSize = New System.Drawing.Size(95, 17)
        Me.LFTPSstoS.MinimumSize = New System.Drawing.Size(95, 17)
        Me.LFTPSstoS.Name = "LFTPSstoS"
        Me.LFTPSstoS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LFTPSstoS.Size = New System.Drawing.Size(95, 17)
        Me.LFTPSstoS.TabIndex = 29
        Me.LFTPSstoS.Text = "Send strategy"
        Me.LFTPSstoS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LFTPSstoS.UseVisualStyleBackColor = False
        Me.LFTPSstoS.Visible = False
        '
        'F9Zierde0
        '
        Me.F9Zierde0.AutoSize = True
        Me.F9Zierde0.BackColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(1, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.F9Zierde0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F9Zierde0.Location = New System.Drawing.Point(44, 282)
        Me.F9Zierde0.MaximumSize = New System.Drawing.Size(500, 3)
        Me.F9Zierde0.MinimumSize = New System.Drawing.Size(500, 3)
        Me.F9Zierde0.Name = "F9Zierde0"
        Me.F9Zierde0.Size = New System.Drawing.Size(500, 3)
        Me.F9Zierde0.TabIndex = 30
        '
        'HTTPAdresse
        '
        Me.HTTPAdresse.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.HTTPAdresse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.HTTPAdresse.Location = New System.Drawing.Point(44, 315)
        Me.HTTPAdresse.MaximumSize = New System.Drawing.Size(446, 20)
        Me.HTTPAdresse.MinimumSize = New System.Drawing.Size(446, 20)
        Me.HTTPAdresse.Name = "HTTPAdresse"
        Me.HTTPAdresse.Size = New System.Drawing.Size(446, 20)
        Me.HTTPAdresse.TabIndex = 31
        Me.HTTPAdresse.Text = "http://www.xxx.com/"
        '
        'LHTTPAdresse
        '
        Me.LHTTPAdresse.AutoSize = True
        Me.LHTTPAdresse.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.LHTTPAdresse.Location = New System.Drawing.Point(44, 297)
        Me.LHTTPAdresse.MaximumSize = New System.Drawing.Size(160, 13)
        Me.LHTTPAdresse.MinimumSize = New System.Drawing.Size(160, 13)
        Me.LHTTPAdresse.Name = "LHTTPAdresse"
        Me.LHTTPAdresse.Size = New System.Drawing.Size(160, 13)
        Me.LHTTPAdresse.TabIndex = 32
        Me.LHTTPAdresse.Text = "Download:    HTTP Address:"
        '
        'LHTTPFilename
        '
        Me.LHTTPFilename.AutoSize = True
        Me.LHTTPFilename.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.LHTTPFilename.Location = New System.Drawing.Point(330, 297)
        Me.LHTTPFilename.MaximumSize = New System.Drawing.Size(65, 13)
        Me.LHTTPFilename.MinimumSize = New System.Drawing.Size(65, 13)
        Me.LHTTPFilename.Name = "LHTTPFilename"
        Me.LHTTPFilename.Size = New System.Drawing.Size(65, 13)
        Me.LHTTPFilename.TabIndex = 33
        Me.LHTTPFilename.Text = "Filename:"
        '
        'HTTPFilename
        '
        Me.HTTPFilename.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.HTTPFilename.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.HTTPFilename.Location = New System.Drawing.Point(395, 292)
        Me.HTTPFilename.MaximumSize = New System.Drawing.Size(95, 20)
        Me.HTTPFilename.MinimumSize = New System.Drawing.Size(95, 20)
        Me.HTTPFilename.Name = "HTTPFilename"
        Me.HTTPFilename.Size = New System.Drawing.Size(95, 20)
        Me.HTTPFilename.TabIndex = 34
        Me.HTTPFilename.Text = "test"
        Me.HTTPFilename.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LFTPSfitS
        '
        Me.LFTPSfitS.AutoSize = True
        Me.LFTPSfitS.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.LFTPSfitS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LFTPSfitS.Location = New System.Drawing.Point(348, 415)
        Me.LFTPSfitS.MaximumSize = New System.Drawing.Size(85, 17)
        Me.LFTPSfitS.MinimumSize = New System.Drawing.Size(85, 17)
        Me.LFTPSfitS.Name = "LFTPSfitS"
        Me.LFTPSfitS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LFTPSfitS.Size = New System.Drawing.Size(85, 17)
        Me.LFTPSfitS.TabIndex = 35
        Me.LFTPSfitS.Text = "Send image"
        Me.LFTPSfitS.UseVisualStyleBackColor = False
        Me.LFTPSfitS.Visible = False
        '
        'LHTTPUpld
        '
        Me.LHTTPUpld.AutoSize = True
        Me.LHTTPUpld.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.LHTTPUpld.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LHTTPUpld.Location = New System.Drawing.Point(44, 361)
        Me.LHTTPUpld.MaximumSize = New System.Drawing.Size(148, 17)
        Me.LHTTPUpld.MinimumSize = New System.Drawing.Size(148, 17)
        Me.LHTTPUpld.Name = "LHTTPUpld"
        Me.LHTTPUpld.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LHTTPUpld.Size = New System.Drawing.Size(148, 17)
        Me.LHTTPUpld.TabIndex = 36
        Me.LHTTPUpld.Text = "Upload:     via HTTP"
        Me.LHTTPUpld.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LHTTPUpld.UseVisualStyleBackColor = False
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
        'LBAiBi
        '
        Me.LBAiBi.AutoSize = True
        Me.LBAiBi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LBAiBi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.LBAiBi.Location = New System.Drawing.Point(308, 100)
        Me.LBAiBi.MaximumSize = New System.Drawing.Size(200, 60)
        Me.LBAiBi.MinimumSize = New System.Drawing.Size(200, 60)
        Me.LBAiBi.Name = "LBAiBi"
        Me.LBAiBi.Size = New System.Drawing.Size(200, 60)
        Me.LBAiBi.TabIndex = 124
        Me.LBAiBi.Text = "Berechnungsmethode amerik." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Put Optionen ohne Dividende" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A  alternati" &
    "ves Modell" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "B  Binomialmodell "
        '
        'LBAibi1
        '
        Me.LBAibi1.AutoSize = True
        Me.LBAibi1.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.LBAibi1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBAibi1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.LBAibi1.Location = New System.Drawing.Point(287, 102)
        Me.LBAibi1.MaximumSize = New System.Drawing.Size(16, 16)
        Me.LBAibi1.MinimumSize = New System.Drawing.Size(16, 16)
        Me.LBAibi1.Name = "LBAibi1"
        Me.LBAibi1.Size = New System.Drawing.Size(16, 16)
        Me.LBAibi1.TabIndex = 126
        Me.LBAibi1.Text = "A"
        Me.LBAibi1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CBUpdvbi
        '
        Me.CBUpdvbi.AutoSize = True
        Me.CBUpdvbi.BackColor = System.Drawing.Color.Transparent
        Me.CBUpdvbi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.CBUpdvbi.Location = New System.Drawing.Point(287, 162)
        Me.CBUpdvbi.Name = "CBUpdvbi"
        Me.CBUpdvbi.Size = New System.Drawing.Size(82, 17)
        Me.CBUpdvbi.TabIndex = 127
        Me.CBUpdvbi.Text = "Externe API"
        Me.CBUpdvbi.UseVisualStyleBackColor = False
        '
        'KdSpLg
        '
        Me.KdSpLg.AutoSize = True
        Me.KdSpLg.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.KdSpLg.Image = My.Resources.Resources.LOGOLYNXd
        Me.KdSpLg.Location = New System.Drawing.Point(517, 455)
        Me.KdSpLg.MaximumSize = New System.Drawing.Size(51, 20)
        Me.KdSpLg.MinimumSize = New System.Drawing.Size(51, 20)
        Me.KdSpLg.Name = "KdSpLg"
        Me.KdSpLg.Size = New System.Drawing.Size(51, 20)
        Me.KdSpLg.TabIndex = 128
        '
        'Form9
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.BackgroundImage = My.Resources.Resources.Form9Back
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(600, 500)
        Me.Controls.Add(Me.Marktkurs)
        Me.Controls.Add(Me.Mittelkurs)
        Me.Controls.Add(Me.KdSpLg)
        Me.Controls.Add(Me.CBUpdvbi)
        Me.Controls.Add(Me.LBAibi1)
        Me.Controls.Add(Me.LBAiBi)
        Me.Controls.Add(Me.Zllbl)
        Me.Controls.Add(Me.LHTTPUpld)
        Me.Controls.Add(Me.LFTPSfitS)
        Me.Controls.Add(Me.HTTPFilename)
        Me.Controls.Add(Me.LHTTPFilename)
        Me.Controls.Add(Me.LHTTPAdresse)
        Me.Controls.Add(Me.HTTPAdresse)
        Me.Controls.Add(Me.F9Zierde0)
        Me.Controls.Add(Me.LFTPSstoS)
        Me.Controls.Add(Me.F9Zierde1)
        Me.Controls.Add(Me.LFTPStoS)
        Me.Controls.Add(Me.FTPFilename)
        Me.Controls.Add(Me.LFTPFilename)
        Me.Controls.Add(Me.FTPPassword)
        Me.Controls.Add(Me.FTPUsername)
        Me.Controls.Add(Me.LFTPUsername)
        Me.Controls.Add(Me.LFTPPassword)
        Me.Controls.Add(Me.LFTPAdresse)
        Me.Controls.Add(Me.FTPAdresse)
        Me.Controls.Add(Me.Sprawcb)
        Me.Controls.Add(Me.F9ESprache)
        Me.Controls.Add(Me.F9Dok)
        Me.Controls.Add(Me.APIUES)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.F9Trnz_Erkl)
        Me.Controls.Add(Me.F9Trnz)
        Me.Controls.Add(Me.F9Akust)
        Me.Controls.Add(Me.F9hlp)
        Me.Controls.Add(Me.CKSchliessen)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(600, 500)
        Me.MinimumSize = New System.Drawing.Size(600, 500)
        Me.Name = "Form9"
        Me.Text = "Einstellungen"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CKSchliessen As System.Windows.Forms.Button
    Friend WithEvents F9hlp As System.Windows.Forms.CheckBox
    Friend WithEvents F9Akust As System.Windows.Forms.CheckBox
    Friend WithEvents F9Trnz As System.Windows.Forms.TextBox
    Friend WithEvents F9Trnz_Erkl As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Marktkurs As System.Windows.Forms.RadioButton
    Friend WithEvents InOpZllad As System.Windows.Forms.CheckBox
    Friend WithEvents APIUES As System.Windows.Forms.Label
    Friend WithEvents F9Dok As System.Windows.Forms.CheckBox
    Friend WithEvents THFSt As System.Windows.Forms.Timer
    Friend WithEvents F9ESprache As System.Windows.Forms.Label
    Friend WithEvents Sprawcb As System.Windows.Forms.ComboBox
    Friend WithEvents FTPAdresse As System.Windows.Forms.TextBox
    Friend WithEvents LFTPAdresse As System.Windows.Forms.Label
    Friend WithEvents LFTPPassword As System.Windows.Forms.Label
    Friend WithEvents LFTPUsername As System.Windows.Forms.Label
    Friend WithEvents FTPUsername As System.Windows.Forms.TextBox
    Friend WithEvents FTPPassword As System.Windows.Forms.TextBox
    Friend WithEvents LFTPFilename As System.Windows.Forms.Label
    Friend WithEvents FTPFilename As System.Windows.Forms.TextBox
    Friend WithEvents LFTPStoS As System.Windows.Forms.CheckBox
    Friend WithEvents F9Zierde1 As System.Windows.Forms.Label
    Friend WithEvents LFTPSstoS As System.Windows.Forms.CheckBox
    Friend WithEvents F9Zierde0 As System.Windows.Forms.Label
    Friend WithEvents HTTPAdresse As System.Windows.Forms.TextBox
    Friend WithEvents LHTTPAdresse As System.Windows.Forms.Label
    Friend WithEvents LHTTPFilename As System.Windows.Forms.Label
    Friend WithEvents HTTPFilename As System.Windows.Forms.TextBox
    Friend WithEvents LFTPSfitS As System.Windows.Forms.CheckBox
    Friend WithEvents LHTTPUpld As System.Windows.Forms.CheckBox
    Friend WithEvents Zllbl As System.Windows.Forms.Label
    Friend WithEvents LBAiBi As System.Windows.Forms.Label
    Friend WithEvents LBAibi1 As System.Windows.Forms.Label
    Friend WithEvents CBUpdvbi As System.Windows.Forms.CheckBox
    Friend WithEvents KdSpLg As System.Windows.Forms.Label
    Friend WithEvents Mittelkurs As System.Windows.Forms.RadioButton
    Friend WithEvents CbAuslSpeed As System.Windows.Forms.CheckBox

End Class
