Partial Class BtVerlf
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BtVerlf))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series7 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series8 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series9 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series10 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series11 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series12 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title3 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title4 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title5 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title6 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title7 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title8 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title9 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title10 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title11 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title12 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.BtVerlfEbld = New System.Windows.Forms.Timer(Me.components)
        Me.BtP1 = New System.Windows.Forms.Panel()
        Me.AwP1Bl = New System.Windows.Forms.Label()
        Me.AwP1LDt = New System.Windows.Forms.Label()
        Me.AwP1Ba = New System.Windows.Forms.Label()
        Me.AwP1BT = New System.Windows.Forms.Label()
        Me.dChBtDt = New System.Windows.Forms.Label()
        Me.dChBtFk = New System.Windows.Forms.Label()
        Me.dChBtEl = New System.Windows.Forms.Label()
        Me.dChBtCLB = New System.Windows.Forms.Label()
        Me.AwP1LDf = New System.Windows.Forms.Label()
        Me.AwP1CDf = New System.Windows.Forms.ComboBox()
        Me.AwP1Ausw = New System.Windows.Forms.Label()
        Me.AwP1L2IV = New System.Windows.Forms.Label()
        Me.AwP1C2B = New System.Windows.Forms.ComboBox()
        Me.AwP1C2A = New System.Windows.Forms.ComboBox()
        Me.AwP1L1IV = New System.Windows.Forms.Label()
        Me.AwP1C1B = New System.Windows.Forms.ComboBox()
        Me.AwP1C1A = New System.Windows.Forms.ComboBox()
        Me.AwP1LPrIV = New System.Windows.Forms.Label()
        Me.AWP1BPI = New System.Windows.Forms.Label()
        Me.AwP1LFk = New System.Windows.Forms.Label()
        Me.AwP1LVtg = New System.Windows.Forms.Label()
        Me.AwP1BVtg = New System.Windows.Forms.Label()
        Me.AwP1LGV = New System.Windows.Forms.Label()
        Me.BtLprgr = New System.Windows.Forms.Label()
        Me.BtNlt = New System.Windows.Forms.Timer(Me.components)
        Me.dChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.AswARefr = New System.Windows.Forms.Timer(Me.components)
        Me.AwHlpUst = New System.Windows.Forms.Label()
        Me.KdSpLg = New System.Windows.Forms.Label()
        Me.BtP1.SuspendLayout()
        CType(Me.dChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtP1
        '
        Me.BtP1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtP1.BackgroundImage = My.Resources.Resources.AwP1Hg1
        Me.BtP1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtP1.Controls.Add(Me.KdSpLg)
        Me.BtP1.Controls.Add(Me.AwP1Bl)
        Me.BtP1.Controls.Add(Me.AwP1LDt)
        Me.BtP1.Controls.Add(Me.AwP1Ba)
        Me.BtP1.Controls.Add(Me.AwP1BT)
        Me.BtP1.Controls.Add(Me.dChBtDt)
        Me.BtP1.Controls.Add(Me.dChBtFk)
        Me.BtP1.Controls.Add(Me.dChBtEl)
        Me.BtP1.Controls.Add(Me.dChBtCLB)
        Me.BtP1.Controls.Add(Me.AwP1LDf)
        Me.BtP1.Controls.Add(Me.AwP1CDf)
        Me.BtP1.Controls.Add(Me.AwP1Ausw)
        Me.BtP1.Controls.Add(Me.AwP1L2IV)
        Me.BtP1.Controls.Add(Me.AwP1C2B)
        Me.BtP1.Controls.Add(Me.AwP1C2A)
        Me.BtP1.Controls.Add(Me.AwP1L1IV)
        Me.BtP1.Controls.Add(Me.AwP1C1B)
        Me.BtP1.Controls.Add(Me.AwP1C1A)
        Me.BtP1.Controls.Add(Me.AwP1LPrIV)
        Me.BtP1.Controls.Add(Me.AWP1BPI)
        Me.BtP1.Controls.Add(Me.AwP1LFk)
        Me.BtP1.Controls.Add(Me.AwP1LVtg)
        Me.BtP1.Controls.Add(Me.AwP1BVtg)
        Me.BtP1.Controls.Add(Me.AwP1LGV)
        Me.BtP1.Controls.Add(Me.BtLprgr)
        Me.BtP1.Location = New System.Drawing.Point(815, 12)
        Me.BtP1.Name = "BtP1"
        Me.BtP1.Size = New System.Drawing.Size(165, 542)
        Me.BtP1.TabIndex = 0
        '
        'AwP1Bl
        '
        Me.AwP1Bl.AutoSize = True
        Me.AwP1Bl.BackColor = System.Drawing.Color.FromArgb(CType(CType(137, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.AwP1Bl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AwP1Bl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AwP1Bl.Image = My.Resources.Resources.GSeTu
        Me.AwP1Bl.Location = New System.Drawing.Point(12, 484)
        Me.AwP1Bl.MaximumSize = New System.Drawing.Size(30, 22)
        Me.AwP1Bl.MinimumSize = New System.Drawing.Size(30, 22)
        Me.AwP1Bl.Name = "AwP1Bl"
        Me.AwP1Bl.Size = New System.Drawing.Size(30, 22)
        Me.AwP1Bl.TabIndex = 23
        Me.AwP1Bl.Text = "lg.z."
        Me.AwP1Bl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AwP1LDt
        '
        Me.AwP1LDt.AutoSize = True
        Me.AwP1LDt.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.AwP1LDt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AwP1LDt.Location = New System.Drawing.Point(83, 432)
        Me.AwP1LDt.MaximumSize = New System.Drawing.Size(64, 18)
        Me.AwP1LDt.MinimumSize = New System.Drawing.Size(64, 18)
        Me.AwP1LDt.Name = "AwP1LDt"
        Me.AwP1LDt.Size = New System.Drawing.Size(64, 18)
        Me.AwP1LDt.TabIndex = 22
        Me.AwP1LDt.Text = "26.12.2014"
        Me.AwP1LDt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AwP1Ba
        '
        Me.AwP1Ba.AutoSize = True
        Me.AwP1Ba.BackColor = System.Drawing.Color.FromArgb(CType(CType(137, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.AwP1Ba.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AwP1Ba.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AwP1Ba.Image = My.Resources.Resources.GSeTu
        Me.AwP1Ba.Location = New System.Drawing.Point(47, 430)
        Me.AwP1Ba.MaximumSize = New System.Drawing.Size(30, 22)
        Me.AwP1Ba.MinimumSize = New System.Drawing.Size(30, 22)
        Me.AwP1Ba.Name = "AwP1Ba"
        Me.AwP1Ba.Size = New System.Drawing.Size(30, 22)
        Me.AwP1Ba.TabIndex = 21
        Me.AwP1Ba.Text = "Ske"
        Me.AwP1Ba.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AwP1BT
        '
        Me.AwP1BT.AutoSize = True
        Me.AwP1BT.BackColor = System.Drawing.Color.FromArgb(CType(CType(137, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.AwP1BT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AwP1BT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AwP1BT.Image = My.Resources.Resources.GSeTu
        Me.AwP1BT.Location = New System.Drawing.Point(12, 430)
        Me.AwP1BT.MaximumSize = New System.Drawing.Size(30, 22)
        Me.AwP1BT.MinimumSize = New System.Drawing.Size(30, 22)
        Me.AwP1BT.Name = "AwP1BT"
        Me.AwP1BT.Size = New System.Drawing.Size(30, 22)
        Me.AwP1BT.TabIndex = 20
        Me.AwP1BT.Text = "Tri."
        Me.AwP1BT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dChBtDt
        '
        Me.dChBtDt.AutoSize = True
        Me.dChBtDt.BackColor = System.Drawing.Color.FromArgb(CType(CType(137, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.dChBtDt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.dChBtDt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.dChBtDt.Image = My.Resources.Resources.GSeTu
        Me.dChBtDt.Location = New System.Drawing.Point(82, 457)
        Me.dChBtDt.MaximumSize = New System.Drawing.Size(30, 22)
        Me.dChBtDt.MinimumSize = New System.Drawing.Size(30, 22)
        Me.dChBtDt.Name = "dChBtDt"
        Me.dChBtDt.Size = New System.Drawing.Size(30, 22)
        Me.dChBtDt.TabIndex = 19
        Me.dChBtDt.Text = " Det."
        Me.dChBtDt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dChBtFk
        '
        Me.dChBtFk.AutoSize = True
        Me.dChBtFk.BackColor = System.Drawing.Color.FromArgb(CType(CType(137, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.dChBtFk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.dChBtFk.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.dChBtFk.Image = My.Resources.Resources.GSeTu
        Me.dChBtFk.Location = New System.Drawing.Point(47, 457)
        Me.dChBtFk.MaximumSize = New System.Drawing.Size(30, 22)
        Me.dChBtFk.MinimumSize = New System.Drawing.Size(30, 22)
        Me.dChBtFk.Name = "dChBtFk"
        Me.dChBtFk.Size = New System.Drawing.Size(30, 22)
        Me.dChBtFk.TabIndex = 18
        Me.dChBtFk.Text = " Fk."
        Me.dChBtFk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dChBtEl
        '
        Me.dChBtEl.AutoSize = True
        Me.dChBtEl.BackColor = System.Drawing.Color.FromArgb(CType(CType(137, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.dChBtEl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.dChBtEl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.dChBtEl.Image = My.Resources.Resources.GSeTu
        Me.dChBtEl.Location = New System.Drawing.Point(117, 457)
        Me.dChBtEl.MaximumSize = New System.Drawing.Size(30, 22)
        Me.dChBtEl.MinimumSize = New System.Drawing.Size(30, 22)
        Me.dChBtEl.Name = "dChBtEl"
        Me.dChBtEl.Size = New System.Drawing.Size(30, 22)
        Me.dChBtEl.TabIndex = 17
        Me.dChBtEl.Text = "blgH"
        Me.dChBtEl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dChBtCLB
        '
        Me.dChBtCLB.AutoSize = True
        Me.dChBtCLB.BackColor = System.Drawing.Color.FromArgb(CType(CType(137, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.dChBtCLB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.dChBtCLB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.dChBtCLB.Image = My.Resources.Resources.GSeTu
        Me.dChBtCLB.Location = New System.Drawing.Point(12, 457)
        Me.dChBtCLB.MaximumSize = New System.Drawing.Size(30, 22)
        Me.dChBtCLB.MinimumSize = New System.Drawing.Size(30, 22)
        Me.dChBtCLB.Name = "dChBtCLB"
        Me.dChBtCLB.Size = New System.Drawing.Size(30, 22)
        Me.dChBtCLB.TabIndex = 16
        Me.dChBtCLB.Text = "Cstk"
        Me.dChBtCLB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AwP1LDf
        '
        Me.AwP1LDf.AutoSize = True
        Me.AwP1LDf.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.AwP1LDf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AwP1LDf.Location = New System.Drawing.Point(101, 403)
        Me.AwP1LDf.MaximumSize = New System.Drawing.Size(46, 18)
        Me.AwP1LDf.MinimumSize = New System.Drawing.Size(46, 18)
        Me.AwP1LDf.Name = "AwP1LDf"
        Me.AwP1LDf.Size = New System.Drawing.Size(46, 18)
        Me.AwP1LDf.TabIndex = 15
        Me.AwP1LDf.Text = "912,66  "
        Me.AwP1LDf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AwP1CDf
        '
        Me.AwP1CDf.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.AwP1CDf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AwP1CDf.FormattingEnabled = True
        Me.AwP1CDf.Items.AddRange(New Object() {"A - (B * CF)", "    A - B"})
        Me.AwP1CDf.Location = New System.Drawing.Point(12, 402)
        Me.AwP1CDf.MaximumSize = New System.Drawing.Size(80, 0)
        Me.AwP1CDf.MinimumSize = New System.Drawing.Size(80, 0)
        Me.AwP1CDf.Name = "AwP1CDf"
        Me.AwP1CDf.Size = New System.Drawing.Size(80, 21)
        Me.AwP1CDf.TabIndex = 14
        Me.AwP1CDf.Text = "A - (B * CF)"
        '
        'AwP1Ausw
        '
        Me.AwP1Ausw.AutoSize = True
        Me.AwP1Ausw.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.AwP1Ausw.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AwP1Ausw.Location = New System.Drawing.Point(12, 377)
        Me.AwP1Ausw.MaximumSize = New System.Drawing.Size(135, 18)
        Me.AwP1Ausw.MinimumSize = New System.Drawing.Size(135, 18)
        Me.AwP1Ausw.Name = "AwP1Ausw"
        Me.AwP1Ausw.Size = New System.Drawing.Size(135, 18)
        Me.AwP1Ausw.TabIndex = 13
        Me.AwP1Ausw.Text = "Arbitrage Analysemethode"
        Me.AwP1Ausw.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AwP1L2IV
        '
        Me.AwP1L2IV.AutoSize = True
        Me.AwP1L2IV.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.AwP1L2IV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AwP1L2IV.Location = New System.Drawing.Point(76, 350)
        Me.AwP1L2IV.MaximumSize = New System.Drawing.Size(71, 18)
        Me.AwP1L2IV.MinimumSize = New System.Drawing.Size(71, 18)
        Me.AwP1L2IV.Name = "AwP1L2IV"
        Me.AwP1L2IV.Size = New System.Drawing.Size(71, 18)
        Me.AwP1L2IV.TabIndex = 12
        Me.AwP1L2IV.Text = "IV    27,34   "
        Me.AwP1L2IV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AwP1C2B
        '
        Me.AwP1C2B.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.AwP1C2B.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AwP1C2B.FormattingEnabled = True
        Me.AwP1C2B.Items.AddRange(New Object() {"Strike", "  ATM", "  -   2", "  -   4", "  -   6", "  -   8", "  - 10", "  - 15", "  - 20", "  - 25", "  - 30", "  - 35", "  - 40", "  - 45", "  - 50", " +   2", " +   4", " +   6", " +   8", " + 10", " + 15", " + 20", " + 25", " + 30", " + 35", " + 40", " + 45", " + 50"})
        Me.AwP1C2B.Location = New System.Drawing.Point(12, 349)
        Me.AwP1C2B.MaximumSize = New System.Drawing.Size(55, 0)
        Me.AwP1C2B.MinimumSize = New System.Drawing.Size(55, 0)
        Me.AwP1C2B.Name = "AwP1C2B"
        Me.AwP1C2B.Size = New System.Drawing.Size(55, 21)
        Me.AwP1C2B.TabIndex = 11
        Me.AwP1C2B.Text = "Strike"
        '
        'AwP1C2A
        '
        Me.AwP1C2A.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.AwP1C2A.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AwP1C2A.FormattingEnabled = True
        Me.AwP1C2A.Location = New System.Drawing.Point(12, 321)
        Me.AwP1C2A.MaximumSize = New System.Drawing.Size(135, 0)
        Me.AwP1C2A.MinimumSize = New System.Drawing.Size(135, 0)
        Me.AwP1C2A.Name = "AwP1C2A"
        Me.AwP1C2A.Size = New System.Drawing.Size(135, 21)
        Me.AwP1C2A.TabIndex = 10
        Me.AwP1C2A.Text = "16 C 12100 - 28.07.14"
        '
        'AwP1L1IV
        '
        Me.AwP1L1IV.AutoSize = True
        Me.AwP1L1IV.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.AwP1L1IV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AwP1L1IV.Location = New System.Drawing.Point(76, 294)
        Me.AwP1L1IV.MaximumSize = New System.Drawing.Size(71, 18)
        Me.AwP1L1IV.MinimumSize = New System.Drawing.Size(71, 18)
        Me.AwP1L1IV.Name = "AwP1L1IV"
        Me.AwP1L1IV.Size = New System.Drawing.Size(71, 18)
        Me.AwP1L1IV.TabIndex = 9
        Me.AwP1L1IV.Text = "IV    27,34   "
        Me.AwP1L1IV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AwP1C1B
        '
        Me.AwP1C1B.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.AwP1C1B.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AwP1C1B.FormattingEnabled = True
        Me.AwP1C1B.Items.AddRange(New Object() {"Strike", "  ATM", "  -   2", "  -   4", "  -   6", "  -   8", "  - 10", "  - 15", "  - 20", "  - 25", "  - 30", "  - 35", "  - 40", "  - 45", "  - 50", " +   2", " +   4", " +   6", " +   8", " + 10", " + 15", " + 20", " + 25", " + 30", " + 35", " + 40", " + 45", " + 50"})
        Me.AwP1C1B.Location = New System.Drawing.Point(12, 293)
        Me.AwP1C1B.MaximumSize = New System.Drawing.Size(55, 0)
        Me.AwP1C1B.MinimumSize = New System.Drawing.Size(55, 0)
        Me.AwP1C1B.Name = "AwP1C1B"
        Me.AwP1C1B.Size = New System.Drawing.Size(55, 21)
        Me.AwP1C1B.TabIndex = 8
        Me.AwP1C1B.Text = "Strike"
        '
        'AwP1C1A
        '
        Me.AwP1C1A.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.AwP1C1A.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AwP1C1A.FormattingEnabled = True
        Me.AwP1C1A.Location = New System.Drawing.Point(12, 265)
        Me.AwP1C1A.MaximumSize = New System.Drawing.Size(135, 0)
        Me.AwP1C1A.MinimumSize = New System.Drawing.Size(135, 0)
        Me.AwP1C1A.Name = "AwP1C1A"
        Me.AwP1C1A.Size = New System.Drawing.Size(135, 21)
        Me.AwP1C1A.TabIndex = 7
        Me.AwP1C1A.Text = "16 C 12100 - 28.07.14"
        '
        'AwP1LPrIV
        '
        Me.AwP1LPrIV.AutoSize = True
        Me.AwP1LPrIV.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.AwP1LPrIV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AwP1LPrIV.Location = New System.Drawing.Point(51, 238)
        Me.AwP1LPrIV.MaximumSize = New System.Drawing.Size(96, 18)
        Me.AwP1LPrIV.MinimumSize = New System.Drawing.Size(96, 18)
        Me.AwP1LPrIV.Name = "AwP1LPrIV"
        Me.AwP1LPrIV.Size = New System.Drawing.Size(96, 18)
        Me.AwP1LPrIV.TabIndex = 6
        Me.AwP1LPrIV.Text = "Arb. Preisanalyse"
        Me.AwP1LPrIV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AWP1BPI
        '
        Me.AWP1BPI.AutoSize = True
        Me.AWP1BPI.BackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.AWP1BPI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AWP1BPI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AWP1BPI.Image = My.Resources.Resources.GSeTu
        Me.AWP1BPI.Location = New System.Drawing.Point(12, 236)
        Me.AWP1BPI.MaximumSize = New System.Drawing.Size(30, 22)
        Me.AWP1BPI.MinimumSize = New System.Drawing.Size(30, 22)
        Me.AWP1BPI.Name = "AWP1BPI"
        Me.AWP1BPI.Size = New System.Drawing.Size(30, 22)
        Me.AWP1BPI.TabIndex = 5
        Me.AWP1BPI.Text = "Pr,Iv"
        Me.AWP1BPI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AwP1LFk
        '
        Me.AwP1LFk.AutoSize = True
        Me.AwP1LFk.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.AwP1LFk.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AwP1LFk.Location = New System.Drawing.Point(12, 79)
        Me.AwP1LFk.MaximumSize = New System.Drawing.Size(135, 150)
        Me.AwP1LFk.MinimumSize = New System.Drawing.Size(135, 150)
        Me.AwP1LFk.Name = "AwP1LFk"
        Me.AwP1LFk.Size = New System.Drawing.Size(135, 150)
        Me.AwP1LFk.TabIndex = 4
        Me.AwP1LFk.Text = resources.GetString("AwP1LFk.Text")
        Me.AwP1LFk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AwP1LVtg
        '
        Me.AwP1LVtg.AutoSize = True
        Me.AwP1LVtg.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.AwP1LVtg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AwP1LVtg.Location = New System.Drawing.Point(51, 52)
        Me.AwP1LVtg.MaximumSize = New System.Drawing.Size(96, 18)
        Me.AwP1LVtg.MinimumSize = New System.Drawing.Size(96, 18)
        Me.AwP1LVtg.Name = "AwP1LVtg"
        Me.AwP1LVtg.Size = New System.Drawing.Size(96, 18)
        Me.AwP1LVtg.TabIndex = 3
        Me.AwP1LVtg.Text = "€  0,00   "
        Me.AwP1LVtg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AwP1BVtg
        '
        Me.AwP1BVtg.AutoSize = True
        Me.AwP1BVtg.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.AwP1BVtg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AwP1BVtg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AwP1BVtg.Image = My.Resources.Resources.GSeTu
        Me.AwP1BVtg.Location = New System.Drawing.Point(12, 50)
        Me.AwP1BVtg.MaximumSize = New System.Drawing.Size(30, 22)
        Me.AwP1BVtg.MinimumSize = New System.Drawing.Size(30, 22)
        Me.AwP1BVtg.Name = "AwP1BVtg"
        Me.AwP1BVtg.Size = New System.Drawing.Size(30, 22)
        Me.AwP1BVtg.TabIndex = 2
        Me.AwP1BVtg.Text = "Vtg."
        Me.AwP1BVtg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AwP1LGV
        '
        Me.AwP1LGV.AutoSize = True
        Me.AwP1LGV.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.AwP1LGV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AwP1LGV.Location = New System.Drawing.Point(12, 12)
        Me.AwP1LGV.MaximumSize = New System.Drawing.Size(135, 31)
        Me.AwP1LGV.MinimumSize = New System.Drawing.Size(135, 31)
        Me.AwP1LGV.Name = "AwP1LGV"
        Me.AwP1LGV.Size = New System.Drawing.Size(135, 31)
        Me.AwP1LGV.TabIndex = 1
        Me.AwP1LGV.Text = "Gewinn am 12.06.2014   " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "€  33124568,23   "
        Me.AwP1LGV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtLprgr
        '
        Me.BtLprgr.AutoSize = True
        Me.BtLprgr.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.BtLprgr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.BtLprgr.Location = New System.Drawing.Point(12, 513)
        Me.BtLprgr.MaximumSize = New System.Drawing.Size(135, 18)
        Me.BtLprgr.MinimumSize = New System.Drawing.Size(135, 18)
        Me.BtLprgr.Name = "BtLprgr"
        Me.BtLprgr.Size = New System.Drawing.Size(135, 18)
        Me.BtLprgr.TabIndex = 0
        Me.BtLprgr.Text = "Lade hist. Daten 100,00%"
        Me.BtLprgr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtNlt
        '
        Me.BtNlt.Interval = 300
        '
        'dChart
        '
        Me.dChart.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.dChart.BackImageTransparentColor = System.Drawing.Color.Transparent
        Me.dChart.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.dChart.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea1.AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea1.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea1.AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea1.AxisX.ScrollBar.Size = 10.0R
        ChartArea1.AxisX.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        ChartArea1.AxisX2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea1.AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea1.AxisY.IsLabelAutoFit = False
        ChartArea1.AxisY.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        ChartArea1.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea1.AxisY2.IsLabelAutoFit = False
        ChartArea1.AxisY2.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        ChartArea1.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(241, Byte), Integer))
        ChartArea1.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea1.BackSecondaryColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(249, Byte), Integer))
        ChartArea1.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea1.CursorX.AutoScroll = False
        ChartArea1.CursorY.AutoScroll = False
        ChartArea1.InnerPlotPosition.Auto = False
        ChartArea1.InnerPlotPosition.Height = 90!
        ChartArea1.InnerPlotPosition.Width = 84!
        ChartArea1.InnerPlotPosition.X = 8!
        ChartArea1.IsSameFontSizeForAllAxes = True
        ChartArea1.Name = "ChartArea1"
        ChartArea1.Position.Auto = False
        ChartArea1.Position.Height = 30!
        ChartArea1.Position.Width = 100!
        ChartArea1.Position.Y = 2!
        ChartArea1.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ChartArea1.ShadowOffset = 3
        ChartArea2.AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea2.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea2.AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea2.AxisX2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea2.AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea2.AxisY.Maximum = 100.0R
        ChartArea2.AxisY.Minimum = 0R
        ChartArea2.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea2.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(241, Byte), Integer))
        ChartArea2.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea2.BackSecondaryColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(249, Byte), Integer))
        ChartArea2.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea2.InnerPlotPosition.Auto = False
        ChartArea2.InnerPlotPosition.Height = 100.0!
        ChartArea2.InnerPlotPosition.Width = 84.0!
        ChartArea2.InnerPlotPosition.X = 8!
        ChartArea2.IsSameFontSizeForAllAxes = True
        ChartArea2.Name = "ChartArea2"
        ChartArea2.Position.Auto = False
        ChartArea2.Position.Height = 20.0!
        ChartArea2.Position.Width = 100.0!
        ChartArea2.Position.Y = 34.0!
        ChartArea2.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ChartArea2.ShadowOffset = 3
        ChartArea3.AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea3.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea3.AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea3.AxisX2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea3.AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea3.AxisY.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        ChartArea3.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea3.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(241, Byte), Integer))
        ChartArea3.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea3.BackSecondaryColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(249, Byte), Integer))
        ChartArea3.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea3.InnerPlotPosition.Auto = False
        ChartArea3.InnerPlotPosition.Height = 100.0!
        ChartArea3.InnerPlotPosition.Width = 84.0!
        ChartArea3.InnerPlotPosition.X = 8!
        ChartArea3.Name = "ChartArea3"
        ChartArea3.Position.Auto = False
        ChartArea3.Position.Height = 20.0!
        ChartArea3.Position.Width = 100.0!
        ChartArea3.Position.Y = 56.0!
        ChartArea3.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ChartArea3.ShadowOffset = 3
        ChartArea4.AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea4.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea4.AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea4.AxisX2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea4.AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea4.AxisY.IsLabelAutoFit = False
        ChartArea4.AxisY.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        ChartArea4.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea4.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(241, Byte), Integer))
        ChartArea4.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea4.BackSecondaryColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(249, Byte), Integer))
        ChartArea4.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea4.InnerPlotPosition.Auto = False
        ChartArea4.InnerPlotPosition.Height = 100.0!
        ChartArea4.InnerPlotPosition.Width = 84.0!
        ChartArea4.InnerPlotPosition.X = 8!
        ChartArea4.Name = "ChartArea4"
        ChartArea4.Position.Auto = False
        ChartArea4.Position.Height = 20.0!
        ChartArea4.Position.Width = 100.0!
        ChartArea4.Position.Y = 78.0!
        ChartArea4.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dChart.ChartAreas.Add(ChartArea1)
        Me.dChart.ChartAreas.Add(ChartArea2)
        Me.dChart.ChartAreas.Add(ChartArea3)
        Me.dChart.ChartAreas.Add(ChartArea4)
        Legend1.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(241, Byte), Integer))
        Legend1.DockedToChartArea = "ChartArea1"
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Left
        Legend1.Enabled = False
        Legend1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Legend1.IsTextAutoFit = False
        Legend1.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Column
        Legend1.MaximumAutoSize = 25.0!
        Legend1.Name = "Legend1"
        Legend1.Position.Auto = False
        Legend1.Position.Height = 5.0!
        Legend1.Position.Width = 20.0!
        Legend1.Position.X = 7.3!
        Legend1.Position.Y = 3.3!
        Legend1.Title = "Basiswert"
        Legend1.TitleAlignment = System.Drawing.StringAlignment.Near
        Legend1.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.dChart.Legends.Add(Legend1)
        Me.dChart.Location = New System.Drawing.Point(0, 0)
        Me.dChart.Name = "dChart"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Candlestick
        Series1.CustomProperties = "PriceDownColor=Firebrick, PriceUpColor=ActiveCaption"
        Series1.IsVisibleInLegend = False
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Date]
        Series1.YValuesPerPoint = 4
        Series1.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series2.IsVisibleInLegend = False
        Series2.Legend = "Legend1"
        Series2.Name = "Series2"
        Series2.ShadowOffset = 1
        Series2.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Date]
        Series2.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series3.ChartArea = "ChartArea2"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series3.IsVisibleInLegend = False
        Series3.Legend = "Legend1"
        Series3.Name = "Series3"
        Series3.ShadowOffset = 1
        Series3.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Date]
        Series3.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series4.ChartArea = "ChartArea3"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series4.IsVisibleInLegend = False
        Series4.Legend = "Legend1"
        Series4.Name = "Series4"
        Series4.ShadowOffset = 1
        Series4.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Date]
        Series4.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series5.ChartArea = "ChartArea3"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series5.IsVisibleInLegend = False
        Series5.Legend = "Legend1"
        Series5.Name = "Series5"
        Series5.ShadowOffset = 1
        Series5.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Date]
        Series5.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series6.ChartArea = "ChartArea4"
        Series6.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series6.Color = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Series6.IsVisibleInLegend = False
        Series6.Legend = "Legend1"
        Series6.Name = "Series6"
        Series6.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Series6.ShadowOffset = 1
        Series6.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Date]
        Series6.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series7.ChartArea = "ChartArea1"
        Series7.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastPoint
        Series7.Color = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Series7.IsVisibleInLegend = False
        Series7.Legend = "Legend1"
        Series7.MarkerBorderWidth = 0
        Series7.MarkerColor = System.Drawing.Color.Fuchsia
        Series7.MarkerSize = 4
        Series7.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Diamond
        Series7.Name = "Series7"
        Series7.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Series7.ShadowOffset = 1
        Series7.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Date]
        Series7.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series8.ChartArea = "ChartArea1"
        Series8.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series8.Color = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Series8.IsVisibleInLegend = False
        Series8.Legend = "Legend1"
        Series8.Name = "Series8"
        Series8.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Series8.ShadowOffset = 1
        Series8.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Date]
        Series8.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series9.ChartArea = "ChartArea1"
        Series9.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series9.Color = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Series9.IsVisibleInLegend = False
        Series9.Legend = "Legend1"
        Series9.Name = "Series9"
        Series9.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Series9.ShadowOffset = 1
        Series9.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Date]
        Series9.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series10.ChartArea = "ChartArea1"
        Series10.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series10.Color = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Series10.IsVisibleInLegend = False
        Series10.Legend = "Legend1"
        Series10.Name = "Series10"
        Series10.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Series10.ShadowOffset = 1
        Series10.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Date]
        Series10.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series11.ChartArea = "ChartArea1"
        Series11.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series11.Color = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Series11.Legend = "Legend1"
        Series11.Name = "Series11"
        Series11.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Series11.ShadowOffset = 1
        Series11.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Date]
        Series11.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series12.ChartArea = "ChartArea1"
        Series12.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series12.Color = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Series12.IsVisibleInLegend = False
        Series12.Legend = "Legend1"
        Series12.Name = "Series12"
        Series12.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Series12.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Date]
        Series12.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Me.dChart.Series.Add(Series1)
        Me.dChart.Series.Add(Series2)
        Me.dChart.Series.Add(Series3)
        Me.dChart.Series.Add(Series4)
        Me.dChart.Series.Add(Series5)
        Me.dChart.Series.Add(Series6)
        Me.dChart.Series.Add(Series7)
        Me.dChart.Series.Add(Series8)
        Me.dChart.Series.Add(Series9)
        Me.dChart.Series.Add(Series10)
        Me.dChart.Series.Add(Series11)
        Me.dChart.Series.Add(Series12)
        Me.dChart.Size = New System.Drawing.Size(803, 442)
        Me.dChart.TabIndex = 0
        Me.dChart.Text = "Chart1"
        Me.dChart.TextAntiAliasingQuality = System.Windows.Forms.DataVisualization.Charting.TextAntiAliasingQuality.Normal
        Title1.Alignment = System.Drawing.ContentAlignment.TopLeft
        Title1.BackColor = System.Drawing.Color.Transparent
        Title1.BorderColor = System.Drawing.Color.Transparent
        Title1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Title1.Name = "Title1"
        Title1.Position.Auto = False
        Title1.Position.Height = 5.0!
        Title1.Position.Width = 14.0!
        Title1.Position.X = 8.5!
        Title1.Position.Y = 3.1!
        Title1.ShadowColor = System.Drawing.Color.Transparent
        Title1.Text = "Basiswert"
        Title1.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        Title2.Alignment = System.Drawing.ContentAlignment.TopLeft
        Title2.BackColor = System.Drawing.Color.Transparent
        Title2.BorderColor = System.Drawing.Color.Transparent
        Title2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Title2.Name = "Title2"
        Title2.Position.Auto = False
        Title2.Position.Height = 5.0!
        Title2.Position.Width = 14.0!
        Title2.Position.X = 8.5!
        Title2.Position.Y = 34.1!
        Title2.Text = "Gew./Verl."
        Title2.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        Title3.Alignment = System.Drawing.ContentAlignment.TopLeft
        Title3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Title3.Name = "Title3"
        Title3.Position.Auto = False
        Title3.Position.Height = 5.0!
        Title3.Position.Width = 14.0!
        Title3.Position.X = 8.5!
        Title3.Position.Y = 56.1!
        Title3.Text = "Pos.A"
        Title3.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        Title4.Alignment = System.Drawing.ContentAlignment.TopLeft
        Title4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title4.ForeColor = System.Drawing.Color.Firebrick
        Title4.Name = "Title4"
        Title4.Position.Auto = False
        Title4.Position.Height = 5.0!
        Title4.Position.Width = 14.0!
        Title4.Position.X = 8.5!
        Title4.Position.Y = 58.5!
        Title4.Text = "Pos.B"
        Title4.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        Title5.Alignment = System.Drawing.ContentAlignment.TopLeft
        Title5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Title5.Name = "Title5"
        Title5.Position.Auto = False
        Title5.Position.Height = 5.0!
        Title5.Position.Width = 14.0!
        Title5.Position.X = 8.5!
        Title5.Position.Y = 78.1!
        Title5.Text = "Arb.Aw."
        Title6.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(245, Byte), Integer))
        Title6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Title6.Name = "Title6"
        Title6.Position.Auto = False
        Title6.Position.Height = 3.3!
        Title6.Position.Width = 15.0!
        Title6.Position.X = 3.0!
        Title6.Position.Y = 10.0!
        Title6.Text = "Mon - 01.12.2014 -38"
        Title6.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        Title7.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(245, Byte), Integer))
        Title7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Title7.Name = "Title7"
        Title7.Position.Auto = False
        Title7.Position.Height = 3.946995!
        Title7.Position.Width = 12.0!
        Title7.Position.X = 5.0!
        Title7.Position.Y = 30.0!
        Title7.Text = "55,30"
        Title7.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        Title8.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(245, Byte), Integer))
        Title8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Title8.Name = "Title8"
        Title8.Position.Auto = False
        Title8.Position.Height = 3.946995!
        Title8.Position.Width = 14.0!
        Title8.Position.X = 3.0!
        Title8.Position.Y = 35.0!
        Title8.Text = "59,27"
        Title8.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        Title9.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(245, Byte), Integer))
        Title9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Title9.Name = "Title9"
        Title9.Position.Auto = False
        Title9.Position.Height = 3.946995!
        Title9.Position.Width = 10.0!
        Title9.Position.X = 3.0!
        Title9.Position.Y = 35.0!
        Title9.Text = "Clc.B."
        Title9.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        Title10.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(245, Byte), Integer))
        Title10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Title10.Name = "Title10"
        Title10.Position.Auto = False
        Title10.Position.Height = 3.946995!
        Title10.Position.Width = 10.0!
        Title10.Position.X = 3.0!
        Title10.Position.Y = 40.0!
        Title10.Text = "G/V"
        Title10.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        Title11.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(245, Byte), Integer))
        Title11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Title11.Name = "Title11"
        Title11.Position.Auto = False
        Title11.Position.Height = 3.946995!
        Title11.Position.Width = 10.0!
        Title11.Position.X = 3.0!
        Title11.Position.Y = 45.0!
        Title11.Text = "A/B"
        Title11.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        Title12.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(245, Byte), Integer))
        Title12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(157, Byte), Integer))
        Title12.Name = "Title12"
        Title12.Position.Auto = False
        Title12.Position.Height = 3.946995!
        Title12.Position.Width = 10.0!
        Title12.Position.X = 10.0!
        Title12.Position.Y = 50.0!
        Title12.Text = "Df."
        Me.dChart.Titles.Add(Title1)
        Me.dChart.Titles.Add(Title2)
        Me.dChart.Titles.Add(Title3)
        Me.dChart.Titles.Add(Title4)
        Me.dChart.Titles.Add(Title5)
        Me.dChart.Titles.Add(Title6)
        Me.dChart.Titles.Add(Title7)
        Me.dChart.Titles.Add(Title8)
        Me.dChart.Titles.Add(Title9)
        Me.dChart.Titles.Add(Title10)
        Me.dChart.Titles.Add(Title11)
        Me.dChart.Titles.Add(Title12)
        '
        'AswARefr
        '
        Me.AswARefr.Interval = 1000
        '
        'AwHlpUst
        '
        Me.AwHlpUst.AutoSize = True
        Me.AwHlpUst.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.AwHlpUst.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.AwHlpUst.Location = New System.Drawing.Point(975, 547)
        Me.AwHlpUst.MaximumSize = New System.Drawing.Size(13, 13)
        Me.AwHlpUst.MinimumSize = New System.Drawing.Size(13, 13)
        Me.AwHlpUst.Name = "AwHlpUst"
        Me.AwHlpUst.Size = New System.Drawing.Size(13, 13)
        Me.AwHlpUst.TabIndex = 24
        Me.AwHlpUst.Text = "?"
        Me.AwHlpUst.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'KdSpLg
        '
        Me.KdSpLg.AutoSize = True
        Me.KdSpLg.Image = My.Resources.Resources.RENLEVEXd
        Me.KdSpLg.Location = New System.Drawing.Point(96, 486)
        Me.KdSpLg.MaximumSize = New System.Drawing.Size(51, 20)
        Me.KdSpLg.MinimumSize = New System.Drawing.Size(51, 20)
        Me.KdSpLg.Name = "KdSpLg"
        Me.KdSpLg.Size = New System.Drawing.Size(51, 20)
        Me.KdSpLg.TabIndex = 24
        '
        'BtVerlf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(992, 566)
        Me.Controls.Add(Me.AwHlpUst)
        Me.Controls.Add(Me.dChart)
        Me.Controls.Add(Me.BtP1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(450, 300)
        Me.Name = "BtVerlf"
        Me.Text = "Auswertung"
        Me.BtP1.ResumeLayout(False)
        Me.BtP1.PerformLayout()
        CType(Me.dChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
