<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAuswahl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAuswahl))
        Me.lstHandelstag = New System.Windows.Forms.ListBox()
        Me.lstBörse = New System.Windows.Forms.ListBox()
        Me.lstBasiswert = New System.Windows.Forms.ListBox()
        Me.lblBoerse = New System.Windows.Forms.Label()
        Me.lblHandelstag = New System.Windows.Forms.Label()
        Me.lblBasiswert = New System.Windows.Forms.Label()
        Me.CKSchliessen = New System.Windows.Forms.Button()
        Me.THFSt2 = New System.Windows.Forms.Timer(Me.components)
        Me.Zllbl = New System.Windows.Forms.Label()
        Me.F2LSymb = New System.Windows.Forms.Label()
        Me.F2LISIN = New System.Windows.Forms.Label()
        Me.InfoDet = New System.Windows.Forms.Label()
        Me.TLFilter = New System.Windows.Forms.TextBox()
        Me.LFilter = New System.Windows.Forms.Label()
        Me.LMAsw = New System.Windows.Forms.Label()
        Me.LTrnsfm = New System.Windows.Forms.Label()
        Me.LEAOpt = New System.Windows.Forms.Label()
        Me.LAnzEO = New System.Windows.Forms.Label()
        Me.LAnzAO = New System.Windows.Forms.Label()
        Me.LAnzF = New System.Windows.Forms.Label()
        Me.LHelpMa = New System.Windows.Forms.Label()
        Me.LUdl = New System.Windows.Forms.Label()
        Me.LDiv = New System.Windows.Forms.Label()
        Me.LDivpa = New System.Windows.Forms.Label()
        Me.LDivT = New System.Windows.Forms.Label()
        Me.lstIVAnzg1 = New System.Windows.Forms.RichTextBox()
        Me.F2LbDatI = New System.Windows.Forms.Label()
        Me.F2TbDatI = New System.Windows.Forms.TextBox()
        Me.F2Lbhvd = New System.Windows.Forms.Label()
        Me.F2Tbdays = New System.Windows.Forms.TextBox()
        Me.F2Lbahv = New System.Windows.Forms.Label()
        Me.F2Lbshv = New System.Windows.Forms.Label()
        Me.F2LbhvErg = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lstHandelstag
        '
        Me.lstHandelstag.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lstHandelstag.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstHandelstag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstHandelstag.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.lstHandelstag.FormattingEnabled = True
        Me.lstHandelstag.ItemHeight = 15
        Me.lstHandelstag.Location = New System.Drawing.Point(115, 48)
        Me.lstHandelstag.MaximumSize = New System.Drawing.Size(104, 400)
        Me.lstHandelstag.MinimumSize = New System.Drawing.Size(104, 390)
        Me.lstHandelstag.Name = "lstHandelstag"
        Me.lstHandelstag.Size = New System.Drawing.Size(104, 390)
        Me.lstHandelstag.TabIndex = 0
        '
        'lstBörse
        '
        Me.lstBörse.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lstBörse.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstBörse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstBörse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.lstBörse.FormattingEnabled = True
        Me.lstBörse.ItemHeight = 15
        Me.lstBörse.Location = New System.Drawing.Point(25, 48)
        Me.lstBörse.MaximumSize = New System.Drawing.Size(72, 154)
        Me.lstBörse.MinimumSize = New System.Drawing.Size(72, 154)
        Me.lstBörse.Name = "lstBörse"
        Me.lstBörse.Size = New System.Drawing.Size(72, 150)
        Me.lstBörse.TabIndex = 1
        '
        'lstBasiswert
        '
        Me.lstBasiswert.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lstBasiswert.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstBasiswert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstBasiswert.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.lstBasiswert.FormattingEnabled = True
        Me.lstBasiswert.ItemHeight = 15
        Me.lstBasiswert.Location = New System.Drawing.Point(237, 48)
        Me.lstBasiswert.MaximumSize = New System.Drawing.Size(100, 400)
        Me.lstBasiswert.MinimumSize = New System.Drawing.Size(100, 390)
        Me.lstBasiswert.Name = "lstBasiswert"
        Me.lstBasiswert.Size = New System.Drawing.Size(100, 390)
        Me.lstBasiswert.TabIndex = 2
        '
        'lblBoerse
        '
        Me.lblBoerse.AutoSize = True
        Me.lblBoerse.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.lblBoerse.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBoerse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.lblBoerse.Location = New System.Drawing.Point(25, 26)
        Me.lblBoerse.MaximumSize = New System.Drawing.Size(72, 15)
        Me.lblBoerse.MinimumSize = New System.Drawing.Size(72, 15)
        Me.lblBoerse.Name = "lblBoerse"
        Me.lblBoerse.Size = New System.Drawing.Size(72, 15)
        Me.lblBoerse.TabIndex = 3
        Me.lblBoerse.Text = "Börse"
        Me.lblBoerse.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHandelstag
        '
        Me.lblHandelstag.AutoSize = True
        Me.lblHandelstag.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.lblHandelstag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHandelstag.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.lblHandelstag.Location = New System.Drawing.Point(123, 26)
        Me.lblHandelstag.MaximumSize = New System.Drawing.Size(88, 15)
        Me.lblHandelstag.MinimumSize = New System.Drawing.Size(88, 15)
        Me.lblHandelstag.Name = "lblHandelstag"
        Me.lblHandelstag.Size = New System.Drawing.Size(88, 15)
        Me.lblHandelstag.TabIndex = 4
        Me.lblHandelstag.Text = "Handelstag"
        Me.lblHandelstag.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBasiswert
        '
        Me.lblBasiswert.AutoSize = True
        Me.lblBasiswert.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.lblBasiswert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBasiswert.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.lblBasiswert.Location = New System.Drawing.Point(237, 26)
        Me.lblBasiswert.MaximumSize = New System.Drawing.Size(100, 15)
        Me.lblBasiswert.MinimumSize = New System.Drawing.Size(100, 15)
        Me.lblBasiswert.Name = "lblBasiswert"
        Me.lblBasiswert.Size = New System.Drawing.Size(100, 15)
        Me.lblBasiswert.TabIndex = 5
        Me.lblBasiswert.Text = "Basiswert"
        Me.lblBasiswert.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CKSchliessen
        '
        Me.CKSchliessen.BackColor = System.Drawing.Color.Transparent
        Me.CKSchliessen.BackgroundImage = My.Resources.Resources.C2
        Me.CKSchliessen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKSchliessen.Cursor = System.Windows.Forms.Cursors.Default
        Me.CKSchliessen.FlatAppearance.BorderColor = System.Drawing.Color.RoyalBlue
        Me.CKSchliessen.FlatAppearance.BorderSize = 0
        Me.CKSchliessen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.CKSchliessen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.CKSchliessen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKSchliessen.Location = New System.Drawing.Point(481, 10)
        Me.CKSchliessen.MaximumSize = New System.Drawing.Size(30, 12)
        Me.CKSchliessen.MinimumSize = New System.Drawing.Size(30, 12)
        Me.CKSchliessen.Name = "CKSchliessen"
        Me.CKSchliessen.Size = New System.Drawing.Size(30, 12)
        Me.CKSchliessen.TabIndex = 6
        Me.CKSchliessen.TabStop = False
        Me.CKSchliessen.UseVisualStyleBackColor = False
        '
        'Zllbl
        '
        Me.Zllbl.AutoSize = True
        Me.Zllbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Zllbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(9, Byte), Integer))
        Me.Zllbl.Location = New System.Drawing.Point(6, 6)
        Me.Zllbl.MaximumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.MinimumSize = New System.Drawing.Size(12, 16)
        Me.Zllbl.Name = "Zllbl"
        Me.Zllbl.Size = New System.Drawing.Size(12, 16)
        Me.Zllbl.TabIndex = 120
        Me.Zllbl.Text = "8"
        Me.Zllbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F2LSymb
        '
        Me.F2LSymb.AutoSize = True
        Me.F2LSymb.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.F2LSymb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F2LSymb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F2LSymb.Location = New System.Drawing.Point(237, 454)
        Me.F2LSymb.MaximumSize = New System.Drawing.Size(100, 18)
        Me.F2LSymb.MinimumSize = New System.Drawing.Size(100, 18)
        Me.F2LSymb.Name = "F2LSymb"
        Me.F2LSymb.Size = New System.Drawing.Size(100, 18)
        Me.F2LSymb.TabIndex = 121
        Me.F2LSymb.Text = "DE  BMW"
        Me.F2LSymb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'F2LISIN
        '
        Me.F2LISIN.AutoSize = True
        Me.F2LISIN.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.F2LISIN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F2LISIN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F2LISIN.Location = New System.Drawing.Point(237, 484)
        Me.F2LISIN.MaximumSize = New System.Drawing.Size(100, 18)
        Me.F2LISIN.MinimumSize = New System.Drawing.Size(100, 18)
        Me.F2LISIN.Name = "F2LISIN"
        Me.F2LISIN.Size = New System.Drawing.Size(100, 18)
        Me.F2LISIN.TabIndex = 122
        Me.F2LISIN.Text = "DE000A1EWWW0"
        Me.F2LISIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoDet
        '
        Me.InfoDet.AutoSize = True
        Me.InfoDet.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.InfoDet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.InfoDet.Location = New System.Drawing.Point(25, 454)
        Me.InfoDet.MaximumSize = New System.Drawing.Size(186, 48)
        Me.InfoDet.MinimumSize = New System.Drawing.Size(186, 48)
        Me.InfoDet.Name = "InfoDet"
        Me.InfoDet.Size = New System.Drawing.Size(186, 48)
        Me.InfoDet.TabIndex = 123
        Me.InfoDet.Text = "Deutscher Aktienindex"
        Me.InfoDet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TLFilter
        '
        Me.TLFilter.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TLFilter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.TLFilter.Location = New System.Drawing.Point(25, 421)
        Me.TLFilter.MaximumSize = New System.Drawing.Size(72, 18)
        Me.TLFilter.MinimumSize = New System.Drawing.Size(72, 18)
        Me.TLFilter.Name = "TLFilter"
        Me.TLFilter.Size = New System.Drawing.Size(72, 20)
        Me.TLFilter.TabIndex = 124
        Me.TLFilter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LFilter
        '
        Me.LFilter.AutoSize = True
        Me.LFilter.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.LFilter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFilter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LFilter.Location = New System.Drawing.Point(20, 404)
        Me.LFilter.MaximumSize = New System.Drawing.Size(82, 15)
        Me.LFilter.MinimumSize = New System.Drawing.Size(82, 15)
        Me.LFilter.Name = "LFilter"
        Me.LFilter.Size = New System.Drawing.Size(82, 15)
        Me.LFilter.TabIndex = 125
        Me.LFilter.Text = "Filter"
        Me.LFilter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LMAsw
        '
        Me.LMAsw.AutoSize = True
        Me.LMAsw.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LMAsw.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LMAsw.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LMAsw.Location = New System.Drawing.Point(25, 210)
        Me.LMAsw.MaximumSize = New System.Drawing.Size(72, 54)
        Me.LMAsw.MinimumSize = New System.Drawing.Size(72, 54)
        Me.LMAsw.Name = "LMAsw"
        Me.LMAsw.Size = New System.Drawing.Size(72, 54)
        Me.LMAsw.TabIndex = 127
        Me.LMAsw.Text = "  EUREX 1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  28.12.2012" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  DE DAX"
        Me.LMAsw.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LTrnsfm
        '
        Me.LTrnsfm.AutoSize = True
        Me.LTrnsfm.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LTrnsfm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTrnsfm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LTrnsfm.Location = New System.Drawing.Point(20, 270)
        Me.LTrnsfm.MaximumSize = New System.Drawing.Size(80, 14)
        Me.LTrnsfm.MinimumSize = New System.Drawing.Size(80, 14)
        Me.LTrnsfm.Name = "LTrnsfm"
        Me.LTrnsfm.Size = New System.Drawing.Size(80, 14)
        Me.LTrnsfm.TabIndex = 128
        Me.LTrnsfm.Text = "Strike/Time Tr"
        Me.LTrnsfm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LEAOpt
        '
        Me.LEAOpt.AutoSize = True
        Me.LEAOpt.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LEAOpt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEAOpt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LEAOpt.Location = New System.Drawing.Point(20, 284)
        Me.LEAOpt.MaximumSize = New System.Drawing.Size(80, 14)
        Me.LEAOpt.MinimumSize = New System.Drawing.Size(80, 14)
        Me.LEAOpt.Name = "LEAOpt"
        Me.LEAOpt.Size = New System.Drawing.Size(80, 14)
        Me.LEAOpt.TabIndex = 129
        Me.LEAOpt.Text = "Eu.Opt. st.Pr."
        Me.LEAOpt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LAnzEO
        '
        Me.LAnzEO.AutoSize = True
        Me.LAnzEO.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LAnzEO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAnzEO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LAnzEO.Location = New System.Drawing.Point(20, 298)
        Me.LAnzEO.MaximumSize = New System.Drawing.Size(80, 14)
        Me.LAnzEO.MinimumSize = New System.Drawing.Size(80, 14)
        Me.LAnzEO.Name = "LAnzEO"
        Me.LAnzEO.Size = New System.Drawing.Size(80, 14)
        Me.LAnzEO.TabIndex = 130
        Me.LAnzEO.Text = "70 Ex.eu.Opt."
        Me.LAnzEO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LAnzAO
        '
        Me.LAnzAO.AutoSize = True
        Me.LAnzAO.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LAnzAO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAnzAO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LAnzAO.Location = New System.Drawing.Point(20, 312)
        Me.LAnzAO.MaximumSize = New System.Drawing.Size(80, 14)
        Me.LAnzAO.MinimumSize = New System.Drawing.Size(80, 14)
        Me.LAnzAO.Name = "LAnzAO"
        Me.LAnzAO.Size = New System.Drawing.Size(80, 14)
        Me.LAnzAO.TabIndex = 131
        Me.LAnzAO.Text = "70 Ex.am.Opt."
        Me.LAnzAO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LAnzF
        '
        Me.LAnzF.AutoSize = True
        Me.LAnzF.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LAnzF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAnzF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LAnzF.Location = New System.Drawing.Point(20, 326)
        Me.LAnzF.MaximumSize = New System.Drawing.Size(80, 14)
        Me.LAnzF.MinimumSize = New System.Drawing.Size(80, 14)
        Me.LAnzF.Name = "LAnzF"
        Me.LAnzF.Size = New System.Drawing.Size(80, 14)
        Me.LAnzF.TabIndex = 132
        Me.LAnzF.Text = "70 Ex.Futures"
        Me.LAnzF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LHelpMa
        '
        Me.LHelpMa.AutoSize = True
        Me.LHelpMa.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LHelpMa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LHelpMa.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LHelpMa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LHelpMa.Location = New System.Drawing.Point(500, 504)
        Me.LHelpMa.MaximumSize = New System.Drawing.Size(13, 13)
        Me.LHelpMa.MinimumSize = New System.Drawing.Size(13, 13)
        Me.LHelpMa.Name = "LHelpMa"
        Me.LHelpMa.Size = New System.Drawing.Size(13, 13)
        Me.LHelpMa.TabIndex = 133
        Me.LHelpMa.Text = "?"
        Me.LHelpMa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LUdl
        '
        Me.LUdl.AutoSize = True
        Me.LUdl.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LUdl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUdl.ForeColor = System.Drawing.Color.Red
        Me.LUdl.Location = New System.Drawing.Point(20, 343)
        Me.LUdl.MaximumSize = New System.Drawing.Size(85, 14)
        Me.LUdl.MinimumSize = New System.Drawing.Size(85, 14)
        Me.LUdl.Name = "LUdl"
        Me.LUdl.Size = New System.Drawing.Size(85, 14)
        Me.LUdl.TabIndex = 134
        Me.LUdl.Text = "Ul.:"
        Me.LUdl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LDiv
        '
        Me.LDiv.AutoSize = True
        Me.LDiv.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LDiv.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDiv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDiv.Location = New System.Drawing.Point(20, 357)
        Me.LDiv.MaximumSize = New System.Drawing.Size(85, 14)
        Me.LDiv.MinimumSize = New System.Drawing.Size(85, 14)
        Me.LDiv.Name = "LDiv"
        Me.LDiv.Size = New System.Drawing.Size(85, 14)
        Me.LDiv.TabIndex = 135
        Me.LDiv.Text = "Div."
        Me.LDiv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LDivpa
        '
        Me.LDivpa.AutoSize = True
        Me.LDivpa.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LDivpa.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDivpa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDivpa.Location = New System.Drawing.Point(20, 371)
        Me.LDivpa.MaximumSize = New System.Drawing.Size(85, 14)
        Me.LDivpa.MinimumSize = New System.Drawing.Size(85, 14)
        Me.LDivpa.Name = "LDivpa"
        Me.LDivpa.Size = New System.Drawing.Size(85, 14)
        Me.LDivpa.TabIndex = 136
        Me.LDivpa.Text = "Dv.pa"
        Me.LDivpa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LDivT
        '
        Me.LDivT.AutoSize = True
        Me.LDivT.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LDivT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDivT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.LDivT.Location = New System.Drawing.Point(20, 385)
        Me.LDivT.MaximumSize = New System.Drawing.Size(85, 14)
        Me.LDivT.MinimumSize = New System.Drawing.Size(85, 14)
        Me.LDivT.Name = "LDivT"
        Me.LDivT.Size = New System.Drawing.Size(85, 14)
        Me.LDivT.TabIndex = 137
        Me.LDivT.Text = "Div.T."
        Me.LDivT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstIVAnzg1
        '
        Me.lstIVAnzg1.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lstIVAnzg1.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstIVAnzg1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.lstIVAnzg1.Location = New System.Drawing.Point(359, 48)
        Me.lstIVAnzg1.MaximumSize = New System.Drawing.Size(135, 345)
        Me.lstIVAnzg1.MinimumSize = New System.Drawing.Size(135, 345)
        Me.lstIVAnzg1.Name = "lstIVAnzg1"
        Me.lstIVAnzg1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.lstIVAnzg1.Size = New System.Drawing.Size(135, 345)
        Me.lstIVAnzg1.TabIndex = 138
        Me.lstIVAnzg1.Text = ""
        '
        'F2LbDatI
        '
        Me.F2LbDatI.AutoSize = True
        Me.F2LbDatI.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.F2LbDatI.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F2LbDatI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F2LbDatI.Location = New System.Drawing.Point(359, 400)
        Me.F2LbDatI.Margin = New System.Windows.Forms.Padding(0)
        Me.F2LbDatI.MaximumSize = New System.Drawing.Size(100, 18)
        Me.F2LbDatI.MinimumSize = New System.Drawing.Size(100, 18)
        Me.F2LbDatI.Name = "F2LbDatI"
        Me.F2LbDatI.Size = New System.Drawing.Size(100, 18)
        Me.F2LbDatI.TabIndex = 140
        Me.F2LbDatI.Text = "Date of information"
        Me.F2LbDatI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'F2TbDatI
        '
        Me.F2TbDatI.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.F2TbDatI.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F2TbDatI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F2TbDatI.Location = New System.Drawing.Point(359, 420)
        Me.F2TbDatI.MaximumSize = New System.Drawing.Size(100, 18)
        Me.F2TbDatI.MinimumSize = New System.Drawing.Size(100, 18)
        Me.F2TbDatI.Name = "F2TbDatI"
        Me.F2TbDatI.Size = New System.Drawing.Size(100, 18)
        Me.F2TbDatI.TabIndex = 141
        Me.F2TbDatI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F2Lbhvd
        '
        Me.F2Lbhvd.AutoSize = True
        Me.F2Lbhvd.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.F2Lbhvd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F2Lbhvd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F2Lbhvd.Location = New System.Drawing.Point(359, 454)
        Me.F2Lbhvd.Margin = New System.Windows.Forms.Padding(0)
        Me.F2Lbhvd.MaximumSize = New System.Drawing.Size(90, 18)
        Me.F2Lbhvd.MinimumSize = New System.Drawing.Size(90, 18)
        Me.F2Lbhvd.Name = "F2Lbhvd"
        Me.F2Lbhvd.Size = New System.Drawing.Size(90, 18)
        Me.F2Lbhvd.TabIndex = 142
        Me.F2Lbhvd.Text = "hist. volat. days"
        Me.F2Lbhvd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'F2Tbdays
        '
        Me.F2Tbdays.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.F2Tbdays.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F2Tbdays.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F2Tbdays.Location = New System.Drawing.Point(452, 453)
        Me.F2Tbdays.MaximumSize = New System.Drawing.Size(42, 18)
        Me.F2Tbdays.MinimumSize = New System.Drawing.Size(42, 18)
        Me.F2Tbdays.Name = "F2Tbdays"
        Me.F2Tbdays.Size = New System.Drawing.Size(42, 18)
        Me.F2Tbdays.TabIndex = 143
        Me.F2Tbdays.Text = "300"
        Me.F2Tbdays.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F2Lbahv
        '
        Me.F2Lbahv.AutoSize = True
        Me.F2Lbahv.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.F2Lbahv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F2Lbahv.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F2Lbahv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F2Lbahv.Location = New System.Drawing.Point(359, 484)
        Me.F2Lbahv.MaximumSize = New System.Drawing.Size(23, 18)
        Me.F2Lbahv.MinimumSize = New System.Drawing.Size(23, 18)
        Me.F2Lbahv.Name = "F2Lbahv"
        Me.F2Lbahv.Size = New System.Drawing.Size(23, 18)
        Me.F2Lbahv.TabIndex = 144
        Me.F2Lbahv.Text = " a"
        Me.F2Lbahv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F2Lbshv
        '
        Me.F2Lbshv.AutoSize = True
        Me.F2Lbshv.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.F2Lbshv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F2Lbshv.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F2Lbshv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F2Lbshv.Location = New System.Drawing.Point(390, 484)
        Me.F2Lbshv.MaximumSize = New System.Drawing.Size(23, 18)
        Me.F2Lbshv.MinimumSize = New System.Drawing.Size(23, 18)
        Me.F2Lbshv.Name = "F2Lbshv"
        Me.F2Lbshv.Size = New System.Drawing.Size(23, 18)
        Me.F2Lbshv.TabIndex = 145
        Me.F2Lbshv.Text = " s"
        Me.F2Lbshv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F2LbhvErg
        '
        Me.F2LbhvErg.AutoSize = True
        Me.F2LbhvErg.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.F2LbhvErg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F2LbhvErg.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F2LbhvErg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.F2LbhvErg.Location = New System.Drawing.Point(439, 484)
        Me.F2LbhvErg.MaximumSize = New System.Drawing.Size(55, 18)
        Me.F2LbhvErg.MinimumSize = New System.Drawing.Size(55, 18)
        Me.F2LbhvErg.Name = "F2LbhvErg"
        Me.F2LbhvErg.Size = New System.Drawing.Size(55, 18)
        Me.F2LbhvErg.TabIndex = 146
        Me.F2LbhvErg.Text = "125,34 %"
        Me.F2LbhvErg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmAuswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.BackgroundImage = My.Resources.Resources.HGForm2
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(523, 524)
        Me.Controls.Add(Me.F2LbhvErg)
        Me.Controls.Add(Me.F2Lbshv)
        Me.Controls.Add(Me.F2Lbahv)
        Me.Controls.Add(Me.F2Tbdays)
        Me.Controls.Add(Me.F2Lbhvd)
        Me.Controls.Add(Me.F2TbDatI)
        Me.Controls.Add(Me.F2LbDatI)
        Me.Controls.Add(Me.lstIVAnzg1)
        Me.Controls.Add(Me.LDivT)
        Me.Controls.Add(Me.LDivpa)
        Me.Controls.Add(Me.LDiv)
        Me.Controls.Add(Me.LUdl)
        Me.Controls.Add(Me.LHelpMa)
        Me.Controls.Add(Me.LAnzF)
        Me.Controls.Add(Me.LAnzAO)
        Me.Controls.Add(Me.LAnzEO)
        Me.Controls.Add(Me.LEAOpt)
        Me.Controls.Add(Me.LTrnsfm)
        Me.Controls.Add(Me.LMAsw)
        Me.Controls.Add(Me.LFilter)
        Me.Controls.Add(Me.TLFilter)
        Me.Controls.Add(Me.InfoDet)
        Me.Controls.Add(Me.F2LISIN)
        Me.Controls.Add(Me.F2LSymb)
        Me.Controls.Add(Me.Zllbl)
        Me.Controls.Add(Me.CKSchliessen)
        Me.Controls.Add(Me.lblBasiswert)
        Me.Controls.Add(Me.lblHandelstag)
        Me.Controls.Add(Me.lblBoerse)
        Me.Controls.Add(Me.lstBasiswert)
        Me.Controls.Add(Me.lstBörse)
        Me.Controls.Add(Me.lstHandelstag)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(523, 524)
        Me.MinimumSize = New System.Drawing.Size(523, 524)
        Me.Name = "frmAuswahl"
        Me.Text = "Marktauswahl"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstHandelstag As System.Windows.Forms.ListBox
    Friend WithEvents lstBörse As System.Windows.Forms.ListBox
    Friend WithEvents lstBasiswert As System.Windows.Forms.ListBox
    Friend WithEvents lblBoerse As System.Windows.Forms.Label
    Friend WithEvents lblHandelstag As System.Windows.Forms.Label
    Friend WithEvents lblBasiswert As System.Windows.Forms.Label
    Friend WithEvents CKSchliessen As System.Windows.Forms.Button
    Friend WithEvents THFSt2 As System.Windows.Forms.Timer
    Friend WithEvents Zllbl As System.Windows.Forms.Label
    Friend WithEvents F2LSymb As System.Windows.Forms.Label
    Friend WithEvents F2LISIN As System.Windows.Forms.Label
    Friend WithEvents InfoDet As System.Windows.Forms.Label
    Friend WithEvents TLFilter As System.Windows.Forms.TextBox
    Friend WithEvents LFilter As System.Windows.Forms.Label
    Friend WithEvents LMAsw As System.Windows.Forms.Label
    Friend WithEvents LTrnsfm As System.Windows.Forms.Label
    Friend WithEvents LEAOpt As System.Windows.Forms.Label
    Friend WithEvents LAnzEO As System.Windows.Forms.Label
    Friend WithEvents LAnzAO As System.Windows.Forms.Label
    Friend WithEvents LAnzF As System.Windows.Forms.Label
    Friend WithEvents LHelpMa As System.Windows.Forms.Label
    Friend WithEvents LUdl As System.Windows.Forms.Label
    Friend WithEvents LDiv As System.Windows.Forms.Label
    Friend WithEvents LDivpa As System.Windows.Forms.Label
    Friend WithEvents LDivT As System.Windows.Forms.Label
    Friend WithEvents lstIVAnzg1 As System.Windows.Forms.RichTextBox
    Friend WithEvents F2LbDatI As System.Windows.Forms.Label
    Friend WithEvents F2TbDatI As System.Windows.Forms.TextBox
    Friend WithEvents F2Lbhvd As System.Windows.Forms.Label
    Friend WithEvents F2Tbdays As System.Windows.Forms.TextBox
    Friend WithEvents F2Lbahv As System.Windows.Forms.Label
    Friend WithEvents F2Lbshv As System.Windows.Forms.Label
    Friend WithEvents F2LbhvErg As System.Windows.Forms.Label
End Class
